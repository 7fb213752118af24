''' <summary>
''' Tests the member-entry form. Card creates a card with layout rows given as FieldSeqNo and
''' FieldName pairs, plus the STUDENT type, and Field fetches the text box the form builds for a
''' sequence number. The first test adds a member with a photo, reloads it by typing its ID, exports
''' its card image, modifies it with the Save button and deletes it. Save and delete go through
''' Ctrl+S and Ctrl+D. The second test shows blank card and type refused, and shows that choosing
''' another card replaces the fields.
''' </summary>
Public Class MemberEntryTests
    ''' <summary>
    ''' A card with a layout of the given fields (FieldSeqNo, FieldName), and member type STUDENT.
    ''' </summary>
    Private Sub Card(ByVal strCardID As String, ByVal ParamArray Fields() As Object)
        Execute("Insert Into tblCardSetting Values (?,300,200,0,0,1,1)", strCardID)
        ' Insert Or Ignore lets Card run twice in one database without failing on the existing
        ' STUDENT row.
        Execute("Insert Or Ignore Into tblMemberType Values ('STUDENT','T')")
        ' Fields must come in pairs; an odd count makes Fields(n + 1) go out of range.
        For n As Integer = 0 To Fields.Length - 1 Step 2
            Execute("Insert Into P_VeiwLayoutSetting Values (?,?,?,10,10,100,20,'Left','Verdana',10,'N','N','N',0,0,0,0)", strCardID, Fields(n), Fields(n + 1))
        Next
    End Sub

    Private Function Field(ByVal frm As idGen.frmMemberEntry, ByVal intSeqNo As Integer) As TextBox
        ' The box is looked up by name, for example Txt2 for FieldSeqNo 2.
        Return frm.GroupBox1.Controls("Txt" & intSeqNo)
    End Function

    <Fact>
    Public Sub MemberIsSavedWithPhotoLoadedModifiedExportedAndDeleted()
        NewDatabase()
        ' Field 201 gets no lbl label; the labels checked below are only Name and Class.
        Card("STAFF", 1, "Name", 2, "Class", 201, "Photo")
        Execute("Insert Into tblMembers (MemberType,MemberID) Values ('STUDENT',41)")
        Dim strDir As String = Folder()
        Dim strPhoto As String = MakeImage(strDir & "/photo.png", Color.Blue)
        MainWindow()
        idGen.ShowMemberEntryForm(idGen.GC__ADDNEW)
        Dim frm = Opened(Of idGen.frmMemberEntry)()
        frm.cmbCardID.SelectedItem = "STAFF"
        Assert.Equal({"Name", "Class"}, frm.GroupBox1.Controls.OfType(Of Label).Where(Function(l) l.Name.StartsWith("lbl")).Select(Function(l) l.Text))
        frm.cmbMemberType.SelectedItem = "STUDENT"
        ' The proposed ID is one above the existing member 41.
        Assert.Equal("42", frm.txtMemberID.Text)
        Field(frm, 1).Focus()
        Field(frm, 1).Text = "Asha"
        Field(frm, 2).Text = "X"
        Choose(frm.MemberPhotoDia, strPhoto, Sub() frm.SetImage.PerformClick())
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal("Asha X", Scalar("Select Fld1 || ' ' || Fld2 From tblMembers Where MemberID=42"))
        Assert.Equal(IO.File.ReadAllBytes(strPhoto), Scalar("Select Picture From tblMembersPhoto Where MemberType='STUDENT' And MemberID=42"))
        ' After the save, the form moves to ID 43 with blank fields in New mode.
        Assert.Equal({"43", "", "New"}, {frm.txtMemberID.Text, Field(frm, 1).Text, frm.lblOperation.Text})

        frm.txtMemberID.Text = "42"
        Field(frm, 1).Focus()
        ' Typing an existing ID and moving the focus on loads that member in Modify mode, with its
        ' photo.
        Assert.Equal({"Asha", "X", "Modify", "40"}, {Field(frm, 1).Text, Field(frm, 2).Text, frm.lblOperation.Text, frm.picImage.Image.Width.ToString})
        Choose(frm.SaveFileDialog1, strDir & "/export", Sub() frm.cmdPrint.PerformClick())
        Using bmp As New Bitmap(strDir & "/export.png")
            ' The exported card is 40 x 50 and carries the blue of the photo at (5, 5).
            Assert.Equal({40, 50, Color.Blue.ToArgb}, {bmp.Width, bmp.Height, bmp.GetPixel(5, 5).ToArgb})
        End Using
        Field(frm, 2).Text = "XI"
        ' Saved with the Save button, the focus last in the ID box: the change is stored.
        frm.txtMemberID.Focus()
        Answer(Sub()
                   frm.cmdSaveSetting.Focus()
                   frm.cmdSaveSetting.PerformClick()
               End Sub, DialogResult.Yes)
        Assert.Equal("XI", Scalar("Select Fld2 From tblMembers Where MemberID=42"))

        ' A photo chosen for the member deleted is not stored.
        frm.txtMemberID.Text = "42"
        Field(frm, 1).Focus()
        Choose(frm.MemberPhotoDia, strPhoto, Sub() frm.SetImage.PerformClick())
        Press(frm, Keys.Control Or Keys.D, DialogResult.Yes)
        Assert.Equal("Do you want to delete this record?", Shown.Last())
        ' The member and every photo row are gone, so neither the photo chosen before the delete
        ' nor the earlier one remains.
        Assert.Equal(0, CInt(Scalar("Select (Select Count(*) From tblMembers Where MemberID=42) + (Select Count(*) From tblMembersPhoto)")))
    End Sub

    <Fact>
    Public Sub BlanksAreRefusedAndAnotherCardReplacesTheFields()
        NewDatabase()
        Card("STAFF", 1, "Name", 2, "Class")
        Card("GUEST", 3, "Address")
        Execute("Insert Into tblMemberType Values ('TEACHER','E')")
        MainWindow()
        idGen.ShowMemberEntryForm(idGen.GC__ADDNEW)
        Dim frm = Opened(Of idGen.frmMemberEntry)()
        ' With nothing chosen, the blank Card ID is reported first.
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal("Card ID Should Not be Blank", Shown.Last())
        frm.cmbCardID.SelectedItem = "STAFF"
        frm.cmbCardID.SelectedItem = "GUEST"
        ' Choosing GUEST after STAFF leaves only GUEST's Address label; STAFF's labels are
        ' removed.
        Assert.Equal({"Address"}, frm.GroupBox1.Controls.OfType(Of Label).Where(Function(l) l.Name.StartsWith("lbl")).Select(Function(l) l.Text))
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal("Member Type Should Not be Blank", Shown.Last())
        frm.cmbMemberType.SelectedItem = "TEACHER"
        Field(frm, 3).Focus()
        Field(frm, 3).Text = "Town"
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        ' TEACHER's first member gets ID 1, and field 3 lands in Fld3, just as fields 1 and 2 went
        ' to Fld1 and Fld2 above.
        Assert.Equal("TEACHER 1 Town", Scalar("Select MemberType || ' ' || MemberID || ' ' || Fld3 From tblMembers"))
    End Sub
End Class
