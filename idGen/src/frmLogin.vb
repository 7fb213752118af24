Imports System.Data.OleDb
Public Class frmLogin
    ''' <summary>
    ''' Esc cancels the login. KeyPreview is on, so the form sees it first.
    ''' </summary>
    Private Sub frmLogin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            ExitPoint()
        End If
    End Sub

    Private Sub ExitPoint()
        USEANDTHROW = "Cancel"
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Checks the user ID and password against tblUsers and, when they match, sets the
    ''' logged-in user. A wrong pair is refused and the form stays open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim conLogin As New OleDbConnection(ConString)
        conLogin.Open()
        Dim cmdLogin As New OleDbCommand("Select UserID,UserName,UserType From tblUsers Where UserID=? And Password=?", conLogin)
        cmdLogin.Parameters.Add(New OleDbParameter("@UserID", Trim(txtUserID.Text)))
        cmdLogin.Parameters.Add(New OleDbParameter("@Password", txtPassword.Text))
        Dim dtrLogin As OleDbDataReader = cmdLogin.ExecuteReader()
        If dtrLogin.Read() Then
            G__CURRENT_UID = Trim(dtrLogin.GetString(0))
            G__CURRENT_UNAME = Trim(dtrLogin.GetString(1))
            G__CURRENT_UTYPE = Trim(dtrLogin.GetString(2))
            USEANDTHROW = ""
            conLogin.Close()
            Me.Close()
        Else
            conLogin.Close()
            MsgBox("Invalid User ID or Password.", MsgBoxStyle.Critical)
            txtPassword.Text = ""
            txtUserID.Focus()
        End If
    End Sub
End Class
