<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServiceAuthentication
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbUserID = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbService = New System.Windows.Forms.ComboBox
        Me.chkAddNew = New System.Windows.Forms.CheckBox
        Me.chkModify = New System.Windows.Forms.CheckBox
        Me.chkDelete = New System.Windows.Forms.CheckBox
        Me.chkDisplay = New System.Windows.Forms.CheckBox
        Me.chkPrint = New System.Windows.Forms.CheckBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Navy
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Size = New System.Drawing.Size(420, 43)
        Me.lblHeading.Text = "Authentication"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeading.Name = "lblHeading"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(24, 62)
        Me.Label1.Text = "User ID"
        Me.Label1.Name = "Label1"
        '
        'cmbUserID
        '
        Me.cmbUserID.BackColor = System.Drawing.Color.LightYellow
        Me.cmbUserID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserID.Location = New System.Drawing.Point(120, 59)
        Me.cmbUserID.Size = New System.Drawing.Size(260, 21)
        Me.cmbUserID.TabIndex = 0
        Me.cmbUserID.Name = "cmbUserID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(24, 92)
        Me.Label2.Text = "Service"
        Me.Label2.Name = "Label2"
        '
        'cmbService
        '
        Me.cmbService.BackColor = System.Drawing.Color.LightYellow
        Me.cmbService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbService.Location = New System.Drawing.Point(120, 89)
        Me.cmbService.Size = New System.Drawing.Size(260, 21)
        Me.cmbService.TabIndex = 1
        Me.cmbService.Items.AddRange(New Object() {"101 Card Setting", "102 Layout Setting", "103 Member Type", "104 Member Entry", "105 Import Data", "106 Print Card", "107 Backup", "108 Clear Database"})
        Me.cmbService.Name = "cmbService"
        '
        'chkAddNew
        '
        Me.chkAddNew.AutoSize = True
        Me.chkAddNew.ForeColor = System.Drawing.Color.Navy
        Me.chkAddNew.Location = New System.Drawing.Point(120, 125)
        Me.chkAddNew.TabIndex = 2
        Me.chkAddNew.Text = "Add New"
        Me.chkAddNew.Name = "chkAddNew"
        '
        'chkModify
        '
        Me.chkModify.AutoSize = True
        Me.chkModify.ForeColor = System.Drawing.Color.Navy
        Me.chkModify.Location = New System.Drawing.Point(220, 125)
        Me.chkModify.TabIndex = 3
        Me.chkModify.Text = "Modify"
        Me.chkModify.Name = "chkModify"
        '
        'chkDelete
        '
        Me.chkDelete.AutoSize = True
        Me.chkDelete.ForeColor = System.Drawing.Color.Navy
        Me.chkDelete.Location = New System.Drawing.Point(310, 125)
        Me.chkDelete.TabIndex = 4
        Me.chkDelete.Text = "Delete"
        Me.chkDelete.Name = "chkDelete"
        '
        'chkDisplay
        '
        Me.chkDisplay.AutoSize = True
        Me.chkDisplay.ForeColor = System.Drawing.Color.Navy
        Me.chkDisplay.Location = New System.Drawing.Point(120, 155)
        Me.chkDisplay.TabIndex = 5
        Me.chkDisplay.Text = "Display"
        Me.chkDisplay.Name = "chkDisplay"
        '
        'chkPrint
        '
        Me.chkPrint.AutoSize = True
        Me.chkPrint.ForeColor = System.Drawing.Color.Navy
        Me.chkPrint.Location = New System.Drawing.Point(220, 155)
        Me.chkPrint.TabIndex = 6
        Me.chkPrint.Text = "Print"
        Me.chkPrint.Name = "chkPrint"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(100, 210)
        Me.cmdSave.Size = New System.Drawing.Size(100, 28)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(220, 210)
        Me.cmdExit.Size = New System.Drawing.Size(100, 28)
        Me.cmdExit.TabIndex = 8
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        Me.cmdExit.Name = "cmdExit"
        '
        'frmServiceAuthentication
        '
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbUserID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbService)
        Me.Controls.Add(Me.chkAddNew)
        Me.Controls.Add(Me.chkModify)
        Me.Controls.Add(Me.chkDelete)
        Me.Controls.Add(Me.chkDisplay)
        Me.Controls.Add(Me.chkPrint)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdExit)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmServiceAuthentication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Authentication"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbUserID As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbService As System.Windows.Forms.ComboBox
    Friend WithEvents chkAddNew As System.Windows.Forms.CheckBox
    Friend WithEvents chkModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
