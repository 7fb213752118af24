''' <summary>
''' Drives the member-type form and its flex grid, reopening the form after each save to read the
''' reloaded grid. The first test saves a new type and checks the sorted listing. It finds a row by
''' typing, moves down into the grid, picks a row with the key 1 and modifies it. The second test
''' shows that a duplicate type is refused and that a type still used in tblMembers cannot be
''' deleted. It also shows that an unused type is deleted.
''' </summary>
Public Class MemberTypeTests
    <Fact>
    Public Sub TypeIsSavedListedFoundPickedAndModified()
        NewDatabase()
        MainWindow()
        idGen.ShowMemberTypeForm(idGen.GC__ADDNEW)
        Dim frm = Opened(Of idGen.frmMemberType)()
        frm.txtMemberType.Focus()
        frm.txtMemberType.Text = "STAFF"
        frm.txtIDPrefix.Focus()
        frm.txtIDPrefix.Text = "S"
        ' These rows are added behind the open form and only show up once the save reloads the
        ' grid.
        Execute("Insert Into tblMemberType Values ('STUDENT','T'),('GUEST','G')")
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        frm = Opened(Of idGen.frmMemberType)()
        ' Row 0 is the header, and rows 1 to 3 hold type and prefix in columns 5 and 6, sorted by
        ' type; hence four rows.
        Assert.Equal("GUEST G STAFF S STUDENT T", String.Join(" ", From r In {1, 2, 3} From c In {5, 6} Select frm.Grid.TextMatrix(r, c)))
        Assert.Equal(4, frm.Grid.Rows)

        frm.txtMemberType.Focus()
        frm.txtMemberType.Text = "st"
        ' Typing "st" selects row 2, STAFF, the first type beginning with those letters in any
        ' case.
        Assert.Equal(2, frm.Grid.Row)
        ' Down reaches the form first (KeyPreview), which moves the focus to the grid.
        CallPrivate(frm, "frmMemberType_KeyDown", frm, New KeyEventArgs(Keys.Down))
        CallPrivate(frm, "txtMemberType_KeyDown", frm.txtMemberType, New KeyEventArgs(Keys.Down))
        Assert.Equal(3, frm.Grid.Row)
        ' The key 1 picks the row; Enter and the letters do not.
        For Each intKey In {13, Asc("s")}
            CallPrivate(frm, "Grid_KeyPressEvent", frm.Grid, New AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent(intKey))
        Next
        Assert.Equal("New", frm.lblOperation.Text)
        CallPrivate(frm, "Grid_KeyPressEvent", frm.Grid, New AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent(Asc("1")))
        ' Picking row 3 loads STUDENT and its prefix into the boxes and switches to Modify.
        Assert.Equal({"STUDENT", "T", "Modify"}, {frm.txtMemberType.Text, frm.txtIDPrefix.Text, frm.lblOperation.Text})
        frm.txtIDPrefix.Focus()
        frm.txtIDPrefix.Text = "ST"
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal("ST", Scalar("Select IDPrefix From tblMemberType Where MemberType='STUDENT'"))
        ' Still three types, so the save updated STUDENT rather than adding a row.
        Assert.Equal(3, CInt(Scalar("Select Count(*) From tblMemberType")))
    End Sub

    <Fact>
    Public Sub TypeInUseIsKeptUnusedIsDeletedAndDuplicateRefused()
        NewDatabase()
        Execute("Insert Into tblMemberType Values ('STAFF','S'),('GUEST','G')")
        Execute("Insert Into tblMembers (MemberType,MemberID) Values ('STAFF',1)")
        MainWindow()
        idGen.ShowMemberTypeForm(idGen.GC__ADDNEW)
        Dim frm = Opened(Of idGen.frmMemberType)()
        frm.txtMemberType.Focus()
        frm.txtMemberType.Text = "STAFF"
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal("Member Type Already Exists.", Shown.Last())
        frm.txtIDPrefix.Focus()
        Press(frm, Keys.Control Or Keys.D, DialogResult.Yes)
        ' A STAFF member exists in tblMembers, so the delete is refused.
        Assert.Equal("Deletion Ristricted...! There are some entry of this Member Type is exists in Member Entry.", Shown.Last())
        frm.txtIDPrefix.Text = "SF"
        ' This save goes through: STAFF ends with prefix SF.
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        frm = Opened(Of idGen.frmMemberType)()
        frm.Grid.Focus()
        ' Row 1 is GUEST, which sorts before STAFF and is the only unused type.
        frm.Grid.Row = 1
        CallPrivate(frm, "Grid_KeyPressEvent", frm.Grid, New AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent(Asc("1")))
        Press(frm, Keys.Control Or Keys.D, DialogResult.Yes)
        Assert.Equal("STAFF SF", Scalar("Select Group_Concat(MemberType || ' ' || IDPrefix) From tblMemberType"))
        ' Only the header and STAFF are left.
        Assert.Equal(2, Opened(Of idGen.frmMemberType)().Grid.Rows)
    End Sub
End Class
