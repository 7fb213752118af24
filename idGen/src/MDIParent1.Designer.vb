<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.cmdAuthentication = New System.Windows.Forms.Button
        Me.cmdUsers = New System.Windows.Forms.Button
        Me.cmdCardSetting = New System.Windows.Forms.Button
        Me.cmdLayoutSetting = New System.Windows.Forms.Button
        Me.cmdMemberEntry = New System.Windows.Forms.Button
        Me.cmdPrintCard = New System.Windows.Forms.Button
        Me.cmdMemberType = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDemo = New System.Windows.Forms.Label
        Me.lblAddr = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblUType = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdImpData = New System.Windows.Forms.Button
        Me.cmdClearData = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdAbtProduct = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 57)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(136, 689)
        Me.ToolStrip2.TabIndex = 12
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdAuthentication
        '
        Me.cmdAuthentication.BackColor = System.Drawing.SystemColors.Info
        Me.cmdAuthentication.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAuthentication.ForeColor = System.Drawing.Color.Navy
        Me.cmdAuthentication.Location = New System.Drawing.Point(3, 362)
        Me.cmdAuthentication.Name = "cmdAuthentication"
        Me.cmdAuthentication.Size = New System.Drawing.Size(125, 29)
        Me.cmdAuthentication.TabIndex = 13
        Me.cmdAuthentication.Text = "Authentication"
        Me.cmdAuthentication.UseVisualStyleBackColor = False
        '
        'cmdUsers
        '
        Me.cmdUsers.BackColor = System.Drawing.SystemColors.Info
        Me.cmdUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUsers.ForeColor = System.Drawing.Color.Navy
        Me.cmdUsers.Location = New System.Drawing.Point(3, 269)
        Me.cmdUsers.Name = "cmdUsers"
        Me.cmdUsers.Size = New System.Drawing.Size(125, 29)
        Me.cmdUsers.TabIndex = 14
        Me.cmdUsers.Text = "User Registraion"
        Me.cmdUsers.UseVisualStyleBackColor = False
        '
        'cmdCardSetting
        '
        Me.cmdCardSetting.BackColor = System.Drawing.SystemColors.Info
        Me.cmdCardSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCardSetting.ForeColor = System.Drawing.Color.Navy
        Me.cmdCardSetting.Location = New System.Drawing.Point(3, 83)
        Me.cmdCardSetting.Name = "cmdCardSetting"
        Me.cmdCardSetting.Size = New System.Drawing.Size(125, 29)
        Me.cmdCardSetting.TabIndex = 15
        Me.cmdCardSetting.Text = "Card Setting"
        Me.cmdCardSetting.UseVisualStyleBackColor = False
        '
        'cmdLayoutSetting
        '
        Me.cmdLayoutSetting.BackColor = System.Drawing.SystemColors.Info
        Me.cmdLayoutSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLayoutSetting.ForeColor = System.Drawing.Color.Navy
        Me.cmdLayoutSetting.Location = New System.Drawing.Point(3, 114)
        Me.cmdLayoutSetting.Name = "cmdLayoutSetting"
        Me.cmdLayoutSetting.Size = New System.Drawing.Size(125, 29)
        Me.cmdLayoutSetting.TabIndex = 16
        Me.cmdLayoutSetting.Text = "Layout Setting"
        Me.cmdLayoutSetting.UseVisualStyleBackColor = False
        '
        'cmdMemberEntry
        '
        Me.cmdMemberEntry.BackColor = System.Drawing.SystemColors.Info
        Me.cmdMemberEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMemberEntry.ForeColor = System.Drawing.Color.Navy
        Me.cmdMemberEntry.Location = New System.Drawing.Point(3, 176)
        Me.cmdMemberEntry.Name = "cmdMemberEntry"
        Me.cmdMemberEntry.Size = New System.Drawing.Size(125, 29)
        Me.cmdMemberEntry.TabIndex = 17
        Me.cmdMemberEntry.Text = "Member Entry"
        Me.cmdMemberEntry.UseVisualStyleBackColor = False
        '
        'cmdPrintCard
        '
        Me.cmdPrintCard.BackColor = System.Drawing.SystemColors.Info
        Me.cmdPrintCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintCard.ForeColor = System.Drawing.Color.Navy
        Me.cmdPrintCard.Location = New System.Drawing.Point(3, 238)
        Me.cmdPrintCard.Name = "cmdPrintCard"
        Me.cmdPrintCard.Size = New System.Drawing.Size(125, 29)
        Me.cmdPrintCard.TabIndex = 18
        Me.cmdPrintCard.Text = "Print Card"
        Me.cmdPrintCard.UseVisualStyleBackColor = False
        '
        'cmdMemberType
        '
        Me.cmdMemberType.BackColor = System.Drawing.SystemColors.Info
        Me.cmdMemberType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMemberType.ForeColor = System.Drawing.Color.Navy
        Me.cmdMemberType.Location = New System.Drawing.Point(3, 145)
        Me.cmdMemberType.Name = "cmdMemberType"
        Me.cmdMemberType.Size = New System.Drawing.Size(125, 29)
        Me.cmdMemberType.TabIndex = 19
        Me.cmdMemberType.Text = "Member Type"
        Me.cmdMemberType.UseVisualStyleBackColor = False
        '
        'cmdBack
        '
        Me.cmdBack.BackColor = System.Drawing.SystemColors.Info
        Me.cmdBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBack.ForeColor = System.Drawing.Color.Navy
        Me.cmdBack.Location = New System.Drawing.Point(3, 300)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(125, 29)
        Me.cmdBack.TabIndex = 20
        Me.cmdBack.Text = "Backup Data"
        Me.cmdBack.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Info
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Navy
        Me.cmdExit.Location = New System.Drawing.Point(3, 425)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(125, 29)
        Me.cmdExit.TabIndex = 22
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblDemo)
        Me.Panel1.Controls.Add(Me.lblAddr)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(3, 461)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(125, 123)
        Me.Panel1.TabIndex = 23
        '
        'lblDemo
        '
        Me.lblDemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemo.ForeColor = System.Drawing.Color.Red
        Me.lblDemo.Location = New System.Drawing.Point(-2, 99)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(125, 18)
        Me.lblDemo.TabIndex = 3
        Me.lblDemo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAddr
        '
        Me.lblAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr.ForeColor = System.Drawing.Color.Navy
        Me.lblAddr.Location = New System.Drawing.Point(-2, 64)
        Me.lblAddr.Name = "lblAddr"
        Me.lblAddr.Size = New System.Drawing.Size(125, 36)
        Me.lblAddr.TabIndex = 2
        Me.lblAddr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCompany.Location = New System.Drawing.Point(1, 25)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(122, 39)
        Me.lblCompany.TabIndex = 1
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Licensed To"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Navy
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.White
        Me.lblDate.Location = New System.Drawing.Point(3, 57)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(125, 23)
        Me.lblDate.TabIndex = 3
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Info
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblUser)
        Me.Panel2.Controls.Add(Me.lblUType)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(3, 590)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(125, 80)
        Me.Panel2.TabIndex = 24
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.Green
        Me.lblUser.Location = New System.Drawing.Point(-2, 42)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(125, 34)
        Me.lblUser.TabIndex = 3
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUType
        '
        Me.lblUType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUType.ForeColor = System.Drawing.Color.Green
        Me.lblUType.Location = New System.Drawing.Point(1, 25)
        Me.lblUType.Name = "lblUType"
        Me.lblUType.Size = New System.Drawing.Size(122, 15)
        Me.lblUType.TabIndex = 1
        Me.lblUType.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Navy
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(-2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Current User"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdImpData
        '
        Me.cmdImpData.BackColor = System.Drawing.SystemColors.Info
        Me.cmdImpData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImpData.ForeColor = System.Drawing.Color.Navy
        Me.cmdImpData.Location = New System.Drawing.Point(3, 207)
        Me.cmdImpData.Name = "cmdImpData"
        Me.cmdImpData.Size = New System.Drawing.Size(125, 29)
        Me.cmdImpData.TabIndex = 26
        Me.cmdImpData.Text = "Import Data"
        Me.cmdImpData.UseVisualStyleBackColor = False
        '
        'cmdClearData
        '
        Me.cmdClearData.BackColor = System.Drawing.SystemColors.Info
        Me.cmdClearData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearData.ForeColor = System.Drawing.Color.Navy
        Me.cmdClearData.Location = New System.Drawing.Point(3, 331)
        Me.cmdClearData.Name = "cmdClearData"
        Me.cmdClearData.Size = New System.Drawing.Size(125, 29)
        Me.cmdClearData.TabIndex = 29
        Me.cmdClearData.Text = "Clear Database"
        Me.cmdClearData.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackgroundImage = Global.idGen.My.Resources.Resources.TopPan22
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(632, 57)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdAbtProduct
        '
        Me.cmdAbtProduct.BackColor = System.Drawing.SystemColors.Info
        Me.cmdAbtProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbtProduct.ForeColor = System.Drawing.Color.Navy
        Me.cmdAbtProduct.Location = New System.Drawing.Point(3, 393)
        Me.cmdAbtProduct.Name = "cmdAbtProduct"
        Me.cmdAbtProduct.Size = New System.Drawing.Size(125, 29)
        Me.cmdAbtProduct.TabIndex = 31
        Me.cmdAbtProduct.Text = "About Product"
        Me.cmdAbtProduct.UseVisualStyleBackColor = False
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImage = Global.idGen.My.Resources.Resources.background3
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(632, 746)
        Me.Controls.Add(Me.cmdAbtProduct)
        Me.Controls.Add(Me.cmdClearData)
        Me.Controls.Add(Me.cmdImpData)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdMemberType)
        Me.Controls.Add(Me.cmdPrintCard)
        Me.Controls.Add(Me.cmdMemberEntry)
        Me.Controls.Add(Me.cmdLayoutSetting)
        Me.Controls.Add(Me.cmdCardSetting)
        Me.Controls.Add(Me.cmdUsers)
        Me.Controls.Add(Me.cmdAuthentication)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "MDIParent1"
        Me.Text = "Northwind's idGen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAuthentication As System.Windows.Forms.Button
    Friend WithEvents cmdUsers As System.Windows.Forms.Button
    Friend WithEvents cmdCardSetting As System.Windows.Forms.Button
    Friend WithEvents cmdLayoutSetting As System.Windows.Forms.Button
    Friend WithEvents cmdMemberEntry As System.Windows.Forms.Button
    Friend WithEvents cmdPrintCard As System.Windows.Forms.Button
    Friend WithEvents cmdMemberType As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblAddr As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblDemo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblUType As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdImpData As System.Windows.Forms.Button
    Friend WithEvents cmdClearData As System.Windows.Forms.Button
    Friend WithEvents cmdAbtProduct As System.Windows.Forms.Button

End Class
