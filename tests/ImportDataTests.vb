''' <summary>
''' Drives the import form with Excel workbooks from the output's data folder. Setup makes card
''' STAFF with layout fields 1 Name and 3 Class. Pick chooses the card, the type and a workbook and
''' retrieves it. Saving writes the rows into tblMembers under the chosen member type, and writes a
''' photo for members whose ID matches a .JPG in the photo folder. Existing IDs are updated and new
''' ones added. Workbooks with a wrong, zero or missing ID column, and a user without the import
''' right, leave tblMembers empty.
''' </summary>
Public Class ImportDataTests
    Private Shared Function Book(ByVal name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name & ".xlsx")
    End Function

    ' A card STAFF whose layout writes Name to Fld1 and Class to Fld3, and member types STUDENT and TEACHER.
    Private Shared Sub Setup()
        NewDatabase()
        MainWindow()
        Execute("Insert Into tblCardSetting (CardID) Values ('STAFF')")
        Execute("Insert Into P_VeiwLayoutSetting (CardID,FieldSeqNo,FieldName) Values ('STAFF',3,'Class'),('STAFF',1,'Name')")
        Execute("Insert Into tblMemberType Values ('STUDENT','S'),('TEACHER','T')")
    End Sub

    Private Shared Sub Pick(ByVal frm As idGen.frmImportData, ByVal strBook As String)
        frm.cmbCardID.SelectedItem = "STAFF"
        frm.cmbMemberType.SelectedItem = "STUDENT"
        frm.lblFile.Text = Book(strBook)
        ' Pick sets the form's controls directly, so it serves both the form opened from the main
        ' window and one created with New.
        Answer(Sub() CallPrivate(frm, "cmdRetriveData_Click", Nothing, EventArgs.Empty))
    End Sub

    <Fact>
    Public Sub MembersAndPhotosAreImported()
        Setup()
        ' STUDENT 2 is there to be overwritten by the import, and TEACHER 1 lets the second save
        ' show an update under another type.
        Execute("Insert Into tblMembers (MemberType,MemberID,Fld1,Fld3) Values ('STUDENT',2,'Old','I'),('TEACHER',1,'T','')")
        ' A new folder named by a GUID, so 1.JPG and 2.JPG are the only photos present.
        Dim strFolder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        MakeImage(IO.Path.Combine(strFolder, "1.JPG"), Color.Red)
        MakeImage(IO.Path.Combine(strFolder, "2.JPG"), Color.Blue)
        CallPrivate(MainWindow(), "cmdImpData_Click", Nothing, EventArgs.Empty)
        Dim frm As idGen.frmImportData = idGen.My.MyProject.Forms.frmImportData
        frm.lblPhotoFolder.Text = strFolder & IO.Path.DirectorySeparatorChar
        Pick(frm, "members")
        Assert.Equal("[Member-ID][Name][Class]", frm.lblExcelFields.Text)
        ' Three workbook records but only two photos, so member 3 gets no picture.
        Assert.Equal("3 2", frm.lblRecs.Text & " " & frm.lblPhotos.Text)
        Answer(Sub() CallPrivate(frm, "cmdSave_Click", Nothing, EventArgs.Empty), DialogResult.Yes)
        Assert.Equal("3 records and 2 photograpgs are uploaded successfully", Shown.Last())
        ' Member 2's old values 'Old' and 'I' are replaced by the workbook's, and Meena Das keeps
        ' an empty Class.
        Assert.Equal("Asha Rao/VII Ravi Kumar/VIII Meena Das/", Scalar("Select group_concat(Fld1||'/'||Fld3,' ') From (Select * From tblMembers Where MemberType='STUDENT' Order By MemberID)"))
        Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(strFolder, "2.JPG")), Scalar("Select Picture From tblMembersPhoto Where MemberType='STUDENT' And MemberID=2"))
        ' Only STUDENT 1 and 2 have photos at this point.
        Assert.Equal(2L, Scalar("Select Count(*) From tblMembersPhoto"))

        ' Saved again under another member type: TEACHER 1 is updated, 2 and 3 are added.
        frm.cmbMemberType.SelectedItem = "TEACHER"
        Answer(Sub() CallPrivate(frm, "cmdSave_Click", Nothing, EventArgs.Empty), DialogResult.Yes)
        ' TEACHER 1's empty Class is now filled and TEACHER 2 and 3 are new, so the values match
        ' the STUDENT ones exactly.
        Assert.Equal("Asha Rao/VII Ravi Kumar/VIII Meena Das/", Scalar("Select group_concat(Fld1||'/'||Fld3,' ') From (Select * From tblMembers Where MemberType='TEACHER' Order By MemberID)"))
    End Sub

    <Fact>
    Public Sub WrongIDsAndMissingRightImportNothing()
        Setup()
        Dim frm As New idGen.frmImportData
        frm.Show()
        frm.lblPhotoFolder.Text = IO.Path.GetTempPath()
        For Each strBook In {"badid", "zeroid", "noid"}
            Pick(frm, strBook)
            ' SaveData is called directly for each bad workbook; the list checked below shows each
            ' error followed by the save prompt.
            Answer(Sub() CallPrivate(frm, "SaveData"), DialogResult.Yes)
        Next
        idGen.ModuleLinkLibrary.G__CURRENT_UID = "CLERK"
        Dim frmClerk As New idGen.frmImportData
        frmClerk.Show()
        Pick(frmClerk, "members")
        ' No answer is queued: for the CLERK, retrieving 'members' adds no message and the save
        ' shows only the refusal.
        Answer(Sub() CallPrivate(frmClerk, "SaveData"))
        Assert.Equal({"Wrong Employee ID at Row No.  2", "Do you want to save this new record?",
                      "Wrong Employee ID at Row No.  2", "Do you want to save this new record?",
                      "No Any Employee IDs Exists.", "Do you want to save this new record?",
                      "You are not authorised to Import Data."}, Shown)
        ' None of the four saves stored a member.
        Assert.Equal(0L, Scalar("Select Count(*) From tblMembers"))
    End Sub
End Class
