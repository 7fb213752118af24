''' <summary>
''' Enters, edits and deletes member rows in tblMembers, with a photo in tblMembersPhoto, on a form
''' whose input boxes are built at run time from the layout of the chosen card. Picking a card makes
''' PrintForm lay out one label and one text box per layout field, and each box maps to a column Fld
''' plus that field's sequence number. Picking a member type fills the next free member ID, and
''' PrintMemberData loads that member. ByteOperation carries the pending action from
''' PrintMemberData, Ctrl+D and setBlank to SaveData. SaveData checks the permission flags, asks for
''' confirmation and writes inside a transaction, and SaveImg then stores the photo. The box arrays,
''' TotTxtBox and the counter i are shared by all these methods, so every load or save works on the
''' boxes of the last PrintForm call.
''' </summary>
Public Class frmMemberEntry
    ''' <summary>
    ''' GC__ADDNEW (insert), GC__MODIFY (update) or GC__DELETE. PrintMemberData switches between
    ''' the first two depending on whether the record exists; Ctrl+D sets GC__DELETE.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Permission set read once for the form. SaveData needs its AddNew, Modify or Delete flag to
    ''' equal "Y" before acting, and PrintMemberData needs its Display flag to equal "Y".
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(104)

    ' '''''''''''''''''''' Adding Controll Dynamically

    Private txtBox(20) As TextBox
    ''' <summary>
    ''' Caption labels paired by index with txtBox; PrintForm removes both from GroupBox1 before
    ''' building the next card's fields.
    ''' </summary>
    Private lbl(20) As Label
    ''' <summary>
    ''' Loop counter shared at class level by PrintForm, PrintMemberData, SaveData and setBlank;
    ''' each sets it to 0 before use, so its value between calls carries no meaning.
    ''' </summary>
    Private i As Integer
    ''' <summary>
    ''' Layout cursor for PrintForm: px stays at 10, while py starts at 90 and moves down 25 per
    ''' field, ending below the last one.
    ''' </summary>
    Private px As Integer
    Private py As Integer
    ''' <summary>
    ''' Count of boxes in use for the current card. Every SQL builder and copy loop runs 0 to
    ''' TotTxtBox - 1, so at 0 only MemberType and MemberID are read or written.
    ''' </summary>
    Private TotTxtBox As Byte
    

    ''' <summary>
    ''' Fills the card and member type lists from their tables; no field boxes exist until a card is
    ''' picked.
    ''' </summary>
    Private Sub frmMemberEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim Con As Object = New OleDb.OleDbConnection
		Con.ConnectionString = DatabaseLibrary.ConString
		Con.open()
        Me.MdiParent = My.Forms.MDIParent1

        Dim Comm As OleDb.OleDbCommand
        Comm = New OleDb.OleDbCommand("Select CardID From tblCardSetting", Con)
        Dim Reader As OleDb.OleDbDataReader
        Reader = Comm.ExecuteReader
        Do While Reader.Read
            cmbCardID.Items.Add(Reader.GetString(0))
        Loop
        Comm = Nothing
        Reader.Close()
        Reader = Nothing

        Comm = New OleDb.OleDbCommand("Select MemberType From tblMemberType", Con)
        Reader = Comm.ExecuteReader
        Do While Reader.Read
            cmbMemberType.Items.Add(Reader.GetString(0))
        Loop
        Comm = Nothing
        Reader = Nothing

        ' ByteOperation is public, so a caller that sets add-new before the form loads sees the
        ' label here; otherwise PrintMemberData or setBlank sets it later.
        If ByteOperation = GC__ADDNEW Then lblOperation.Text = "New"

		Con.Close()
    End Sub

    ''' <summary>
    ''' Returns one more than the highest MemberID stored for the given member type. With no rows,
    ''' Max gives a null whose string form is empty, so the result is 1; with a highest ID of 41 it
    ''' is 42.
    ''' </summary>
    Private Function NextMemberID(ByVal MemberType) As Long
		Dim Con As Object = New OleDb.OleDbConnection
		Con.ConnectionString = DatabaseLibrary.ConString
		Con.open()

		Dim Comm As OleDb.OleDbCommand
        Dim LastMemberID As Long
		Comm = New OleDb.OleDbCommand("Select Max(MemberID) From tblMembers Where MemberType=?", Con)
        Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(MemberType)))
        If Comm.ExecuteScalar.ToString = "" Then
            LastMemberID = 0
        Else : LastMemberID = Comm.ExecuteScalar()
        End If


        Comm = Nothing
		Con.Close()
        Return LastMemberID + 1

    End Function

    Private Sub frmMemberEntry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim Key As Short
		' Escape closes the form and Enter is turned into a Tab, so Enter walks through the fields
		' in tab order.
		Key = Asc(e.KeyChar)
		If Key = Keys.Escape Then
			ExitPoint()
		ElseIf Key = Keys.Enter Then
			SendKeys.Send("{TAB}")
		End If
		e.KeyChar = Chr(Key)
		' A key code of 0 marks the keystroke handled so no control receives it.
		If Key = 0 Then
			e.Handled = True
		End If
	End Sub

    Private Sub frmMemberEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KEY_CODE As Short
		Dim SHIFT_CODE As Short
		KEY_CODE = e.KeyCode
		' Integer division by &H10000 drops the key code and keeps the modifier bits: Shift gives
		' 1, Control 2, Alt 4. Ctrl+S gives (&H20000 Or &H53) \ &H10000 = 2, while Ctrl+Shift+S
		' gives 3, so only Control with no other modifier matches.
		SHIFT_CODE = e.KeyData \ &H10000
		If KEY_CODE = System.Windows.Forms.Keys.S And SHIFT_CODE = 2 Then
			SaveData()
		ElseIf KEY_CODE = System.Windows.Forms.Keys.D And SHIFT_CODE = 2 And ByteOperation <> GC__ADDNEW Then
			ByteOperation = GC__DELETE
			SaveData()
		End If
	End Sub


	Private Sub cmbCardID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCardID.SelectedValueChanged
        ' A new card replaces all generated boxes, and whatever was typed in them, with that
        ' card's fields.
        PrintForm(cmbCardID.Text)
	End Sub

	Private Sub cmbMemberType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMemberType.SelectedValueChanged
        ' The next free ID is filled in first, so PrintMemberData usually finds no row, clears the
        ' boxes and sets add-new mode. With no card chosen there are no boxes, so the load is
        ' skipped.
        txtMemberID.Text = NextMemberID(cmbMemberType.Text)
        If Trim(cmbCardID.Text) <> "" And Trim(txtMemberID.Text) <> "" Then
            PrintMemberData(cmbMemberType.Text, txtMemberID.Text)
        End If

	End Sub

	Private Sub txtMemberID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberID.LostFocus
		' Only leaving for another box reloads: a confirmation or the Save button that takes the
		' focus keeps the values to save.
		If Trim(cmbCardID.Text) <> "" And Trim(txtMemberID.Text) <> "" And ActiveControl IsNot txtMemberID And ActiveControl IsNot cmdSaveSetting Then
            ' Typing an existing ID and moving to another box loads that member for editing; an ID
            ' with no row clears the boxes for a new entry.
            PrintMemberData(cmbMemberType.Text, txtMemberID.Text)
		End If
	End Sub

    Private Sub txtMemberID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberID.KeyPress
		Dim Key As Short
		Key = Asc(e.KeyChar)
		' Key goes through GetDigit in the unsigned integer mode, and whatever it holds afterwards
		' is written back; a 0 drops the keystroke.
		GetDigit(txtMemberID.Text, Key, Mode.Unsignedint)
		e.KeyChar = Chr(Key)
		If Key = 0 Then
			e.Handled = True
		End If
	End Sub
    
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    
    ''' <summary>
    ''' Runs the action in ByteOperation. The order is: permission for that action, then the three
    ''' key fields, then the ShowQuit confirmation, where only MYQUIT = 1 goes on. Each exit after
    ''' the connection opens closes it.
    ''' </summary>
    Private Sub SaveData()
        Dim Comm As OleDb.OleDbCommand
        Dim SQLStr As String = ""


        If Perm.AddNew <> "Y" And ByteOperation = GC__ADDNEW Then            ' To check  for new record permission
            MsgBox("You are not authorised to add new member.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And ByteOperation = GC__MODIFY Then            ' To check for update record permission
            MsgBox("You are not authorised to modify member.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And ByteOperation = GC__DELETE Then            ' To check for delete record permission
            MsgBox("You are not authorised to delete member.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Exit Sub
        End If

		Dim Con As Object = New OleDb.OleDbConnection
		Con.ConnectionString = DatabaseLibrary.ConString
		Con.open()
        If Trim(cmbCardID.Text) = "" Then
            MsgBox("Card ID Should Not be Blank", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            cmbCardID.Focus()
            Con.Close()
            Exit Sub
        End If

        If Trim(cmbMemberType.Text) = "" Then
            MsgBox("Member Type Should Not be Blank", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            cmbMemberType.Focus()
            Con.Close()
            Exit Sub
        End If

        If Trim(txtMemberID.Text) = "" Then
            MsgBox("Member ID Should Not be Blank", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            txtMemberID.Focus()
            Con.Close()
            Exit Sub
        End If

        ShowQuit(ByteOperation)
        If MYQUIT <> 1 Then Con.Close()
        If MYQUIT = 1 Then
            Dim Trans As OleDb.OleDbTransaction = Con.BeginTransaction()
            Try
                If ByteOperation = GC__ADDNEW Then           ' Insert Operation
                    SQLStr = "Insert Into tblMembers (MemberType,MemberID"
                    ' Columns come from the box names; for example, boxes Txt3 and Txt5 give
                    ' Insert Into tblMembers (MemberType,MemberID, Fld3, Fld5) Values(?,?,?,?).
                    For i = 0 To TotTxtBox - 1
                        SQLStr &= ", Fld" & Trim(txtBox(i).Name.Substring(3))
                    Next
                    SQLStr &= ") Values(?,?"
                    For i = 0 To TotTxtBox - 1
                        SQLStr &= ",?"
                    Next
                    SQLStr &= ")"

                    Comm = New OleDb.OleDbCommand(SQLStr, Con)
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
                    ' OleDb placeholders are positional, so parameters are added in exactly the
                    ' column order above; their names play no part in matching.
                    For i = 0 To TotTxtBox - 1
                        Comm.Parameters.Add(New OleDb.OleDbParameter("@Fld" & Trim(txtBox(i).Name.Substring(3)), Trim(txtBox(i).Text)))
                    Next
                    Comm.Transaction = Trans
                    Comm.ExecuteNonQuery()

                ElseIf ByteOperation = GC__MODIFY Then           ' Modify Operation    
                    ' MemberType is set to the same value the Where clause matches, so the key
                    ' stays as it is and only the Fld columns change.
                    SQLStr = "Update tblMembers Set MemberType=?"
                    For i = 0 To TotTxtBox - 1
                        SQLStr &= ", Fld" & Trim(txtBox(i).Name.Substring(3)) & "=?"
                    Next

					SQLStr &= " Where MemberType=? And MemberID=?"
					Comm = New OleDb.OleDbCommand(SQLStr, Con)
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    For i = 0 To TotTxtBox - 1
                        Comm.Parameters.Add(New OleDb.OleDbParameter("@Fld" & Trim(txtBox(i).Name.Substring(3)), Trim(txtBox(i).Text)))
                    Next
                    ' The key values are added last because the two Where placeholders come after
                    ' all the Set placeholders.
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
					Comm.Transaction = Trans
					Comm.ExecuteNonQuery()

                ElseIf ByteOperation = GC__DELETE Then           ' Delete Operation    
                    ' The member row and its photo rows are removed in the same transaction, so
                    ' both go or neither does.
                    Comm = New OleDb.OleDbCommand("Delete From tblMembers Where MemberType=? And MemberID=?", Con)
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
                    Comm.Transaction = Trans
                    Comm.ExecuteNonQuery()

                    Comm = New OleDb.OleDbCommand("Delete From tblMembersPhoto Where MemberType=? And MemberID=?", Con)
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
                    Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
                    Comm.Transaction = Trans
                    Comm.ExecuteNonQuery()
                End If

                Trans.Commit()
                Con.Close()

                ' The photo is written after the member row is committed, on its own connection
                ' and transaction. A failed photo save therefore does not undo the member row. A
                ' deleted member gets no photo.
                If ByteOperation <> GC__DELETE Then SaveImg()

            Catch Ex As Exception
                MsgBox(Ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                ' Rollback undoes every command of this action, since each ran on Trans.
                Trans.Rollback()
                Con.Close()
            End Try
            ' The form is reset after a failed write too, so the entered values are cleared along
            ' with the ID.
            setBlank()
        ElseIf ByteOperation = GC__DELETE Then
            ' A declined delete returns to modify mode with the member still shown; a declined add
            ' or modify leaves the state as it was.
            ByteOperation = GC__MODIFY
			Exit Sub
		End If
    End Sub

    ''' <summary>
    ''' Loads one member's fields into the boxes and chooses the pending action: a row found means
    ''' GC__MODIFY, and none means GC__ADDNEW with cleared boxes. The member's photo is then shown
    ''' by setImageInBox.
    ''' </summary>
    Private Sub PrintMemberData(ByVal MemberType As String, ByVal lngMemberId As Long)
        Dim Comm As OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader

        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display Member Data.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Exit Sub
        End If

		Dim Con As Object = New OleDb.OleDbConnection
		Con.ConnectionString = DatabaseLibrary.ConString
		Con.open()

        i = 0
        Dim SQLStr As String = ""
        ' Selects MemberID first and then each box's column in box order, so reader column i + 1
        ' belongs to box i.
        SQLStr = "Select MemberID"

        For i = 0 To TotTxtBox - 1
            SQLStr &= ", Fld" & Trim(txtBox(i).Name.Substring(3))
        Next i

        SQLStr &= " From tblMembers Where MemberType=? And MemberID=?"
		Comm = New OleDb.OleDbCommand(SQLStr, Con)
		Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", MemberType))
		Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberID", lngMemberId))

		Reader = Comm.ExecuteReader
		If Reader.Read Then
			For i = 0 To TotTxtBox - 1
				txtBox(i).Text = Reader.GetString(i + 1)
			Next
			ByteOperation = GC__MODIFY
            lblOperation.Text = "Modify"
        Else
            For i = 0 To TotTxtBox - 1
                txtBox(i).Text = ""
            Next
            ByteOperation = GC__ADDNEW
            lblOperation.Text = "New"
        End If
        Reader = Nothing
		Comm = Nothing

		Con.Close()

		setImageInBox()

    End Sub

    ''' <summary>
    ''' Prepares the form for the next entry under the same card and member type: next free ID,
    ''' empty boxes and add-new mode.
    ''' </summary>
    Private Sub setBlank()
        i = 0
        txtMemberID.Text = NextMemberID(cmbMemberType.Text)
        While i < TotTxtBox
            txtBox(i).Text = ""
            i = i + 1
        End While
        ByteOperation = GC__ADDNEW
        lblOperation.Text = "New"
        ' The photo file chosen for the member saved is not saved again for the next.
        picImage.ImageLocation = Nothing
        txtMemberID.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the field boxes for a card from its layout rows whose sequence number is at most
    ''' 200.
    ''' </summary>
    Private Sub PrintForm(ByVal strCardID As String)
		Dim Con As Object = New OleDb.OleDbConnection
		Con.ConnectionString = DatabaseLibrary.ConString
		Con.open()

        Dim Comm As OleDb.OleDbCommand
        Comm = New OleDb.OleDbCommand("Select FieldSeqNo,FieldName From P_VeiwLayoutSetting Where CardID=? And FieldSeqNo<=200", Con)
        Comm.Parameters.Add(New OleDb.OleDbParameter("@cardID", Trim(strCardID)))
        Dim Reader As OleDb.OleDbDataReader
        Reader = Comm.ExecuteReader
        Dim FieldLayout As ViewLayoutSetting.ViewLayout

        ' The fields of the card chosen before go.
        For i = 0 To TotTxtBox - 1
            GroupBox1.Controls.Remove(lbl(i))
            GroupBox1.Controls.Remove(txtBox(i))
        Next
        i = 0
        px = 10                          ' Starting x-axis
        py = 90                          ' Starting y-axis
        TotTxtBox = 0
        ' Tab order of the boxes follows the read order, starting at 4.
        Dim TxtTabIndex As Integer = 4
        While Reader.Read
            ' The sequence number is read as a byte; it names both controls and, with the card,
            ' selects the font from the layout settings.
            FieldLayout = New ViewLayoutSetting.ViewLayout(cmbCardID.Text, Reader.GetByte(0))
            lbl(i) = New Label
            lbl(i).Name = "lbl" & Trim(Reader.GetByte(0).ToString)
            lbl(i).Text = Trim(Reader.GetString(1))
            lbl(i).AutoSize = False
            lbl(i).BorderStyle = BorderStyle.FixedSingle
            lbl(i).Size = New Size(180, 20)
            lbl(i).Location = New Point(px, py)
            GroupBox1.Controls.Add(lbl(i))

            txtBox(i) = New TextBox
            txtBox(i).Name = "Txt" & Trim(Reader.GetByte(0).ToString)
            txtBox(i).Size = New Size(250, 20)
            ' Each row is a 180-wide label at x 10 and a 250-wide box 190 to its right, placed 25
            ' below the previous row.
            txtBox(i).Location = New Point(px + 190, py)
            txtBox(i).Font = FieldLayout.fntFont
            txtBox(i).TabIndex = TxtTabIndex
            TxtTabIndex = TxtTabIndex + 1
            GroupBox1.Controls.Add(txtBox(i))

            TotTxtBox = TotTxtBox + 1
            py = py + 25
            i = i + 1
        End While

        ' The group box only grows. With three fields py ends at 165, so a shorter box becomes 165
        ' high and the form becomes 165 plus the box's top plus 40.
        If GroupBox1.Height <= py Then
            GroupBox1.Height = py
            Me.Height = py + GroupBox1.Top + 40
        End If
        Reader = Nothing
        Comm = Nothing

		Con.Close()
	End Sub

	Private Sub cmdSaveSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveSetting.Click
		SaveData()
	End Sub

    ''' <summary>
    ''' The chosen file path goes into ImageLocation, which SaveImg later reads as the photo to
    ''' store.
    ''' </summary>
    Private Sub SetImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetImage.Click
        MemberPhotoDia.ShowDialog()
        Try
            picImage.ImageLocation = MemberPhotoDia.FileName
        Catch Ex As Exception
            MsgBox("Wrong Image File...", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the member's stored photo with the file in ImageLocation, deleting and then
    ''' inserting in one transaction. With no file chosen nothing is written, so any stored photo is
    ''' kept.
    ''' </summary>
    Private Sub SaveImg()
		Dim Con As Object = New OleDb.OleDbConnection
		Con.ConnectionString = DatabaseLibrary.ConString
		Con.Open()

        If picImage.ImageLocation = Nothing Then
            Con.Close()
            Exit Sub
        End If
        Dim Trans As OleDb.OleDbTransaction = Con.BeginTransaction
        Try
            Dim Comm As OleDb.OleDbCommand
            Dim RawData() As Byte = Nothing
            RawData = GetRawdataOfImage(picImage.ImageLocation)

            Comm = New OleDb.OleDbCommand("Delete From tblMembersPhoto Where MemberType=? And MemberID=?", Con)
            Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
            Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Trim(txtMemberID.Text)))
            Comm.Transaction = Trans
            Comm.ExecuteNonQuery()

            Comm = New OleDb.OleDbCommand("Insert Into tblMembersPhoto (MemberType,MemberID,Picture) Values(?,?,?)", Con)
            Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
            Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberID", txtMemberID.Text))
            Comm.Parameters.Add(New OleDb.OleDbParameter("@Picture", RawData))
            Comm.Transaction = Trans
            Comm.ExecuteNonQuery()

            Trans.Commit()
            Con.Close()
        Catch Ex As Exception
            MsgBox(Ex.Message)
            MsgBox("Member Photo Saving Error.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
			Trans.Rollback()
			Con.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Copies the shown picture onto a white-filled bitmap of the same size, so transparent parts
    ''' come out white, and saves it under the chosen name with .png appended.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
		If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim MyImage As New Bitmap(picImage.Image.Width, picImage.Image.Height)
                Dim MyGraphics As Graphics = Graphics.FromImage(MyImage)
                MyGraphics.Clear(Color.White)
                MyGraphics.DrawImage(picImage.Image, 0, 0, picImage.Image.Width, picImage.Image.Height)
                MyImage.Save(Trim(SaveFileDialog1.FileName) & ".png")
                MyGraphics.Dispose()
                MyImage.Dispose()
            Catch Ex As Exception
                MsgBox(Ex.Message)
                Exit Sub
            End Try
		End If
    End Sub

    ''' <summary>
    ''' Shows the stored photo for the member type and ID on the form, or the error image when there
    ''' is none or it cannot be converted. txtMemberID must hold a number, since it goes through
    ''' Long.Parse.
    ''' </summary>
    Public Sub setImageInBox()
        ' A photo file chosen for the member shown before is not saved again for this one.
        picImage.ImageLocation = Nothing
		Dim Con As Object = New OleDb.OleDbConnection
		Con.ConnectionString = DatabaseLibrary.ConString
		Con.Open()
		Dim Comm As OleDb.OleDbCommand
        Comm = New OleDb.OleDbCommand("Select Picture From tblMembersPhoto Where MemberType=? And MemberID=?", Con)
        Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
        Comm.Parameters.Add(New OleDb.OleDbParameter("@MemberID", Long.Parse(txtMemberID.Text)))
		Dim Reader As OleDb.OleDbDataReader
		Reader = Comm.ExecuteReader
		If Reader.Read Then
			Try
                picImage.Image = GetImageFromRawdata(Reader("Picture"))
			Catch Ex As Exception
				picImage.Image = picImage.ErrorImage
			End Try
		Else
			picImage.Image = picImage.ErrorImage
		End If
		Comm = Nothing
		Con.Close()
    End Sub

    ''' <summary>
    ''' Shows the names and texts of the first three generated boxes in one message, each as
    ''' name-&gt;text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim k As Integer = 0
        Dim strFields As String = ""
        While k < 3
            strFields = strFields.Trim & "  " & txtBox(k).Name.Trim & "->" & txtBox(k).Text.Trim
            k = k + 1
        End While
        MsgBox(strFields)
    End Sub

End Class
