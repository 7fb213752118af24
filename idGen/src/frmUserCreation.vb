Imports System.Data.OleDb
Public Class frmUserCreation
    ''' <summary>
    ''' Mode of the form: GC__ADDNEW, GC__MODIFY or GC__DELETE.
    ''' </summary>
    Public byteOperation As Byte

    ''' <summary>
    ''' Only New mode sets the label here; in any other mode it keeps the text it had until
    ''' txtUserID_LostFocus sets Modify.
    ''' </summary>
    Private Sub frmUserCreation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        If byteOperation = GC__ADDNEW Then
            lblOperation.Text = "New"
        End If
    End Sub

    Private Sub frmUserCreation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        If intKeyAscii = Keys.Escape Then
            ExitPoint()
        ElseIf intKeyAscii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmUserCreation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The quotient of KeyData by &H10000 is the modifier bits; 2 means Control alone, so
        ' Ctrl+S saves and Ctrl+D deletes, while Ctrl+Shift gives 3 and does neither.
        Dim shtShift As Short = e.KeyData \ &H10000
        If e.KeyCode = Keys.S And shtShift = 2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.D And shtShift = 2 And byteOperation <> GC__ADDNEW Then
            byteOperation = GC__DELETE
            SaveData()
        End If
    End Sub

    Private Sub ExitPoint()
        ' Blanking the ID first means any txtUserID_LostFocus raised during the close looks up an
        ' empty ID instead of the typed one.
        txtUserID.Text = ""
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' A user ID that already exists switches the form to Modify and loads that user.
    ''' </summary>
    Private Sub txtUserID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserID.LostFocus
        ' Runs each time the ID box loses focus, blank or not; an unknown ID leaves the mode and
        ' the other boxes unchanged.
        Dim conUser As New OleDbConnection(ConString)
        conUser.Open()
        Dim cmdUser As New OleDbCommand("Select UserName,Password,UserType From tblUsers Where UserID=?", conUser)
        cmdUser.Parameters.Add(New OleDbParameter("@UserID", Trim(txtUserID.Text)))
        Dim dtrUser As OleDbDataReader = cmdUser.ExecuteReader()
        If dtrUser.Read() Then
            txtUserName.Text = Trim(dtrUser.GetString(0))
            txtPassword.Text = Trim(dtrUser.GetString(1))
            ' A stored type of A shows as Administrator and any other value as Operator; SaveData
            ' maps them back the same way.
            cmbUserType.Text = IIf(Trim(dtrUser.GetString(2)) = "A", "Administrator", "Operator")
            byteOperation = GC__MODIFY
            lblOperation.Text = "Modify"
            ' Locking the ID box keeps the key of the loaded row fixed for the update or delete.
            txtUserID.Enabled = False
        End If
        conUser.Close()
    End Sub

    Private Sub SaveData()
        Dim conUser As New OleDbConnection(ConString)
        Dim cmdUser As OleDbCommand
        Dim trnUser As OleDbTransaction
        If Trim(txtUserID.Text) = "" Then
            MsgBox("User ID Should Not be Blank", MsgBoxStyle.Critical)
            txtUserID.Focus()
            Exit Sub
        End If
        If Trim(txtUserName.Text) = "" Then
            MsgBox("User Name Should Not be Blank", MsgBoxStyle.Critical)
            txtUserName.Focus()
            Exit Sub
        End If
        If Trim(txtPassword.Text) = "" Then
            MsgBox("Password Should Not be Blank", MsgBoxStyle.Critical)
            txtPassword.Focus()
            Exit Sub
        End If
        If Trim(cmbUserType.Text) = "" Then
            MsgBox("User Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbUserType.Focus()
            Exit Sub
        End If
        ' A duplicate is looked up only in New mode; in Modify the locked ID box already names an
        ' existing row.
        If byteOperation = GC__ADDNEW And IsExistStrValue("tblUsers", "UserID", Trim(txtUserID.Text)) Then
            MsgBox("User ID Already Exists.", MsgBoxStyle.Critical)
            txtUserID.Focus()
            Exit Sub
        End If

        ' ShowQuit is called with the current mode; only MYQUIT = 1 lets anything be written.
        ShowQuit(byteOperation)
        If MYQUIT = 1 Then
            conUser.Open()
            trnUser = conUser.BeginTransaction
            Try
                If byteOperation = GC__ADDNEW Then
                    ' The insert and the update both put UserID last, so the shared parameter
                    ' steps below fill both in the same order: name, password, type, ID.
                    cmdUser = New OleDbCommand("Insert Into tblUsers (UserName,Password,UserType,UserID) Values(?,?,?,?)", conUser)
                ElseIf byteOperation = GC__MODIFY Then
                    cmdUser = New OleDbCommand("Update tblUsers Set UserName=?, Password=?, UserType=? Where UserID=?", conUser)
                Else
                    ' The user's rights go with the user.
                    cmdUser = New OleDbCommand("Delete From tblUserRights Where UserID=?", conUser)
                    ' The rights delete runs in the same transaction, so if removing the user
                    ' fails, the rollback restores the rights too.
                    cmdUser.Parameters.Add(New OleDbParameter("@UserID", Trim(txtUserID.Text)))
                    cmdUser.Transaction = trnUser
                    cmdUser.ExecuteNonQuery()
                    cmdUser = New OleDbCommand("Delete From tblUsers Where UserID=?", conUser)
                End If
                ' The delete from tblUsers has only the UserID placeholder, so the three value
                ' parameters are skipped for it.
                If byteOperation <> GC__DELETE Then
                    cmdUser.Parameters.Add(New OleDbParameter("@UserName", Trim(txtUserName.Text)))
                    cmdUser.Parameters.Add(New OleDbParameter("@Password", Trim(txtPassword.Text)))
                    cmdUser.Parameters.Add(New OleDbParameter("@UserType", IIf(cmbUserType.Text = "Administrator", "A", "O")))
                End If
                cmdUser.Parameters.Add(New OleDbParameter("@UserID", Trim(txtUserID.Text)))
                cmdUser.Transaction = trnUser
                cmdUser.ExecuteNonQuery()
                trnUser.Commit()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' After a commit and after a rollback alike, the form closes and reopens, so what
                ' was typed is not kept.
                trnUser.Rollback()
            End Try
            conUser.Close()
            ' The form reopens in New mode, as the other entry forms do.
            Me.Close()
            ShowUserCreationForm(GC__ADDNEW)
        ElseIf byteOperation = GC__DELETE Then
            ' A declined delete returns to Modify, so the next Ctrl+S updates the user instead of
            ' deleting it; a declined add or modify keeps its mode.
            byteOperation = GC__MODIFY
        End If
    End Sub
End Class
