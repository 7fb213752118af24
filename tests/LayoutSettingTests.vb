''' <summary>
''' Uses the layout-setting form for card STAFF. It adds field 3, checks the on-screen preview of
''' the rotated sample, saves it and reads it back through ViewLayout. It then reloads the field as
''' a Modify, keeps it on a delete answered No, and removes it on Yes. Finally it checks the rights
''' rule when saving over an existing field. Pump lets the form paint before its screen pixels or
''' loaded state are read.
''' </summary>
Public Class LayoutSettingTests
    <Fact>
    Public Sub FieldIsSavedPreviewedAndDeleted()
        NewDatabase()
        Execute("Insert Into tblCardSetting Values('STAFF',300,200,10,10,2,2)")
        Execute("Insert Into tblCardBG Values('STAFF',?)", IO.File.ReadAllBytes(MakeImage(IO.Path.GetTempFileName(), Color.White)))
        Dim main = MainWindow()
        ' Large enough for the whole preview to be on the screen.
        main.Size = New Size(1250, 950)
        CallPrivate(main, "cmdLayoutSetting_Click", main, EventArgs.Empty)
        Dim frm = idGen.My.MyProject.Forms.frmViewLayoutSetting
        Pump()
        frm.cmbCardID.SelectedItem = "STAFF"
        ' Index 2 is FieldSeqNo 3, the number ViewLayout reads back below.
        frm.cmbFieldSeqNo.SelectedIndex = 2
        Assert.Equal("New", frm.lblOperation.Text)
        frm.txtFieldName.Text = "Name"
        ' The sample's colour is saved as the field brush, checked below as R 255 and G 0.
        frm.txtSample.ForeColor = Color.Red
        frm.txtRotation.Text = "90"
        frm.txtLeftPosition.Text = "100"
        frm.txtTopPosition.Text = "20"
        frm.txtWidth.Text = "150"
        frm.txtHeight.Text = "30"

        ' The preview: the sample text turned 90 degrees runs down from (100, 20), left of x = 100.
        Using bmp As New Bitmap(frm.picImage.Width, frm.picImage.Height), g = Graphics.FromImage(bmp)
            ' CopyFromScreen reads real screen pixels, so this depends on the preview being
            ' painted and not covered.
            g.CopyFromScreen(frm.picImage.PointToScreen(Point.Empty), Point.Empty, bmp.Size)
            ' The strip x 70 to 99, y 20 to 169 is where the 150 x 30 field lies once turned 90
            ' degrees about (100, 20).
            Assert.True(Count(bmp, New Rectangle(70, 20, 30, 150), True) > 20)
            Assert.Equal(0, Count(bmp, New Rectangle(100, 0, 100, 200), True) + Count(bmp, New Rectangle(0, 0, 100, 18), True))
        End Using

        Answer(Sub() CallPrivate(frm, "cmdSave_Click", frm, EventArgs.Empty), DialogResult.Yes)
        Dim v As New idGen.ViewLayoutSetting.ViewLayout("STAFF", 3)
        Assert.Equal({"Name", "90", "100", "20", "150", "30", "255", "0"},
                     {v.FieldName, v.Rotation.ToString(), v.LeftPosition.ToString(), v.TopPositon.ToString(), v.Width.ToString(), v.Height.ToString(), v.FBrush.Color.R.ToString(), v.FBrush.Color.G.ToString()})

        ' Picked again, the field comes back to modify; a delete answered No keeps it.
        frm.cmbFieldSeqNo.SelectedIndex = 0
        ' Setting the same index again raises no change event, so moving away to 0 first is what
        ' reloads the saved field.
        frm.cmbFieldSeqNo.SelectedIndex = 2
        Assert.Equal("Modify", frm.lblOperation.Text)
        Assert.Equal("100", frm.txtLeftPosition.Text)
        Answer(Sub() CallPrivate(frm, "cmdDelete_Click", frm, EventArgs.Empty), DialogResult.No)
        Assert.Equal(1L, Scalar("Select Count(*) From P_VeiwLayoutSetting"))
        ' The confirmed delete removes the only layout row, and the form ends up disposed.
        Closing(frm, Sub() Answer(Sub() CallPrivate(frm, "cmdDelete_Click", frm, EventArgs.Empty), DialogResult.Yes))
        Assert.Equal(0L, Scalar("Select Count(*) From P_VeiwLayoutSetting"))
        Assert.True(frm.IsDisposed)

        ' A user who may add but not modify cannot save over a saved field.
        idGen.ModuleLinkLibrary.G__CURRENT_UID = "CLERK"
        Execute("Insert Into tblUserRights Values ('CLERK',102,'Y','N','Y','Y','Y')")
        ' Field 3 already exists at LeftPosition 100, so the save below is a modify.
        Execute("Insert Into P_VeiwLayoutSetting Values ('STAFF',3,'Name',100,20,150,30,'Left','Verdana',10,'N','N','N',0,0,0,0)")
        CallPrivate(main, "cmdLayoutSetting_Click", main, EventArgs.Empty)
        frm = idGen.My.MyProject.Forms.frmViewLayoutSetting
        Pump()
        frm.cmbCardID.SelectedItem = "STAFF"
        frm.cmbFieldSeqNo.SelectedIndex = 2
        frm.txtLeftPosition.Text = "5"
        Answer(Sub() CallPrivate(frm, "cmdSave_Click", frm, EventArgs.Empty), DialogResult.Yes)
        Assert.Equal("You are not authorised to modify Layout Setting.", Shown.Last())
        ' LeftPosition stays 100; the 5 typed in was not stored.
        Assert.Equal(100L, Scalar("Select LeftPosition From P_VeiwLayoutSetting"))
        Closing(frm, AddressOf frm.Close)
    End Sub
End Class
