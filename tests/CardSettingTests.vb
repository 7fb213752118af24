Public Class CardSettingTests
    <Fact>
    Public Sub CardIsSavedListedModifiedExportedAndDeleted()
        NewDatabase()
        MainWindow()
        Dim strDir As String = Folder()
        Dim strBG As String = MakeImage(strDir & "/bg.png", Color.Red)
        idGen.ShowCardSettingForm(idGen.GC__ADDNEW)
        Dim frm = Opened(Of idGen.frmCardSetting)()
        frm.cmbCardID.Focus()
        frm.cmbCardID.Text = "STAFF"
        frm.txtWidth.Focus()
        Pump()
        frm.txtWidth.Text = "300"
        frm.txtHeight.Text = "200"
        Choose(frm.BackgroundImageDia, strBG, Sub() frm.SetImage.PerformClick())
        ' Saved with the focus back in the ID box: the values typed are stored.
        frm.cmbCardID.Focus()
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal(300, CInt(Scalar("Select Width From tblCardSetting Where CardID='STAFF'")))
        Assert.Equal(IO.File.ReadAllBytes(strBG), Scalar("Select Picture From tblCardBG Where CardID='STAFF'"))

        frm = Opened(Of idGen.frmCardSetting)()
        Assert.Equal({"STAFF"}, frm.cmbCardID.Items.Cast(Of String))
        frm.cmbCardID.SelectedItem = "STAFF"
        Assert.Equal({"Modify", "200", "40"}, {frm.lblOperation.Text, frm.txtHeight.Text, frm.picImage.Image.Width.ToString})
        frm.txtWidth.Focus()
        frm.txtWidth.Text = "320"
        Choose(frm.SaveFileDialog1, strDir & "/card", Sub() frm.cmdPrint.PerformClick())
        Using bmp As New Bitmap(strDir & "/card.png")
            Assert.Equal({40, 50, Color.Red.ToArgb}, {bmp.Width, bmp.Height, bmp.GetPixel(5, 5).ToArgb})
            Assert.Equal(Imaging.ImageFormat.Png, bmp.RawFormat)
        End Using
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal(320, CInt(Scalar("Select Width From tblCardSetting Where CardID='STAFF'")))

        frm = Opened(Of idGen.frmCardSetting)()
        frm.cmbCardID.SelectedItem = "STAFF"
        Press(frm, Keys.Control Or Keys.D, DialogResult.Yes)
        Assert.Equal(0, CInt(Scalar("Select Count(*) From tblCardSetting")))
    End Sub

    <Fact>
    Public Sub BlankIDIsRefusedAndCardInALayoutIsKept()
        NewDatabase()
        Execute("Insert Into tblCardSetting Values ('STAFF',300,200,0,0,1,1)")
        Execute("Insert Into P_VeiwLayoutSetting (CardID,FieldSeqNo,FieldName) Values ('STAFF',1,'Name')")
        MainWindow()
        idGen.ShowCardSettingForm(idGen.GC__ADDNEW)
        Dim frm = Opened(Of idGen.frmCardSetting)()
        Press(frm, Keys.Control Or Keys.S)
        Assert.Equal("Card ID Should Not be Blank", Shown.Last())
        frm.cmbCardID.SelectedItem = "STAFF"
        frm.txtWidth.Focus()
        Press(frm, Keys.Control Or Keys.D)
        Assert.Equal("Deletion Ristricted...! There are some entry of this Card ID is available in Layout Setting.", Shown.Last())
        ' The form stays in Modify: the next Ctrl+S saves the change.
        frm.txtWidth.Text = "310"
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal(310, CInt(Scalar("Select Width From tblCardSetting Where CardID='STAFF'")))

        ' So it does after a delete refused for want of the right.
        idGen.ModuleLinkLibrary.G__CURRENT_UID = "CLERK"
        Execute("Insert Into tblUserRights Values ('CLERK',101,'Y','Y','N','Y','Y')")
        idGen.ShowCardSettingForm(idGen.GC__ADDNEW)
        frm = Opened(Of idGen.frmCardSetting)()
        frm.cmbCardID.SelectedItem = "STAFF"
        frm.txtWidth.Focus()
        Press(frm, Keys.Control Or Keys.D)
        Assert.Equal("You are not authorised to delete Card Setting.", Shown.Last())
        frm.txtWidth.Text = "320"
        Press(frm, Keys.Control Or Keys.S, DialogResult.Yes)
        Assert.Equal(320, CInt(Scalar("Select Width From tblCardSetting Where CardID='STAFF'")))
    End Sub
End Class

''' <summary>
''' Answers the file dialogs that a form opens.
''' </summary>
Module FileDialogs
    ''' <summary>
    ''' A new empty folder for the files of a test: a file dialog lists the folder of its file.
    ''' </summary>
    Public Function Folder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "idGenTest_" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>
    ''' Runs the action and answers the file dialog it opens with the file, as a user who types the
    ''' name and clicks Open or Save.
    ''' </summary>
    Public Sub Choose(ByVal dlg As FileDialog, ByVal strFile As String, ByVal action As Action)
        dlg.FileName = strFile
        Dim intTicks As Integer
        ' Mono's dialog makes thumbnails of the folder's pictures on a thread that a click while it
        ' works deadlocks, so the click waits a few ticks.
        WhileTicking(action, 50, Sub(tmr)
                                     For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                                         If f.Visible AndAlso f.GetType().Name = "DialogForm" Then
                                             intTicks += 1
                                             If intTicks > 5 Then f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                                         End If
                                     Next
                                 End Sub)
    End Sub
End Module
