''' <summary>
''' Maintains the member type table (a member type name and its ID prefix) from one MDI child form.
''' On load it fills a flexgrid with the rows. Picking a grid row with the "1" key, or leaving the
''' name box on an existing name, switches the form to modify mode and loads that row into the text
''' boxes. ByteOperation holds the current mode (new, modify, delete or display), and the handlers
''' read or change it, so SaveData acts on whichever mode was set last. After a confirmed save,
''' whether committed or rolled back, the form closes and a fresh one opens in add-new mode.
''' </summary>
Public Class frmMemberType
    Public ByteOperation As Byte
    ''' <summary>
    ''' Permission flags for this form; Display, AddNew, Modify and Delete must each equal "Y" for
    ''' the matching action to go ahead.
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(103)

    Private Sub frmMemberType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.MdiParent = MDIParent1
        'Router Operation according to Operation variable
        If ByteOperation = GC__ADDNEW Then
            lblOperation.Text = "New"
        End If
        'Calls the Grid FillGrid() Function
        FillGrid()
    End Sub
    Private Sub frmMemberType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        If intKeyAscii = Keys.Escape Then
            ExitPoint()
        Else
            'Simulate tab for returns
            If intKeyAscii = Keys.Enter And Me.ActiveControl.Name <> txtIDPrefix.Name Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End If
        'Trapping combinations which are used as function keys
        e.KeyChar = Chr(intKeyAscii)
        ' A character code of zero is swallowed; every other key passes through unchanged.
        If intKeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmMemberType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim shtKeyCode As Short = e.KeyCode
        ' Integer division drops the key code and leaves the modifier bits, so Shift gives 1,
        ' Control 2 and Alt 4; for example Ctrl+S has KeyData &H20053, and &H20053 \ &H10000 = 2.
        Dim shtShift As Short = e.KeyData \ &H10000

        ' Down arrow moves focus to the grid at column 0.
        If shtKeyCode = Keys.Down Then
            Grid.Col = 0
            Grid.Focus()
        End If
        If shtKeyCode = vbKeyS And shtShift = 2 Then
            SaveData()
        ElseIf shtKeyCode = vbKeyD And shtShift = 2 Then
            ' Delete is only offered once a record has been loaded; if SaveData refuses because of
            ' dependants or a declined prompt, it puts the mode back to modify.
            If ByteOperation <> GC__ADDNEW Then
                ByteOperation = GC__DELETE
                SaveData()
            End If
        End If
    End Sub

    Private Sub txtMemberType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMemberType.TextChanged
        ' GC__DISPLAY turns off the grid search and row movement while typing.
        If ByteOperation <> GC__DISPLAY And Me.Visible Then
            ' Column 5 holds the visible member type name, so the grid search matches against it
            ' as the user types.
            MSHGridFind(Grid, txtMemberType.Text, 5)
        End If
    End Sub
    Private Sub txtMemberType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMemberType.KeyDown
        If ByteOperation <> GC__DISPLAY And Me.Visible Then
            ' Arrow keys typed in the name box move the grid's current row instead of the caret.
            MoveUpDown(Grid, e.KeyCode)
        End If
    End Sub
    Private Sub txtMemberType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberType.LostFocus
        Dim objConMemberType As New OleDb.OleDbConnection
        Dim objCmdMemberType As OleDb.OleDbCommand
        'Assign connection string to connection object
        objConMemberType.ConnectionString = ConString
        'Open Connection
        objConMemberType.open()
        objCmdMemberType = New OleDb.OleDbCommand("Select MemberType From tblMemberType Where MemberType=?", objConMemberType)
        objCmdMemberType.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(txtMemberType.Text)))
        ' With no matching row the scalar is Nothing, which Trim turns into an empty string, so
        ' the match fails; the blank check also stops an empty box from loading a record.
        If Trim(objCmdMemberType.ExecuteScalar()) = Trim(txtMemberType.Text) And Trim(txtMemberType.Text) <> "" Then
            ByteOperation = GC__MODIFY
            PrintData(Trim(txtMemberType.Text))
        End If
        objConMemberType.Close()
    End Sub
    Private Sub Grid_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid.KeyPressEvent
        Select Case e.keyAscii
            ' Only the "1" key acts: it loads the member type named in column 5 of the current
            ' grid row.
            Case vbKey1
                ByteOperation = GC__MODIFY
                PrintData(Grid.TextMatrix(Grid.Row, 5))
            Case Else
        End Select
    End Sub
    Private Sub ExitPoint()
        txtMemberType.Text = ""
        Me.Close()
    End Sub
    Private Sub FillGrid()
        Dim objCmdMemberType As OleDb.OleDbCommand
        Dim objDRMemberType As OleDb.OleDbDataReader
        Dim intCount As Integer
        Dim objConMemberType As Object
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display Member Type.", MsgBoxStyle.Information)
            Exit Sub
        End If
        objConMemberType = New OleDb.OleDbConnection
        'Assign connection string to connection object
        objConMemberType.ConnectionString = ConString
        'Open Connection
        objConMemberType.open()
        objCmdMemberType = New OleDb.OleDbCommand("Select MemberType,IDPrefix From tblMemberType Order by MemberType", objConMemberType)
        objDRMemberType = objCmdMemberType.ExecuteReader()
        intCount = 1
        Grid.Clear()
        ' Seven columns: the first five have empty headers and are hidden by zero widths, and
        ' columns 5 and 6 show the name and the prefix.
        Grid.FormatString = "|||||<Member Type |<ID Prefix Text"

        ' Row 0 is the header and row 1 is the first blank row to write into. Each read fills row
        ' intCount and then adds a row, so one spare row is left at the end.
        Grid.Rows = 2
        Grid.ColWidth(0) = 0
        Grid.ColWidth(1) = 0
        Grid.ColWidth(2) = 0
        Grid.ColWidth(3) = 0
        Grid.ColWidth(4) = 0
        Grid.ColWidth(5) = 3500
        Grid.ColWidth(6) = 2500

        Do While objDRMemberType.Read()
            Grid.Col = 5
            Grid.Row = intCount
            Grid.Text = objDRMemberType.GetString(0)
            Grid.Col = 6
            Grid.Row = intCount
            Grid.Text = objDRMemberType.GetString(1)
            Grid.Rows = Grid.Rows + 1
            intCount = intCount + 1
        Loop
        ' Removes the spare row; for example 3 records take Rows from 2 to 5, and this leaves 4,
        ' the header plus 3. With no records Rows drops to 1, so the selection below is skipped.
        Grid.Rows = Grid.Rows - 1
        If Grid.Rows > 1 Then
            Grid.Row = 1
            Grid.Col = 0
            ' Selects the whole first data row, across every column.
            Grid.ColSel = Grid.Cols - 1
        End If

        objConMemberType.close()
    End Sub
    Private Sub SaveData()
        Dim objConMemberType = New OleDb.OleDbConnection
        Dim objCmdMemberType As OleDb.OleDbCommand
        Dim objTrnMemberType As OleDb.OleDbTransaction
        ' Each check applies only to its own mode, so display mode passes all three.
        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new Member Type.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Member Type.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Member Type.", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Assign connection string to connection object
        objConMemberType.ConnectionString = ConString
        'Open Connection
        objConMemberType.open()

        If Trim(txtMemberType.Text) = "" Then
            MsgBox("Member Type Should Not be Blank", MsgBoxStyle.Critical)
            txtMemberType.Focus()
            objConMemberType.Close()
            Exit Sub
        End If
        objCmdMemberType = New OleDb.OleDbCommand("Select MemberType From tblMemberType Where MemberType=?", objConMemberType)
        objCmdMemberType.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(txtMemberType.Text)))
        ' A name that already exists blocks only add-new; modify and delete need the row to exist.
        If Trim(objCmdMemberType.ExecuteScalar()) = Trim(txtMemberType.Text) And ByteOperation = GC__ADDNEW Then
            MsgBox("Member Type Already Exists.", MsgBoxStyle.Critical)
            txtMemberType.Focus()
            objCmdMemberType = Nothing
            objConMemberType.Close()
            Exit Sub
        End If
        objCmdMemberType = Nothing
        ' A member type that members still use cannot be deleted.
        If ByteOperation = GC__DELETE Then
            ' The name is embedded as a quoted literal, so apostrophes are doubled to keep the
            ' condition well formed.
            If IsAnyRecord("tblMembers", "MemberType='" + Replace(Trim(txtMemberType.Text), "'", "''") + "'") = True Then
                MsgBox("Deletion Ristricted...! There are some entry of this Member Type is exists in Member Entry.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                ' The record stays loaded and drops back to modify mode so it can still be edited.
                ByteOperation = GC__MODIFY
                objConMemberType.Close()
                Exit Sub
            End If
        End If

        ' ShowQuit asks for confirmation; only MYQUIT = 1 goes on to write, and any other answer
        ' closes the connection here.
        ShowQuit(ByteOperation)
        If MYQUIT <> 1 Then objConMemberType.Close()

        If MYQUIT = 1 Then
            'Begin Transaction
            objTrnMemberType = objConMemberType.BeginTransaction
            Try
                If ByteOperation = GC__ADDNEW Then
                    objCmdMemberType = New OleDb.OleDbCommand("Insert Into tblMemberType " & _
                                                    "(MemberType,IDPrefix)" & _
                                                    " Values(?,?)", objConMemberType)
                    objCmdMemberType.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(txtMemberType.Text)))
                    objCmdMemberType.Parameters.Add(New OleDb.OleDbParameter("@IDPrefix", Trim(txtIDPrefix.Text)))
                    objCmdMemberType.Transaction = objTrnMemberType
                    objCmdMemberType.ExecuteNonQuery()
                ElseIf ByteOperation = GC__MODIFY Then
                    objCmdMemberType = New OleDb.OleDbCommand("Update tblMemberType Set " & _
                    "IDPrefix=? Where MemberType=?", objConMemberType)
                    ' OleDb parameters bind to the ? marks by position, so IDPrefix must be added
                    ' before MemberType to match the statement's order.
                    objCmdMemberType.Parameters.Add(New OleDb.OleDbParameter("@IDPrefix", Trim(txtIDPrefix.Text)))
                    objCmdMemberType.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(txtMemberType.Text)))
                    objCmdMemberType.Transaction = objTrnMemberType
                    objCmdMemberType.ExecuteNonQuery()
                ElseIf ByteOperation = GC__DELETE Then
                    objCmdMemberType = New OleDb.OleDbCommand("Delete From tblMemberType " & _
                                                  "Where MemberType=?", objConMemberType)
                    objCmdMemberType.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(txtMemberType.Text)))
                    objCmdMemberType.Transaction = objTrnMemberType
                    objCmdMemberType.ExecuteNonQuery()
                End If
                'Commiting the changes
                objTrnMemberType.Commit()
                objConMemberType.Close()
            Catch Excep As Exception
                MsgBox(Excep.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                'Rollingback changes
                objTrnMemberType.Rollback()
                objConMemberType.Close()
            End Try
            ' Runs after both commit and rollback; reopening in add-new mode reloads the grid with
            ' the current table.
            Me.Close()
            ShowMemberTypeForm(GC__ADDNEW)
        ElseIf ByteOperation = GC__DELETE Then
            ' A declined delete returns to modify so the loaded record remains editable.
            ByteOperation = GC__MODIFY
        End If

    End Sub
    Private Sub PrintData(ByVal strMemberType As String)
        Dim objCmdMemberType As OleDb.OleDbCommand
        Dim objDRMemberType As OleDb.OleDbDataReader
        Dim objConMemberType As Object

        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display Member Type.", MsgBoxStyle.Information)
            Exit Sub
        End If

        objConMemberType = New OleDb.OleDbConnection
        'Assign connection string to connection object
        objConMemberType.ConnectionString = ConString
        'Open Connection
        objConMemberType.open()
        'Fill values only if Operation is modify or delete
        If ByteOperation <> GC__ADDNEW Then
            ' In delete mode the label is left unchanged.
            If ByteOperation = GC__MODIFY Then
                lblOperation.Text = "Modify"
            End If
            objCmdMemberType = New OleDb.OleDbCommand("Select MemberType,IDPrefix From tblMemberType Where MemberType=?", objConMemberType)
            objCmdMemberType.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(strMemberType)))
            objDRMemberType = objCmdMemberType.ExecuteReader()
            ' If no row matches, the text boxes keep their previous values.
            If objDRMemberType.Read() Then
                txtMemberType.Text = Trim(objDRMemberType.GetString(0))

                txtIDPrefix.Text = Trim(objDRMemberType.GetString(1))


            End If
            ' The name is the key used in the update and delete Where clauses, so it is locked
            ' once a record is loaded, even when no row was found.
            txtMemberType.Enabled = False
        End If
        objConMemberType.Close()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Takes the same path as the Escape key: clears the name box and closes the form.
        ExitPoint()
    End Sub
End Class
