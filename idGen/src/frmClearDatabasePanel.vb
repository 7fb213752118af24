''' <summary>
''' Lets a user who holds the Delete right in Perm purge member records by type and ID range, and
''' card settings by card ID, from the OleDb database. On load it fills the card and member type
''' combo boxes from their lookup tables. The Setup button checks that right, then runs
''' DeleteMembers and/or DeleteCards according to the two check boxes. Each delete routine validates
''' its inputs, asks for confirmation through ShowQuit and MYQUIT, and runs its DELETE statements in
''' one transaction that is rolled back if any step throws. Escape closes the form and Enter acts as
''' Tab.
''' </summary>
Public Class frmClearDatabasePanel
    ''' <summary>
    ''' Permission set consulted only by cmdSetup_Click; its Delete value must be "Y" for any
    ''' deletion to run.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(108)


    Private Sub frmClearDatabasePanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim aCon
        aCon = New OleDb.OleDbConnection
        aCon.ConnectionString = ConString
        aCon.open()
        MdiParent = MDIParent1
        Dim aCmd As OleDb.OleDbCommand
        Dim aRes As OleDb.OleDbDataReader
        ' One open connection serves both lookup queries; each combo gets the first column of
        ' every row, in read order.
        aCmd = New OleDb.OleDbCommand("Select CardID From tblCardSetting", aCon)
        aRes = aCmd.ExecuteReader
        While aRes.Read
            cmbCardID.Items.Add(aRes.GetString(0))
        End While
        aCmd = Nothing
        ' The card reader is closed before the second ExecuteReader on this connection, since an
        ' OleDb connection allows only one open reader at a time.
        aRes.Close()
        aRes = Nothing
        aCmd = New OleDb.OleDbCommand("Select MemberType From tblMemberType", aCon)
        aRes = aCmd.ExecuteReader
        While aRes.Read
            cmbMemberType.Items.Add(aRes.GetString(0))
        End While
        aCmd = Nothing
        aRes = Nothing
        aCon.Close()
    End Sub

    Private Sub frmClearDatabasePanel_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Comparing the character code with Keys values works because Escape (27) and Enter (13)
        ' match their ASCII codes.
        If KeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf KeyAscii = Keys.Enter Then
            ' Enter is turned into a Tab so it moves focus to the next control instead of acting
            ' on the current one.
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub txtMemberIDFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberIDFrom.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' GetDigit may rewrite KeyAscii from the current text and Mode.Unsignedint; if it comes
        ' back as zero, the keystroke is swallowed below.
        GetDigit(txtMemberIDFrom.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMemberIDto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberIDto.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Same filtering as the From box, applied to the upper bound of the range.
        GetDigit(txtMemberIDto.Text, KeyAscii, Mode.Unsignedint)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        ' The permission check comes first, so an unauthorised user sees no validation or
        ' confirmation prompts.
        If Not Perm.Delete = "Y" Then
            MsgBox("You are not authorised to Delete Records.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If chkDeleteMembers.Checked = True Then
            DeleteMembers()
        End If


        If chkDeleteCards.Checked = True Then
            DeleteCards()
        End If


    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub DeleteMembers()
        Dim aCon
        aCon = New OleDb.OleDbConnection
        aCon.ConnectionString = ConString
        aCon.open()
        ' The connection is already open, so every validation exit closes it before returning.
        If Trim(cmbMemberType.Text) = "" Then
            MsgBox("Member Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbMemberType.Focus()
            aCon.Close()
            Exit Sub
        End If
        If Trim(txtMemberIDFrom.Text) = "" Then
            MsgBox("Member ID From Should Not be Blank", MsgBoxStyle.Critical)
            txtMemberIDFrom.Focus()
            aCon.Close()
            Exit Sub
        End If
        If Trim(txtMemberIDto.Text) = "" Then
            MsgBox("Member ID To Should Not be Blank", MsgBoxStyle.Critical)
            txtMemberIDto.Focus()
            aCon.Close()
            Exit Sub
        End If

        ' ShowQuit asks for confirmation and leaves the answer in MYQUIT; only 1 goes ahead, and
        ' any other value just closes the connection.
        ShowQuit(GC__DELETE)
        If MYQUIT <> 1 Then aCon.Close()
        If MYQUIT = 1 Then
            Dim aTransaction As OleDb.OleDbTransaction
            aTransaction = aCon.BeginTransaction
            Try

                Dim aCmd As OleDb.OleDbCommand
                ' OleDb binds ? placeholders by position, so parameters must be added as type,
                ' lower bound, upper bound, and the repeated @MemberID name does not matter.
                ' Bounds are inclusive: From 10 and To 20 removes IDs 10 through 20 of that type,
                ' while From greater than To removes nothing.
                aCmd = New OleDb.OleDbCommand("Delete From tblMembers Where MemberType=? And MemberID>=? And MemberID<=?", aCon)
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                ' Long.Parse throws on a number too large for Long, which lands in the Catch
                ' before anything is deleted.
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberIDFrom.Text)))
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberIDto.Text)))
                aCmd.Transaction = aTransaction
                aCmd.ExecuteNonQuery()
                ' Photo rows use the same filter and transaction, so members and their photos are
                ' removed together or not at all.
                aCmd = New OleDb.OleDbCommand("Delete From tblMembersPhoto Where MemberType=? And MemberID>=? And MemberID<=?", aCon)
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberIDFrom.Text)))
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberIDto.Text)))
                aCmd.Transaction = aTransaction
                aCmd.ExecuteNonQuery()
                aTransaction.Commit()
                aCon.Close()
                MsgBox("Member records are deleted successfully from database.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' Rollback undoes whichever delete had already run before the exception.
                aTransaction.Rollback()
                aCon.Close()
            End Try
        End If
    End Sub

    Private Sub DeleteCards()
        Dim aCon
        aCon = New OleDb.OleDbConnection
        aCon.ConnectionString = ConString
        aCon.open()
        If Trim(cmbCardID.Text) = "" Then
            MsgBox("Card ID Should Not be Blank", MsgBoxStyle.Critical)
            cmbCardID.Focus()
            aCon.Close()
            Exit Sub
        End If

        ShowQuit(GC__DELETE)
        If MYQUIT <> 1 Then aCon.Close()
        If MYQUIT = 1 Then
            Dim aTransaction As OleDb.OleDbTransaction
            aTransaction = aCon.BeginTransaction
            Try

                Dim aCmd As OleDb.OleDbCommand
                ' All three tables are cleared for the chosen card inside one transaction; if any
                ' statement throws, the Catch rolls back the earlier ones.
                aCmd = New OleDb.OleDbCommand("Delete From P_VeiwLayoutSetting Where CardID=?", aCon)
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@CardID", Trim(cmbCardID.Text)))
                aCmd.Transaction = aTransaction
                aCmd.ExecuteNonQuery()
                aCmd = New OleDb.OleDbCommand("Delete From tblCardSetting Where CardID=?", aCon)
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@CardID", Trim(cmbCardID.Text)))
                aCmd.Transaction = aTransaction
                aCmd.ExecuteNonQuery()
                aCmd = New OleDb.OleDbCommand("Delete From tblCardBG Where CardID=?", aCon)
                aCmd.Parameters.Add(New OleDb.OleDbParameter("@CardID", Trim(cmbCardID.Text)))
                aCmd.Transaction = aTransaction
                aCmd.ExecuteNonQuery()
                aTransaction.Commit()
                aCon.Close()
                MsgBox("Card details are deleted successfully from database.", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Deletion Error.", MsgBoxStyle.Critical)
                aTransaction.Rollback()
                aCon.Close()
            End Try
        End If
    End Sub

End Class
