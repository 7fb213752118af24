''' <summary>
''' Covers start-up and login. It runs the licence setup when License.int is absent, and logs in
''' through frmLogin to set the current user's ID, name and type. It reads which main-window buttons
''' BlockUnauthorisedServices leaves enabled for ADMIN and for an operator with few rights. It also
''' covers a wrong password followed by Escape, and the main window's Exit and About buttons. Login
''' and EnabledButtons are shared helpers that other test classes can call.
''' </summary>
Public Class LoginTests
    ''' <summary>
    ''' Logs the user in through frmLogin as its OK button does; returns the form.
    ''' </summary>
    Friend Shared Function Login(ByVal UserID As String, ByVal Password As String) As idGen.frmLogin
        Dim frm As New idGen.frmLogin
        frm.Show()
        frm.txtUserID.Text = UserID
        frm.txtPassword.Text = Password
        ' The OK handler is called directly with the button as sender, so no click has to reach
        ' the form.
        Answer(Sub() CallPrivate(frm, "cmdOK_Click", frm.cmdOK, EventArgs.Empty))
        Return frm
    End Function

    ''' <summary>
    ''' Runs BlockUnauthorisedServices on the main window; returns the names of its enabled buttons
    ''' and enables them all again for the other tests.
    ''' </summary>
    Friend Shared Function EnabledButtons() As String
        Dim main = MainWindow()
        main.BlockUnauthorisedServices()
        ' Sorting by Top gives a fixed top-to-bottom order, and the expected name lists depend on
        ' it.
        Dim buttons = main.Controls.OfType(Of Button)().OrderBy(Function(b) b.Top).ToList()
        EnabledButtons = String.Join(",", buttons.Where(Function(b) b.Enabled).Select(Function(b) b.Name))
        buttons.ForEach(Sub(b) b.Enabled = True)
    End Function

    <Fact>
    Public Sub StartKeepsLicenceRuleWithoutLicenceFile()
        NewDatabase()
        Assert.True(idGen.DatabaseLibrary.OpenConnection())
        idGen.DatabaseLibrary.G__CONNECTION.Close()
        ' The results are discarded: each parse throws, and so fails the test, unless the stored
        ' value decodes to an integer or a date.
        Integer.Parse(Trim(IntactTools.IntactTools.Decrypt_v1(Scalar("Select FieldValue From P_EnvironmentSetup Where FieldDetail='Trans_LT'"))))
        Date.Parse(Trim(IntactTools.IntactTools.Decrypt_v1(Scalar("Select FieldValue From P_EnvironmentSetup Where FieldDetail='Admin_Lock_Date'"))))
        idGen.ModuleLinkLibrary.SetLicenseEnv()
        ' For a missing file GetLastWriteTime returns a fixed placeholder time rather than
        ' throwing, so the create date must have come from elsewhere.
        Dim CrDate As Date = IO.File.GetLastWriteTime(idGen.My.MyProject.Application.Info.DirectoryPath & "\" & "License.int")
        Assert.NotEqual(CrDate.Date, idGen.ModuleLinkLibrary.G__CREATEDATE.Date)
    End Sub

    <Fact>
    Public Sub LoginSetsUserAndBlocksServices()
        NewDatabase("")
        Execute("Insert Into tblUsers Values('OP1','Operator One','op','O')")
        Execute("Insert Into tblUserRights Values('OP1',103,'N','N','N','Y','N'),('OP1',106,'N','N','N','N','N')")
        ' A successful login disposes the form.
        Assert.True(Login("ADMIN", "admin").IsDisposed)
        Assert.Equal("ADMIN|Administrator|A", idGen.ModuleLinkLibrary.G__CURRENT_UID & "|" & idGen.ModuleLinkLibrary.G__CURRENT_UNAME & "|" & idGen.ModuleLinkLibrary.G__CURRENT_UTYPE)
        ' For the administrator, twelve buttons stay enabled.
        Assert.Equal("cmdCardSetting,cmdLayoutSetting,cmdMemberType,cmdMemberEntry,cmdImpData,cmdPrintCard,cmdUsers,cmdBack,cmdClearData,cmdAuthentication,cmdAbtProduct,cmdExit", EnabledButtons())
        Login("OP1", "op")
        Assert.Equal("OP1|O", idGen.ModuleLinkLibrary.G__CURRENT_UID & "|" & idGen.ModuleLinkLibrary.G__CURRENT_UTYPE)
        ' With OP1's rows for 103 and 106, only cmdMemberType stays enabled besides About and
        ' Exit.
        Assert.Equal("cmdMemberType,cmdAbtProduct,cmdExit", EnabledButtons())
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndEscCancels()
        NewDatabase("")
        ' Cleared first so that the "Cancel" checked below can only come from Escape.
        idGen.ModuleLinkLibrary.USEANDTHROW = ""
        Dim frm = Login("ADMIN", "wrong")
        Assert.Equal({"Invalid User ID or Password."}, Shown)
        Assert.True(frm.Visible)
        ' A refused login keeps the form open, empties the password and sets no current user.
        Assert.Equal("", frm.txtPassword.Text)
        Assert.Equal("", idGen.ModuleLinkLibrary.G__CURRENT_UID)
        CallPrivate(frm, "frmLogin_KeyPress", frm, New KeyPressEventArgs(ChrW(Keys.Escape)))
        Assert.Equal("Cancel", idGen.ModuleLinkLibrary.USEANDTHROW)
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitAnsweredNoKeepsRunningAndAboutOpens()
        NewDatabase()
        Dim main = MainWindow()
        Answer(Sub() CallPrivate(main, "cmdExit_Click", main.cmdExit, EventArgs.Empty), DialogResult.No)
        Assert.Equal({"Do you want to quit?"}, Shown)
        ' Answered No, MYQUIT stays 0 and the main window stays visible.
        Assert.Equal(0, CInt(idGen.CommonLibrary.MYQUIT))
        Assert.True(main.Visible)
        CallPrivate(main, "cmdAbtProduct_Click", main.cmdAbtProduct, EventArgs.Empty)
        Dim about = idGen.My.MyProject.Forms.frmAboutProduct
        Assert.True(about.Visible)
        ' About opens as an MDI child of the main window.
        Assert.Same(main, about.MdiParent)
        about.Close()
    End Sub
End Class
