' Imports member records from an Excel workbook into tblMembers and their photos into
' tblMembersPhoto, showing them in a grid first. Choosing a card ID builds the grid from that
' card's layout fields and records their field numbers in TotCols and FieldSeqNo. Retrieving then
' fills one grid row per sheet row and looks for a photo file for each member ID. Saving writes
' the rows in one transaction and then the photos in another, using the same shared field list.
' Grid columns 0 to 4 are fixed (photo path, New/Mod status, photo OK/X flag, member ID, image),
' and layout fields follow from column 5.
Imports DatabaseLibrary
Imports CommonLibrary
Imports System.Data.OleDb
Imports ADODB
Imports idGenLib
Public Class frmImportData
    ''' <summary>
    ''' SaveData writes only when this object's AddNew flag is "Y".
    ''' </summary>
    Dim Perm As New PermissionOnCCC(105)
    ''' <summary>
    ''' Number of layout fields for the chosen card, which is also the number of grid columns after
    ''' the five fixed ones.
    ''' </summary>
    Dim TotCols As Byte
    ''' <summary>
    ''' Field numbers of the layout fields in grid order, with room for 21 entries (indexes 0 to
    ''' 20). SaveData turns entry k into the column name "Fld" plus the number, which matches grid
    ''' column k + 5.
    ''' </summary>
    Dim FieldSeqNo(0 To 20) As Byte
    ''' <summary>
    ''' Expected Excel header order shown to the user, e.g. "[Member-ID][Name][Address]".
    ''' </summary>
    Dim strFields As String
    Dim NumOfPhoto As Integer
    ''' <summary>
    ''' Rows retrieved, then reset by SaveData to the rows actually written, so SaveImg's success
    ''' message reports saved rows.
    ''' </summary>
    Dim NumOfRec As Integer

    ''' <summary>
    ''' Fills the card ID and member type lists from their tables over one connection.
    ''' </summary>
    Private Sub frmImportData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oCn As New OleDbConnection
        Dim oCm As OleDbCommand
        Dim oRsReader As OleDbDataReader

        oCn.ConnectionString = ConString
        oCn.Open()
        Me.MdiParent = MDIParent1

        oCm = New OleDbCommand("Select CardID From tblCardSetting", oCn)
        oRsReader = oCm.ExecuteReader
        Do While oRsReader.Read
            cmbCardID.Items.Add(oRsReader.GetString(0))
        Loop

        oCm = Nothing
        oRsReader.Close()
        oRsReader = Nothing

        oCm = New OleDbCommand("Select MemberType From tblMemberType", oCn)
        oRsReader = oCm.ExecuteReader
        Do While oRsReader.Read
            cmbMemberType.Items.Add(oRsReader.GetString(0))
        Loop

        oCm = Nothing
        oRsReader = Nothing

        oCn.Close()
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab so it moves focus to the next control, and Escape closes the
    ''' form.
    ''' </summary>
    Private Sub frmImportData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case Keys.Enter
                SendKeys.Send("{TAB}")
            Case Keys.Escape
                ExitPoint()
        End Select
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmdPhotoFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhotoFolder.Click
        FolderBrowserDialog1.ShowDialog()
        ' A drive root such as "C:\" is three characters and already ends in a separator. Any
        ' other folder gets the path separator appended, so the file name can be joined directly.
        If Len(Trim(FolderBrowserDialog1.SelectedPath)) = 3 Then
            lblPhotoFolder.Text = FolderBrowserDialog1.SelectedPath
        Else
            lblPhotoFolder.Text = Trim(FolderBrowserDialog1.SelectedPath) & IO.Path.DirectorySeparatorChar
        End If
    End Sub

    ''' <summary>
    ''' Resets the grid to the five fixed columns, then adds one column per layout field with
    ''' FieldSeqNo up to 200, in FieldSeqNo order. It runs again on every card change, so TotCols
    ''' and FieldSeqNo always describe the current card.
    ''' </summary>
    Private Sub setGridStructure(ByVal strCardID As String)
        Dim oCn As New OleDbConnection
        Dim oCm As OleDbCommand
        Dim oRsReader As OleDbDataReader
        Dim bytFldCount As Byte
        oCn.ConnectionString = ConString
        oCn.Open()
        oCm = New OleDbCommand("Select FieldSeqNo,FieldName From P_VeiwLayoutSetting Where CardID=? And FieldSeqNo<=200 order by FieldSeqNo", oCn)
        oCm.Parameters.Add(New OleDbParameter("@cardID", Trim(strCardID)))
        oRsReader = oCm.ExecuteReader
        bytFldCount = 0
        TotCols = 0
        strFields = "[Member-ID]"
        DGrid.ColumnCount = 5

        Do While oRsReader.Read()
            DGrid.ColumnCount = DGrid.ColumnCount + 1
            DGrid.Columns(DGrid.ColumnCount - 1).HeaderText = Trim(oRsReader.GetString(1))
            strFields = Trim(strFields) & "[" & Trim(oRsReader.GetString(1)) & "]"
            ' GetByte requires the FieldSeqNo column to come back as a single byte.
            FieldSeqNo(bytFldCount) = oRsReader.GetByte(0)
            TotCols = TotCols + 1
            bytFldCount = bytFldCount + 1
        Loop
        lblExcelFields.Text = strFields
        oRsReader = Nothing
        oCm = Nothing
        oCn.Close()
    End Sub

    ''' <summary>
    ''' Loading data stays disabled until a non-blank card ID is chosen, because retrieving and
    ''' saving depend on the columns built for it.
    ''' </summary>
    Private Sub cmbCardID_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCardID.SelectedValueChanged
        If Trim(cmbCardID.Text) <> "" Then
            GroupBox2.Enabled = True
            setGridStructure(cmbCardID.Text)
        Else
            GroupBox2.Enabled = False
        End If
    End Sub

    Private Sub cmdBrowsExcelFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsExcelFile.Click
        fileOpenDia.ShowDialog()
        lblFile.Text = fileOpenDia.FileName
    End Sub

    Private Sub cmdRetriveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRetriveData.Click
        If Trim(lblFile.Text) = "" Then
            MsgBox("Brows MS-Excel File.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim oXls As New Excel.Application
        oXls.Workbooks.Open(lblFile.Text)
        ' Row 1 is treated as the header, so data starts at row 2.
        Dim iRowIndex As Integer = 2
        If Trim(oXls.Cells.Range("A" & Trim(Str(iRowIndex))).Value) = "" Then
            MsgBox("No Any Employee IDs Exists.", MsgBoxStyle.Critical)
            oXls.Workbooks.Close()
            oXls = Nothing
            Exit Sub
        End If
        Dim lngMemberID As Integer
        ' Only the first data row's ID is checked here. A later non-numeric ID reaches Long.Parse
        ' in SaveData, which throws and rolls back the whole member transaction.
        If IsValidNumber(oXls.Cells.Range("A" & Trim(Str(iRowIndex))).Value) = True Then
            lngMemberID = Convert.ToInt32(Trim(oXls.Cells.Range("A" & Trim(Str(iRowIndex))).Value))
            If lngMemberID = 0 Then
                MsgBox("Wrong Employee ID at Row No. " & Str(iRowIndex), MsgBoxStyle.Critical)
                oXls.Workbooks.Close()
                oXls = Nothing
                Exit Sub
            End If
        Else
            MsgBox("Wrong Employee ID at Row No. " & Str(iRowIndex), MsgBoxStyle.Critical)
            oXls.Workbooks.Close()
            oXls = Nothing
            Exit Sub
        End If

        Dim bytColCount As Byte
        Dim bytColName As Integer
        NumOfRec = 0
        iRowIndex = 2
        DGrid.RowCount = 0
        DGrid.Columns(3).Width = 60
        DGrid.Columns(4).Width = 100

        ' Reading stops at the first row whose column A is blank, so a blank ID inside the data
        ' ends the import there.
        Do While Trim(oXls.Cells.Range("A" & Trim(Str(iRowIndex))).Value) <> ""
            DGrid.RowCount = DGrid.RowCount + 1
            DGrid(3, DGrid.RowCount - 1).Value = Trim(oXls.Cells.Range("A" & Trim(Str(iRowIndex))).Value)
            ' New or Mod is shown here for the member type selected now; SaveData decides it
            ' again when it saves.
            If isExistsID(cmbMemberType.Text, DGrid(3, DGrid.RowCount - 1).Value) = True Then
                DGrid(1, DGrid.RowCount - 1).Value = "Mod"
            Else
                DGrid(1, DGrid.RowCount - 1).Value = "New"
            End If
            ' Sheet columns map to grid columns in order: B to column 5, C to 6, and so on. With
            ' three layout fields the grid has 8 columns, and B, C and D fill columns 5, 6 and 7.
            bytColName = Asc("B")
            bytColCount = 5
            Do While bytColCount < DGrid.ColumnCount
                DGrid(bytColCount, DGrid.RowCount - 1).Value = Trim(oXls.Cells.Range(Chr(bytColName) & Trim(Str(iRowIndex))).Value)
                bytColName = bytColName + 1
                bytColCount = bytColCount + 1
            Loop
            NumOfRec = NumOfRec + 1
            iRowIndex = iRowIndex + 1
        Loop
        lblRecs.Text = NumOfRec
        oXls.Workbooks.Close()
        RetriveImage()
    End Sub

    Private Sub RetriveImage()
        Dim i As Integer = 0
        NumOfPhoto = 0
        Do While i < DGrid.RowCount
            Try
                ' Reading throws when the file is missing or is not an image. The catch
                ' marks the row "X" and clears its path, so SaveImg skips it.
                DGrid(4, i).Value = GetImageFromRawdata(GetRawdataOfImage(Trim(lblPhotoFolder.Text) & Trim(DGrid(3, i).Value) & "." & Trim(cmbExtension.Text)))
                DGrid(2, i).Value = "OK"
                ' Column 0 keeps the full file path, e.g. "C:\Photos\" & "1024" & "." & "jpg"
                ' gives "C:\Photos\1024.jpg". SaveImg reads the file again from this path.
                DGrid(0, i).Value = (Trim(lblPhotoFolder.Text) & Trim(DGrid(3, i).Value) & "." & Trim(cmbExtension.Text))
                DGrid.Rows(i).Height = 100
                NumOfPhoto = NumOfPhoto + 1
            Catch ex As Exception
                DGrid(2, i).Value = "X"
                DGrid(0, i).Value = ""
                DGrid.Rows(i).Height = 20
            End Try
            i = i + 1
        Loop
        lblPhotos.Text = NumOfPhoto
    End Sub

    ''' <summary>
    ''' Checks permission and the required inputs, asks for confirmation, then inserts or updates
    ''' every grid row in one transaction. SaveImg runs only after that commit succeeds.
    ''' </summary>
    Private Sub SaveData()
        Dim oCn As New OleDbConnection
        Dim oCm As OleDbCommand
        Dim Trans As OleDbTransaction

        If Perm.AddNew <> "Y" Then
            MsgBox("You are not authorised to Import Data.", MsgBoxStyle.Information)
            Exit Sub
        End If

        oCn.ConnectionString = ConString
        oCn.Open()

        If Trim(cmbCardID.Text) = "" Then
            MsgBox("Card ID Should Not be Blank", MsgBoxStyle.Critical)
            cmbCardID.Focus()
            oCn.Close()
            Exit Sub
        End If
        If Trim(cmbMemberType.Text) = "" Then
            MsgBox("Member Type Should Not be Blank", MsgBoxStyle.Critical)
            cmbMemberType.Focus()
            oCn.Close()
            Exit Sub
        End If

        If Trim(lblFile.Text) = "" Then
            MsgBox("Must select MS-Excel file where data of members are available.", MsgBoxStyle.Critical)
            oCn.Close()
            Exit Sub
        End If

        If Trim(lblPhotoFolder.Text) = "" Then
            MsgBox("Must select folder where images are available.", MsgBoxStyle.Critical)
            oCn.Close()
            Exit Sub
        End If

        If Trim(cmbExtension.Text) = "" Then
            MsgBox("Must select file extension of images...", MsgBoxStyle.Critical)
            oCn.Close()
            Exit Sub
        End If

        ' Saving goes ahead only when MYQUIT is 1 after ShowQuit.
        ShowQuit(GC__ADDNEW)
        If MYQUIT <> 1 Then
            oCn.Close()
            Exit Sub
        End If

        ' The member type may have changed since the data was retrieved.
        For i As Integer = 0 To DGrid.RowCount - 1
            DGrid(1, i).Value = IIf(isExistsID(cmbMemberType.Text, DGrid(3, i).Value) = True, "Mod", "New")
        Next

        ' After re-marking, every row is either New or Mod, so each row is written once inside
        ' this transaction.
        Trans = oCn.BeginTransaction
        Try
            Dim i As Integer = 0
            Dim strSQL As String
            Dim k As Byte
            NumOfRec = 0
            Do While i < DGrid.RowCount
                If Trim(DGrid(1, i).Value) = "New" Then
                    ' The SQL is built from FieldSeqNo. With TotCols = 2 and fields 3 and 7 it
                    ' reads "Insert Into tblMembers (MemberType,MemberID, Fld3, Fld7)
                    ' Values(?,?,?,?)".
                    strSQL = "Insert Into tblMembers (MemberType,MemberID"
                    k = 0
                    Do While k < TotCols
                        strSQL = strSQL & ", Fld" & Trim(FieldSeqNo(k).ToString)
                        k = k + 1
                    Loop
                    strSQL = strSQL & ") Values(?,?"
                    k = 0
                    Do While k < TotCols
                        strSQL = strSQL & ",?"
                        k = k + 1
                    Loop
                    strSQL = strSQL & ")"

                    oCm = New OleDbCommand(strSQL, oCn)
                    ' OleDb placeholders are positional, so parameters must be added in exactly
                    ' the order the question marks appear. The names are only labels.
                    oCm.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    oCm.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(DGrid(3, i).Value)))
                    k = 0
                    Do While k < TotCols
                        oCm.Parameters.Add(New OleDbParameter("@Fld" & Trim(FieldSeqNo(k).ToString), Trim(DGrid(k + 5, i).Value)))
                        k = k + 1
                    Loop

                    oCm.Transaction = Trans
                    oCm.ExecuteNonQuery()
                    NumOfRec = NumOfRec + 1
                ElseIf Trim(DGrid(1, i).Value) = "Mod" Then
                    strSQL = "Update tblMembers Set MemberType=?"
                    k = 0
                    Do While k < TotCols
                        strSQL = strSQL & ", Fld" & Trim(FieldSeqNo(k).ToString) & "=?"
                        k = k + 1
                    Loop
                    ' With fields 3 and 7 this gives "Update tblMembers Set MemberType=?, Fld3=?,
                    ' Fld7=? Where MemberType=? And MemberID=?", which has five placeholders.
                    strSQL = strSQL & " Where MemberType=? And MemberID=?"
                    oCm = New OleDbCommand(strSQL, oCn)
                    oCm.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    k = 0
                    Do While k < TotCols
                        oCm.Parameters.Add(New OleDbParameter("@Fld" & Trim(FieldSeqNo(k).ToString), Trim(DGrid(k + 5, i).Value)))
                        k = k + 1
                    Loop
                    ' Member type is added a second time because it appears again in the Where
                    ' clause, after the field values.
                    oCm.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    oCm.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(DGrid(3, i).Value)))
                    oCm.Transaction = Trans
                    oCm.ExecuteNonQuery()
                    NumOfRec = NumOfRec + 1
                End If
                i = i + 1
            Loop
            Trans.Commit()
            oCn.Close()
            ' Photos are saved in their own transaction after this commit, so a photo failure
            ' leaves the member rows saved.
            SaveImg()
        Catch Ex As Exception
            MsgBox(Ex.Message)
            MsgBox("Records uploading error. Transaction Not Saved.", MsgBoxStyle.Critical)
            ' Any failing row undoes all rows of this save, and the record count is reset.
            Trans.Rollback()
            oCn.Close()
            NumOfRec = 0
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the stored photo for every grid row that has a photo path. It deletes then inserts
    ''' by member type and ID, all in one transaction.
    ''' </summary>
    Private Sub SaveImg()
        Dim oCn As New OleDbConnection
        Dim oCm As OleDbCommand
        Dim Trans As OleDbTransaction

        oCn.ConnectionString = ConString
        oCn.Open()
        Trans = oCn.BeginTransaction

        Try
            NumOfPhoto = 0
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim imgContent() As Byte
            Do While i < DGrid.RowCount
                ' Rows marked "X" by RetriveImage have an empty path and are skipped.
                If Trim(DGrid(0, i).Value) <> "" Then
                    j = j + 1
                    imgContent = Nothing
                    ' The file is read again at save time, so a file removed since retrieval
                    ' raises an error here and rolls back all photos.
                    imgContent = GetRawdataOfImage(Trim(DGrid(0, i).Value))
                    oCm = New OleDbCommand("Delete From tblMembersPhoto Where MemberType=? And MemberID=?", oCn)
                    oCm.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    oCm.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(DGrid(3, i).Value)))
                    oCm.Transaction = Trans
                    oCm.ExecuteNonQuery()

                    oCm = New OleDbCommand("Insert Into tblMembersPhoto (MemberType,MemberID,Picture) Values(?,?,?)", oCn)
                    oCm.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    oCm.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(DGrid(3, i).Value)))
                    oCm.Parameters.Add(New OleDbParameter("@Picture", imgContent))
                    oCm.Transaction = Trans
                    oCm.ExecuteNonQuery()
                    NumOfPhoto = NumOfPhoto + 1
                End If
                i = i + 1
            Loop
            Trans.Commit()
            oCn.Close()

            HideWaitWindow()
            ' The success message appears only when at least one row had a photo. With no photos,
            ' the saved records are not reported.
            If j > 0 Then
                MsgBox("" & NumOfRec & " records and " & NumOfPhoto & " photograpgs are uploaded successfully", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Image uploading rrror. Transaction Not Saved.", MsgBoxStyle.Critical)
            Trans.Rollback()
            oCn.Close()
            HideWaitWindow()
        End Try
    End Sub
End Class
