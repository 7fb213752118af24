Public Class PrintCardTests
    ''' <summary>
    ''' Runs the action while a timer hands the modal dialog it shows (page setup, print,
    ''' preview) to answer, as a user would.
    ''' </summary>
    Friend Shared Sub AnswerDialog(ByVal action As Action, ByVal answer As Action(Of Form))
        WhileTicking(action, 300, Sub(tmr)
                                      ' The last one opened: Mono may leave its printing progress dialog listed.
                                      Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) Not x.IsDisposed AndAlso x.Modal AndAlso x.Visible)
                                      If f IsNot Nothing Then tmr.Stop() : answer(f)
                                  End Sub)
    End Sub

    Private Shared Sub ClickOK(ByVal f As Form)
        CType(f.AcceptButton, Button).PerformClick()
    End Sub

    <Fact>
    Public Sub CardsPrintToPdfAndPngAndPageSetupIsKept()
        NewDatabase()
        Execute("Insert Into tblCardSetting Values('STAFF',300,200,10,10,2,2)")
        Execute("Insert Into tblCardBG Values('STAFF',?)", IO.File.ReadAllBytes(MakeImage(IO.Path.GetTempFileName(), Color.LightBlue)))
        Execute("Insert Into tblMemberType Values('EMP','E-')")
        Execute("Insert Into tblMemberType Values('GUEST','G-')")
        For i = 1 To 5
            Execute("Insert Into tblMembers (MemberType,MemberID,Fld1,Fld2) Values('EMP',?,?,'Side')", i, "Name " & i)
            Execute("Insert Into tblMembersPhoto Values('EMP',?,?)", i, IO.File.ReadAllBytes(MakeImage(IO.Path.GetTempFileName(), Color.Green)))
        Next
        ' The guest's field 2 is empty (null).
        Execute("Insert Into tblMembers (MemberType,MemberID,Fld1,Fld2) Values('GUEST',9,'Guest',NULL)")
        ' Name in red, photo, bar code, member ID, and field 2 turned 90 degrees at the right edge.
        Dim ins = "Insert Into P_VeiwLayoutSetting Values('STAFF',?,?,?,?,?,?,'Left','DejaVu Sans',12,'N','N','N',?,0,0,?)"
        Execute(ins, 1, "Name", 10, 10, 180, 30, 255, 0)
        Execute(ins, 201, "Photo", 200, 40, 80, 100, 0, 0)
        Execute(ins, 202, "Bar", 10, 150, 180, 40, 0, 0)
        Execute(ins, 203, "ID", 10, 120, 180, 30, 0, 0)
        Execute(ins, 2, "Side", 290, 20, 150, 20, 0, 90)
        Dim main = MainWindow()
        CallPrivate(main, "cmdPrintCard_Click", main, EventArgs.Empty)
        Dim frm = idGen.My.MyProject.Forms.frmPrintCard
        Pump()
        frm.cmbCardID.SelectedItem = "STAFF"
        frm.cmbMemberType.SelectedItem = "EMP"
        frm.txtMemberNoFrom.Text = "2"
        frm.txtMemberNoTo.Text = "9"
        CallPrivate(frm, "cmdAdd_Click", frm, EventArgs.Empty)
        frm.cmbMemberType.SelectedItem = "All"
        frm.txtMemberNoFrom.Text = "9"
        frm.txtMemberNoTo.Text = "9"
        CallPrivate(frm, "cmdAdd_Click", frm, EventArgs.Empty)
        Assert.Equal({2L, 3L, 4L, 5L, 9L}, frm.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CLng(r.Cells(1).Value)))

        ' Print to the PDF queue: five cards, four to a page, give two pages.
        Dim strPDF = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim t0 = Now.AddSeconds(-1)
        AnswerDialog(Sub() CallPrivate(frm, "cmdPrintReport_Click", frm, EventArgs.Empty), AddressOf ClickOK)
        Dim strText As String = ""
        For k = 1 To 100
            Dim pdfs = If(IO.Directory.Exists(strPDF), IO.Directory.GetFiles(strPDF, "*.pdf").Where(Function(p) IO.File.GetLastWriteTime(p) > t0).ToList(), New List(Of String))
            If pdfs.Count > 0 Then Threading.Thread.Sleep(500) : strText = IO.File.ReadAllText(pdfs(0))
            If strText.Contains("/Count 2") Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Assert.Contains("/Count 2", strText)

        ' Preview with Print Image To ticked: one PNG a page.
        Dim strPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        frm.chkPrintToFile.Checked = True
        frm.lblPath.Text = strPath
        AnswerDialog(Sub() CallPrivate(frm, "cmdPrintPreview_Click", frm, EventArgs.Empty), Sub(f) f.DialogResult = DialogResult.Cancel)
        ' Cards start at the margins (50, 100), 300 x 200 with gaps of 10: background, red name at
        ' (10, 10), photo at (200, 40), member ID and bar code text, field 2 turned at (290, 20).
        Using p1 As New Bitmap(strPath & "1.png"), p2 As New Bitmap(strPath & "2.png")
            For Each c In {New Point(50, 100), New Point(360, 100), New Point(50, 310), New Point(360, 310)}
                Assert.Equal(Color.LightBlue.ToArgb(), p1.GetPixel(c.X + 150, c.Y + 20).ToArgb())
                Assert.Equal(Color.Green.ToArgb(), p1.GetPixel(c.X + 240, c.Y + 90).ToArgb())
                Assert.True(Count(p1, New Rectangle(c.X + 10, c.Y + 10, 100, 20), True) > 20)
                Assert.True(Count(p1, New Rectangle(c.X + 10, c.Y + 120, 100, 20)) > 20)
                Assert.True(Count(p1, New Rectangle(c.X + 10, c.Y + 150, 100, 20)) > 10)
                Assert.True(Count(p1, New Rectangle(c.X + 270, c.Y + 25, 20, 30)) > 10)
            Next
            ' Page two: the guest's card alone, without a photo.
            Assert.Equal(Color.LightBlue.ToArgb(), p2.GetPixel(290, 190).ToArgb())
            Assert.True(Count(p2, New Rectangle(60, 110, 100, 20), True) > 20)
            Assert.Equal(Color.White.ToArgb(), p2.GetPixel(500, 150).ToArgb())
        End Using

        ' Page setup: landscape, accepted with OK, is kept under CardPrint.
        AnswerDialog(Sub() CallPrivate(frm, "cmdPageSetting_Click", frm, EventArgs.Empty),
                     Sub(f)
                         CType(f.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = True
                         ClickOK(f)
                     End Sub)
        Assert.Equal(1, CInt(Scalar("Select Landscape From IntactPageSetupEnvironment Where SetupFor='CardPrint'")))

        ' The page setup is restored when the form opens again.
        Closing(frm, AddressOf frm.Close)
        CallPrivate(main, "cmdPrintCard_Click", main, EventArgs.Empty)
        frm = idGen.My.MyProject.Forms.frmPrintCard
        AnswerDialog(Sub() CallPrivate(frm, "cmdPageSetting_Click", frm, EventArgs.Empty), Sub(f) f.DialogResult = DialogResult.Cancel)
        Assert.True(frm.PD.DefaultPageSettings.Landscape)
        Closing(frm, AddressOf frm.Close)
    End Sub
End Class
