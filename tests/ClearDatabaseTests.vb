''' <summary>
''' Seeds two cards, each with a setting, a background and two layout rows, and five STUDENT and
''' five TEACHER members with photos. It then opens the clear-data panel from the main window and
''' asks it to delete STUDENT members 2 to 4 and card STAFF. Answered No, nothing changes. Answered
''' Yes, only the chosen rows go. A later run as CLERK with a rights row for 108 ends in the refusal
''' message.
''' </summary>
Public Class ClearDatabaseTests
    <Fact>
    Public Sub MembersInRangeAndCardAreCleared()
        NewDatabase()
        For Each strCard In {"STAFF", "GUEST"}
            Execute("Insert Into tblCardSetting (CardID) Values (?)", strCard)
            Execute("Insert Into tblCardBG Values (?,x'00')", strCard)
            Execute("Insert Into P_VeiwLayoutSetting (CardID,FieldSeqNo,FieldName) Values (?,1,'Name'),(?,2,'Class')", strCard, strCard)
        Next
        Execute("Insert Into tblMemberType Values ('STUDENT','S'),('TEACHER','T')")
        For intID = 1 To 5
            Execute("Insert Into tblMembers (MemberType,MemberID) Values ('STUDENT',?),('TEACHER',?)", intID, intID)
            Execute("Insert Into tblMembersPhoto Values ('STUDENT',?,x'00'),('TEACHER',?,x'00')", intID, intID)
        Next
        CallPrivate(MainWindow(), "cmdClearData_Click", Nothing, EventArgs.Empty)
        Dim frm As idGen.frmClearDatabasePanel = idGen.My.MyProject.Forms.frmClearDatabasePanel
        frm.chkDeleteMembers.Checked = True
        frm.cmbMemberType.SelectedItem = "STUDENT"
        frm.txtMemberIDFrom.Text = "2"
        frm.txtMemberIDto.Text = "4"
        frm.chkDeleteCards.Checked = True
        frm.cmbCardID.SelectedItem = "STAFF"
        ' Gives one key per row across all five tables, sorted and comma-joined, so a single
        ' string compares every table at once. Photos get a P prefix, backgrounds B, and layout
        ' rows L plus FieldSeqNo: STUDENT member 3 yields STUDENT3 and PSTUDENT3, and STAFF's
        ' first layout row yields LSTAFF1.
        Dim Remains = Function() Scalar("Select group_concat(k) From (Select MemberType||MemberID k From tblMembers Union All Select 'P'||MemberType||MemberID From tblMembersPhoto Union All Select CardID From tblCardSetting Union All Select 'B'||CardID From tblCardBG Union All Select 'L'||CardID||FieldSeqNo From P_VeiwLayoutSetting Order By 1)")
        Dim strAll As String = Remains()
        Answer(Sub() CallPrivate(frm, "cmdSetup_Click", Nothing, EventArgs.Empty), DialogResult.No, DialogResult.No)
        Assert.Equal(strAll, Remains())
        Answer(Sub() CallPrivate(frm, "cmdSetup_Click", Nothing, EventArgs.Empty), DialogResult.Yes, DialogResult.OK, DialogResult.Yes)
        ' STUDENT 2 to 4 and their photos are gone while 1 and 5 stay, every TEACHER row stays,
        ' and STAFF's setting, background and both layout rows are gone while GUEST's remain.
        Assert.Equal("BGUEST,GUEST,LGUEST1,LGUEST2,PSTUDENT1,PSTUDENT5,PTEACHER1,PTEACHER2,PTEACHER3,PTEACHER4,PTEACHER5,STUDENT1,STUDENT5,TEACHER1,TEACHER2,TEACHER3,TEACHER4,TEACHER5", Remains())
        Assert.Equal("Card details are deleted successfully from database.", Shown.Last())

        idGen.ModuleLinkLibrary.G__CURRENT_UID = "CLERK"
        Execute("Insert Into tblUserRights Values ('CLERK',108,'Y','Y','N','Y','Y')")
        ' A fresh panel is used rather than the filled-in one, so the refusal does not depend on
        ' any chosen member or card.
        Answer(Sub() CallPrivate(New idGen.frmClearDatabasePanel, "cmdSetup_Click", Nothing, EventArgs.Empty))
        Assert.Equal("You are not authorised to Delete Records.", Shown.Last())
    End Sub
End Class
