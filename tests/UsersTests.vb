''' <summary>
''' Tests user registration, rights granting and what a logged-in operator may do, by calling the
''' forms' private handlers and pressing keys while a timer answers each message box. UserForm opens
''' the registration form from the main window, and Grant opens the rights form, ticks check boxes
''' found by control name and saves with Ctrl+S answered Yes. Each test starts from NewDatabase,
''' which empties Shown, so the message texts checked there come only from that test, in the order
''' they appeared.
''' </summary>
Public Class UsersTests
    ''' <summary>
    ''' Opens User Registration from the main window and types the user ID; a new user gets an
    ''' operator's name and password (the ID in lower case).
    ''' </summary>
    Private Shared Function UserForm(ByVal UserID As String) As idGen.frmUserCreation
        ' The handler is called with a Nothing sender, and Opened takes the form of that type that
        ' was opened last.
        CallPrivate(MainWindow(), "cmdUsers_Click", Nothing, EventArgs.Empty)
        Dim frm = Opened(Of idGen.frmUserCreation)()
        frm.txtUserID.Focus()
        frm.txtUserID.Text = UserID
        ' Moving focus off the ID box and pumping events lets the form react to the typed ID; the
        ' fields are filled only when it reports New.
        frm.txtUserName.Focus()
        Pump()
        If frm.lblOperation.Text = "New" Then
            frm.txtUserName.Text = UserID & " Name"
            frm.txtPassword.Text = LCase(UserID)
            frm.cmbUserType.Text = "Operator"
        End If
        Return frm
    End Function

    ''' <summary>
    ''' Gives the user the ticked rights on the service (item index 0 to 7) from the main window.
    ''' </summary>
    Private Shared Function Grant(ByVal UserID As String, ByVal Service As Integer, ByVal ParamArray Rights() As String) As idGen.frmServiceAuthentication
        CallPrivate(MainWindow(), "cmdAuthentication_Click", Nothing, EventArgs.Empty)
        Dim frm = Opened(Of idGen.frmServiceAuthentication)()
        frm.cmbUserID.SelectedItem = UserID
        frm.cmbService.SelectedIndex = Service
        For Each strRight In Rights
            ' Rights are looked up by name among the form's top-level controls; a name that is not
            ' found gives Nothing, and setting Checked on it then throws.
            CType(frm.Controls(strRight), CheckBox).Checked = True
        Next
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Return frm
    End Function

    <Fact>
    Public Sub UserIsAddedModifiedAndDeleted()
        NewDatabase()
        Dim frm = UserForm("OP1")
        frm.txtUserID.Text = ""
        ' A blank ID is refused with a message and no confirmation, so no results are passed and
        ' Answer clicks OK.
        Press(frm, Keys.Control Or Keys.S)
        frm.txtUserID.Text = "OP1"
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.True(frm.IsDisposed)
        ' The password is the ID in lower case, and Operator is stored as O.
        Assert.Equal("OP1 Name|op1|O", Scalar("Select UserName||'|'||Password||'|'||UserType From tblUsers Where UserID='OP1'"))
        frm = UserForm("OP1")
        Assert.Equal("Modify|Operator|op1", frm.lblOperation.Text & "|" & frm.cmbUserType.Text & "|" & frm.txtPassword.Text)
        frm.txtUserName.Text = "Chief"
        frm.cmbUserType.Text = "Administrator"
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal("Chief|A", Scalar("Select UserName||'|'||UserType From tblUsers Where UserID='OP1'"))
        Execute("Insert Into tblUserRights Values('OP1',101,'Y','Y','Y','Y','Y')")
        frm = UserForm("OP1")
        Press(frm, Keys.Control Or Keys.D, DialogResult.No)
        ' Answering No to the delete confirmation leaves byteOperation at 2.
        Assert.Equal(2, CInt(frm.byteOperation))
        Press(frm, Keys.Control Or Keys.D, DialogResult.Yes)
        ' Deleting the user must also remove the rights row inserted above, so both counts add up
        ' to zero.
        Assert.Equal(0L, Scalar("Select (Select Count(*) From tblUsers Where UserID='OP1')+(Select Count(*) From tblUserRights)"))
        Assert.Equal({"User ID Should Not be Blank", "Do you want to save this new record?", "Do you want to save the changes of this record?",
                      "Do you want to delete this record?", "Do you want to delete this record?"}, Shown)
        Opened(Of idGen.frmUserCreation)().Close()
    End Sub

    <Fact>
    Public Sub RightsAreSavedAndReadBack()
        NewDatabase()
        Execute("Insert Into tblUsers Values('OP1','Operator One','op','O')")
        ' Service item 2 is stored as ServiceCode 103, and rights left unticked are stored as N.
        Grant("OP1", 2, "chkDisplay", "chkPrint").Close()
        Assert.Equal("N,N,N,Y,Y", Scalar("Select IsAddNew||','||IsModify||','||IsDelete||','||IsDisplay||','||IsPrint From tblUserRights Where UserID='OP1' And ServiceCode=103"))
        Dim frm = Grant("OP1", 2)
        Assert.Equal(2, frm.cmbUserID.Items.Count)
        Assert.True(frm.chkDisplay.Checked And Not frm.chkAddNew.Checked)
        frm.cmbService.SelectedIndex = 0
        ' Changing the service reloads the ticks, and OP1 holds no rights on item 0.
        Assert.False(frm.chkDisplay.Checked)
        frm.Close()
        idGen.ModuleLinkLibrary.G__CURRENT_UID = "OP1"
        ' PermissionOnCCC is given no user ID, which is why G__CURRENT_UID is set to OP1 first.
        Dim perm As New idGen.DatabaseLibrary.PermissionOnCCC(103)
        Assert.Equal("NNNYY", perm.AddNew & perm.Modify & perm.Delete & perm.Display & perm.Print)
        Assert.True(idGen.DatabaseLibrary.CheckAuthentication(103, "OP1"))
        Assert.False(idGen.DatabaseLibrary.CheckAuthentication(101, "OP1"))
    End Sub

    <Fact>
    Public Sub NewOperatorLogsInAndIsRefusedWhatIsNotGranted()
        NewDatabase()
        Press(UserForm("CLERK"), Keys.Control Or Keys.S, DialogResult.Yes)
        Opened(Of idGen.frmUserCreation)().Close()
        Grant("CLERK", 0, "chkDisplay").Close()
        Grant("CLERK", 5, "chkPrint").Close()
        LoginTests.Login("CLERK", "clerk")
        ' Only the buttons for the two granted services stay enabled, plus about and exit.
        Assert.Equal("cmdCardSetting,cmdPrintCard,cmdAbtProduct,cmdExit", LoginTests.EnabledButtons())
        CallPrivate(MainWindow(), "cmdCardSetting_Click", Nothing, EventArgs.Empty)
        Dim frm = Opened(Of idGen.frmCardSetting)()
        frm.cmbCardID.Text = "STAFF"
        frm.txtWidth.Text = "300"
        ' CLERK has only Display on card settings, so adding a new one is refused and no row is
        ' written.
        Answer(Sub() CallPrivate(frm, "SaveData"))
        Assert.Equal("You are not authorised to add new Card Setting.", Shown.Last())
        Assert.Equal(0L, Scalar("Select Count(*) From tblCardSetting"))
        frm.Close()
    End Sub
End Class
