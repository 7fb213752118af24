Imports System.Data.OleDb
Public Class frmBackupSQLServer
    ''' <summary>
    ''' Rights for service 107 are read once, when the form is created, so a change made while it is
    ''' open takes effect only when the form is opened again.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(107)

    Private Sub frmBackupSQLServer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1
    End Sub

    Private Sub frmBackupSQLServer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            ExitPoint()
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFolder.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblBackupFolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Backs the database up to a file named by date and time in the chosen folder. WITH INIT
    ''' overwrites a file of the same name.
    ''' </summary>
    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        ' Taking a backup requires the AddNew right, not a separate backup right.
        If Perm.AddNew <> "Y" Then
            MsgBox("You are not authorised to take Backup.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The folder comes only from the label that the folder dialog fills, and blank means no
        ' folder has been chosen yet.
        If Trim(lblBackupFolder.Text) = "" Then
            MsgBox("Must select folder where backup is to be kept.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The name has the form idGen_yyyyMMdd_HHmmss.bak on a 24-hour clock, so two backups in
        ' the same second get the same name and WITH INIT makes the second one overwrite the
        ' first.
        Dim strFile As String = IO.Path.Combine(Trim(lblBackupFolder.Text), "idGen_" & Format(Now, "yyyyMMdd_HHmmss") & ".bak")
        Dim conBackup As New OleDbConnection(ConString)
        conBackup.Open()
        Try
            ' The file path is passed as a parameter instead of being joined into the SQL text.
            Dim cmdBackup As New OleDbCommand("BACKUP DATABASE idGen TO DISK = ? WITH INIT", conBackup)
            cmdBackup.Parameters.Add(New OleDbParameter("@Disk", strFile))
            cmdBackup.ExecuteNonQuery()
            MsgBox("Database backup is taken in " & strFile, MsgBoxStyle.Information)
        Catch ex As Exception
            ' The exception text is shown first, then a fixed error message.
            MsgBox(ex.Message)
            MsgBox("Database Backup Error.", MsgBoxStyle.Critical)
        End Try
        ' The connection is closed whether or not the backup succeeded.
        conBackup.Close()
    End Sub
End Class
