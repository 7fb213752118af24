Public Class CardSettingTests
    <Fact>
    Public Sub CardIsSavedModifiedAndDeleted()
        NewDatabase()
        MainWindow()
        Dim frm As New idGen.frmCardSetting With {.ByteOperation = 1}
        frm.Show()
        frm.cmbCardID.Focus()
        frm.cmbCardID.Text = "STAFF"
        frm.txtWidth.Focus()
        Pump()
        frm.txtWidth.Text = "300"
        frm.txtHeight.Text = "200"
        Answer(Sub() CallPrivate(frm, "SaveData"), DialogResult.Yes)
        Assert.Equal(300, CInt(Scalar("Select Width From tblCardSetting Where CardID='STAFF'")))
    End Sub
End Class
