<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupSQLServer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHeading = New System.Windows.Forms.Label
        Me.lblBackupFolder = New System.Windows.Forms.Label
        Me.cmdFolder = New System.Windows.Forms.Button
        Me.cmdBackup = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Navy
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(460, 43)
        Me.lblHeading.Text = "Backup Database"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBackupFolder
        '
        Me.lblBackupFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackupFolder.ForeColor = System.Drawing.Color.Navy
        Me.lblBackupFolder.Location = New System.Drawing.Point(20, 60)
        Me.lblBackupFolder.Name = "lblBackupFolder"
        Me.lblBackupFolder.Size = New System.Drawing.Size(300, 22)
        '
        'cmdFolder
        '
        Me.cmdFolder.BackColor = System.Drawing.Color.Tan
        Me.cmdFolder.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdFolder.Location = New System.Drawing.Point(330, 57)
        Me.cmdFolder.Name = "cmdFolder"
        Me.cmdFolder.Size = New System.Drawing.Size(110, 28)
        Me.cmdFolder.TabIndex = 0
        Me.cmdFolder.Text = "Backup &Folder"
        Me.cmdFolder.UseVisualStyleBackColor = False
        '
        'cmdBackup
        '
        Me.cmdBackup.BackColor = System.Drawing.Color.Tan
        Me.cmdBackup.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdBackup.Location = New System.Drawing.Point(120, 105)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(110, 28)
        Me.cmdBackup.TabIndex = 1
        Me.cmdBackup.Text = "&Backup"
        Me.cmdBackup.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(240, 105)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(110, 28)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'frmBackupSQLServer
        '
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(460, 150)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblBackupFolder)
        Me.Controls.Add(Me.cmdFolder)
        Me.Controls.Add(Me.cmdBackup)
        Me.Controls.Add(Me.cmdExit)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmBackupSQLServer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup Database"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblBackupFolder As System.Windows.Forms.Label
    Friend WithEvents cmdFolder As System.Windows.Forms.Button
    Friend WithEvents cmdBackup As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
