Imports System.Data.OleDb
Public Class frmServiceAuthentication
    ''' <summary>
    ''' Lists the users. Each service item starts with its code, 101 to 108.
    ''' </summary>
    Private Sub frmServiceAuthentication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MDIParent1 is used as a default instance, so the form opens as an MDI child inside it.
        Me.MdiParent = MDIParent1
        Dim conRights As New OleDbConnection(ConString)
        conRights.Open()
        ' Fills the user list once, in UserID order; GetString needs UserID to be a text column.
        Dim dtrUser As OleDbDataReader = New OleDbCommand("Select UserID From tblUsers Order by UserID", conRights).ExecuteReader()
        Do While dtrUser.Read()
            cmbUserID.Items.Add(dtrUser.GetString(0))
        Loop
        conRights.Close()
    End Sub

    Private Sub frmServiceAuthentication_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Asc gives the character code, which equals the Keys values compared here: Escape is 27
        ' and Enter is 13 in both.
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        If intKeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf intKeyAscii = Keys.Enter Then
            ' Enter moves the focus to the next control, as Tab does.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmServiceAuthentication_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyData keeps the modifier keys above the low 16 bits (Shift &H10000, Control &H20000,
        ' Alt &H40000), so the quotient is 2 only for Control alone: Ctrl+S is &H20053, and
        ' &H20053 \ &H10000 = 2, while Ctrl+Shift+S gives 3 and does not save.
        If e.KeyCode = Keys.S And e.KeyData \ &H10000 = 2 Then
            SaveData()
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Both lists share this handler, so changing either the user or the service reloads the ticks.
    ''' </summary>
    Private Sub cmbUserID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUserID.SelectedValueChanged, cmbService.SelectedValueChanged
        PrintData()
    End Sub

    ''' <summary>
    ''' Ticks the rights that the user holds on the service; none are ticked when no row exists.
    ''' </summary>
    Private Sub PrintData()
        ' Until both are chosen there is no row to look up, and the boxes keep their last state.
        If Trim(cmbUserID.Text) = "" Or Trim(cmbService.Text) = "" Then Exit Sub
        Dim conRights As New OleDbConnection(ConString)
        conRights.Open()
        Dim cmdRights As New OleDbCommand("Select IsAddNew,IsModify,IsDelete,IsDisplay,IsPrint From tblUserRights Where UserID=? And ServiceCode=?", conRights)
        cmdRights.Parameters.Add(New OleDbParameter("@UserID", Trim(cmbUserID.Text)))
        ' Val reads the leading number of the service item, so an item that starts with 103 gives
        ' 103; text with no leading digits gives 0.
        cmdRights.Parameters.Add(New OleDbParameter("@ServiceCode", Val(cmbService.Text)))
        Dim dtrRights As OleDbDataReader = cmdRights.ExecuteReader()
        ' Read is False when the pair has no row; AndAlso then skips GetString, so every box is
        ' cleared. Any stored value other than "Y" also leaves its box clear.
        Dim blnFound As Boolean = dtrRights.Read()
        chkAddNew.Checked = blnFound AndAlso dtrRights.GetString(0) = "Y"
        chkModify.Checked = blnFound AndAlso dtrRights.GetString(1) = "Y"
        chkDelete.Checked = blnFound AndAlso dtrRights.GetString(2) = "Y"
        chkDisplay.Checked = blnFound AndAlso dtrRights.GetString(3) = "Y"
        chkPrint.Checked = blnFound AndAlso dtrRights.GetString(4) = "Y"
        conRights.Close()
    End Sub

    ''' <summary>
    ''' Replaces the user's rights on the service with the ticked ones.
    ''' </summary>
    Private Sub SaveData()
        If Trim(cmbUserID.Text) = "" Then
            MsgBox("User ID Should Not be Blank", MsgBoxStyle.Critical)
            cmbUserID.Focus()
            Exit Sub
        End If
        If Trim(cmbService.Text) = "" Then
            MsgBox("Service Should Not be Blank", MsgBoxStyle.Critical)
            cmbService.Focus()
            Exit Sub
        End If
        ' The save goes ahead only when ShowQuit leaves MYQUIT at 1; otherwise nothing is written
        ' and the boxes stay as ticked.
        ShowQuit(GC__MODIFY)
        If MYQUIT <> 1 Then Exit Sub

        Dim conRights As New OleDbConnection(ConString)
        Dim cmdRights As OleDbCommand
        conRights.Open()
        ' The delete and the insert share one transaction, so a failed insert cannot leave the
        ' user without any row for the service.
        Dim trnRights As OleDbTransaction = conRights.BeginTransaction
        Try
            ' Deleting first turns the insert into a replacement, so the pair keeps a single row
            ' for PrintData's one Read.
            cmdRights = New OleDbCommand("Delete From tblUserRights Where UserID=? And ServiceCode=?", conRights)
            cmdRights.Parameters.Add(New OleDbParameter("@UserID", Trim(cmbUserID.Text)))
            cmdRights.Parameters.Add(New OleDbParameter("@ServiceCode", Val(cmbService.Text)))
            ' OleDb refuses a command on a connection with a pending transaction unless the
            ' command is given that transaction.
            cmdRights.Transaction = trnRights
            cmdRights.ExecuteNonQuery()
            cmdRights = New OleDbCommand("Insert Into tblUserRights (UserID,ServiceCode,IsAddNew,IsModify,IsDelete,IsDisplay,IsPrint) Values(?,?,?,?,?,?,?)", conRights)
            cmdRights.Parameters.Add(New OleDbParameter("@UserID", Trim(cmbUserID.Text)))
            cmdRights.Parameters.Add(New OleDbParameter("@ServiceCode", Val(cmbService.Text)))
            ' Placeholders are filled by position, so this array must follow the column order
            ' IsAddNew, IsModify, IsDelete, IsDisplay, IsPrint; the parameter names are only
            ' labels.
            For Each chkRight As CheckBox In New CheckBox() {chkAddNew, chkModify, chkDelete, chkDisplay, chkPrint}
                cmdRights.Parameters.Add(New OleDbParameter("@" & chkRight.Name, IIf(chkRight.Checked, "Y", "N")))
            Next
            cmdRights.Transaction = trnRights
            cmdRights.ExecuteNonQuery()
            trnRights.Commit()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
            trnRights.Rollback()
        End Try
        conRights.Close()
    End Sub
End Class
