<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportData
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblHeading = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbExtension = New System.Windows.Forms.ComboBox
        Me.cmdPhotoFolder = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPhotoFolder = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.DGrid = New System.Windows.Forms.DataGridView
        Me.FPath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RegExists = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.imgOk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RegNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudImg = New System.Windows.Forms.DataGridViewImageColumn
        Me.cmbCardID = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbMemberType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.fileOpenDia = New System.Windows.Forms.OpenFileDialog
        Me.cmdBrowsExcelFile = New System.Windows.Forms.Button
        Me.lblFile = New System.Windows.Forms.Label
        Me.cmdRetriveData = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblExcelFields = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblRecs = New System.Windows.Forms.Label
        Me.lblPhotos = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Navy
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblHeading.Location = New System.Drawing.Point(-1, -1)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(862, 43)
        Me.lblHeading.TabIndex = 14
        Me.lblHeading.Text = "Import Data And Photograph"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Tan
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdSave.Location = New System.Drawing.Point(13, 37)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(95, 28)
        Me.cmdSave.TabIndex = 61
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Tan
        Me.cmdExit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdExit.Location = New System.Drawing.Point(114, 37)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(95, 28)
        Me.cmdExit.TabIndex = 63
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbExtension)
        Me.GroupBox1.Controls.Add(Me.cmdPhotoFolder)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblPhotoFolder)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(474, 91)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(361, 127)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Image File Details"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(6, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(243, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Image file name shoul be same as Member-ID with"
        '
        'cmbExtension
        '
        Me.cmbExtension.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbExtension.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExtension.FormattingEnabled = True
        Me.cmbExtension.Items.AddRange(New Object() {"JPG", "JPEG", "GIF", "BMP"})
        Me.cmbExtension.Location = New System.Drawing.Point(258, 33)
        Me.cmbExtension.Name = "cmbExtension"
        Me.cmbExtension.Size = New System.Drawing.Size(80, 21)
        Me.cmbExtension.TabIndex = 32
        Me.cmbExtension.Text = "JPG"
        '
        'cmdPhotoFolder
        '
        Me.cmdPhotoFolder.BackColor = System.Drawing.Color.Tan
        Me.cmdPhotoFolder.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPhotoFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPhotoFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdPhotoFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPhotoFolder.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdPhotoFolder.Location = New System.Drawing.Point(9, 60)
        Me.cmdPhotoFolder.Name = "cmdPhotoFolder"
        Me.cmdPhotoFolder.Size = New System.Drawing.Size(191, 28)
        Me.cmdPhotoFolder.TabIndex = 67
        Me.cmdPhotoFolder.Text = "Select folder location ..."
        Me.cmdPhotoFolder.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(255, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "File Extension"
        '
        'lblPhotoFolder
        '
        Me.lblPhotoFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPhotoFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhotoFolder.ForeColor = System.Drawing.Color.Navy
        Me.lblPhotoFolder.Location = New System.Drawing.Point(9, 91)
        Me.lblPhotoFolder.Name = "lblPhotoFolder"
        Me.lblPhotoFolder.Size = New System.Drawing.Size(338, 33)
        Me.lblPhotoFolder.TabIndex = 12
        '
        'DGrid
        '
        Me.DGrid.AllowUserToAddRows = False
        Me.DGrid.AllowUserToDeleteRows = False
        Me.DGrid.BackgroundColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FPath, Me.RegExists, Me.imgOk, Me.RegNo, Me.StudImg})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrid.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DGrid.Location = New System.Drawing.Point(15, 296)
        Me.DGrid.Name = "DGrid"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGrid.RowHeadersVisible = False
        Me.DGrid.RowHeadersWidth = 30
        Me.DGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGrid.Size = New System.Drawing.Size(832, 287)
        Me.DGrid.TabIndex = 70
        '
        'FPath
        '
        Me.FPath.HeaderText = "Path"
        Me.FPath.Name = "FPath"
        Me.FPath.Visible = False
        '
        'RegExists
        '
        Me.RegExists.HeaderText = "Exists"
        Me.RegExists.Name = "RegExists"
        Me.RegExists.Visible = False
        '
        'imgOk
        '
        Me.imgOk.HeaderText = "ImageOk"
        Me.imgOk.Name = "imgOk"
        Me.imgOk.Visible = False
        '
        'RegNo
        '
        Me.RegNo.HeaderText = "Member ID"
        Me.RegNo.Name = "RegNo"
        Me.RegNo.ReadOnly = True
        '
        'StudImg
        '
        Me.StudImg.HeaderText = "Image"
        Me.StudImg.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.StudImg.Name = "StudImg"
        Me.StudImg.ReadOnly = True
        '
        'cmbCardID
        '
        Me.cmbCardID.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbCardID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCardID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCardID.FormattingEnabled = True
        Me.cmbCardID.Location = New System.Drawing.Point(206, 56)
        Me.cmbCardID.Name = "cmbCardID"
        Me.cmbCardID.Size = New System.Drawing.Size(177, 24)
        Me.cmbCardID.TabIndex = 72
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(118, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 16)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "For Card ID"
        '
        'cmbMemberType
        '
        Me.cmbMemberType.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmbMemberType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMemberType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemberType.FormattingEnabled = True
        Me.cmbMemberType.Location = New System.Drawing.Point(515, 56)
        Me.cmbMemberType.Name = "cmbMemberType"
        Me.cmbMemberType.Size = New System.Drawing.Size(177, 24)
        Me.cmbMemberType.TabIndex = 210
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(405, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 211
        Me.Label4.Text = "Member Type"
        '
        'fileOpenDia
        '
        Me.fileOpenDia.FileName = "OpenFileDialog1"
        '
        'cmdBrowsExcelFile
        '
        Me.cmdBrowsExcelFile.BackColor = System.Drawing.Color.Tan
        Me.cmdBrowsExcelFile.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdBrowsExcelFile.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdBrowsExcelFile.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdBrowsExcelFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowsExcelFile.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdBrowsExcelFile.Location = New System.Drawing.Point(6, 105)
        Me.cmdBrowsExcelFile.Name = "cmdBrowsExcelFile"
        Me.cmdBrowsExcelFile.Size = New System.Drawing.Size(209, 28)
        Me.cmdBrowsExcelFile.TabIndex = 212
        Me.cmdBrowsExcelFile.Text = "Browse MS-Excel File"
        Me.cmdBrowsExcelFile.UseVisualStyleBackColor = False
        '
        'lblFile
        '
        Me.lblFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.ForeColor = System.Drawing.Color.Navy
        Me.lblFile.Location = New System.Drawing.Point(3, 136)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(436, 29)
        Me.lblFile.TabIndex = 213
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdRetriveData
        '
        Me.cmdRetriveData.BackColor = System.Drawing.Color.Tan
        Me.cmdRetriveData.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdRetriveData.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdRetriveData.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdRetriveData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRetriveData.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdRetriveData.Location = New System.Drawing.Point(13, 3)
        Me.cmdRetriveData.Name = "cmdRetriveData"
        Me.cmdRetriveData.Size = New System.Drawing.Size(196, 28)
        Me.cmdRetriveData.TabIndex = 214
        Me.cmdRetriveData.Text = "Retrive Data"
        Me.cmdRetriveData.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblExcelFields)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lblFile)
        Me.GroupBox2.Controls.Add(Me.cmdBrowsExcelFile)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(15, 91)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(453, 171)
        Me.GroupBox2.TabIndex = 215
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Data In MS-Excel File Details"
        '
        'lblExcelFields
        '
        Me.lblExcelFields.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExcelFields.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExcelFields.ForeColor = System.Drawing.Color.Navy
        Me.lblExcelFields.Location = New System.Drawing.Point(6, 61)
        Me.lblExcelFields.Name = "lblExcelFields"
        Me.lblExcelFields.Size = New System.Drawing.Size(443, 41)
        Me.lblExcelFields.TabIndex = 214
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(6, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(443, 27)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Data in MS-Excel should be start from second row. Firs row is resuved for column " & _
            "name as given below. Member ID should me number and unique for same member type." & _
            ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.cmdRetriveData)
        Me.Panel1.Location = New System.Drawing.Point(474, 224)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 66)
        Me.Panel1.TabIndex = 216
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(21, 269)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 13)
        Me.Label6.TabIndex = 217
        Me.Label6.Text = "Number of records retrived :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(255, 269)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 13)
        Me.Label7.TabIndex = 218
        Me.Label7.Text = "Number of images retrived :"
        '
        'lblRecs
        '
        Me.lblRecs.AutoSize = True
        Me.lblRecs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecs.ForeColor = System.Drawing.Color.Navy
        Me.lblRecs.Location = New System.Drawing.Point(158, 269)
        Me.lblRecs.Name = "lblRecs"
        Me.lblRecs.Size = New System.Drawing.Size(16, 16)
        Me.lblRecs.TabIndex = 219
        Me.lblRecs.Text = "0"
        '
        'lblPhotos
        '
        Me.lblPhotos.AutoSize = True
        Me.lblPhotos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhotos.ForeColor = System.Drawing.Color.Navy
        Me.lblPhotos.Location = New System.Drawing.Point(389, 269)
        Me.lblPhotos.Name = "lblPhotos"
        Me.lblPhotos.Size = New System.Drawing.Size(16, 16)
        Me.lblPhotos.TabIndex = 220
        Me.lblPhotos.Text = "0"
        '
        'frmImportData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(859, 595)
        Me.Controls.Add(Me.lblPhotos)
        Me.Controls.Add(Me.lblRecs)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmbMemberType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbCardID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DGrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblHeading)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmImportData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Data And Photograph"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPhotoFolder As System.Windows.Forms.Label
    Friend WithEvents cmbExtension As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPhotoFolder As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCardID As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbMemberType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fileOpenDia As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdBrowsExcelFile As System.Windows.Forms.Button
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents cmdRetriveData As System.Windows.Forms.Button
    Friend WithEvents FPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegExists As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents imgOk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudImg As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblExcelFields As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblRecs As System.Windows.Forms.Label
    Friend WithEvents lblPhotos As System.Windows.Forms.Label
End Class
