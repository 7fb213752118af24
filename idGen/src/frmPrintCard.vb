' Prints member ID cards on a grid of cards per page, sending them to the printer, to print
' preview, or to one PNG image per page. The user picks a card layout, adds member rows to Grid,
' and ticks the rows to print. A print or preview button first calls PrintReport, which loads the
' card size and spacing and resets the page counters. The print dialog then raises PrintPage once
' per page, and PD_PrintAC resumes drawing from the shared counters iRw, iRow and iCol, which keep
' their values between page events.
Imports System.Data.OleDb
Imports System.Math

Public Class frmPrintCard
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each page event checks Perm.Print and draws nothing unless it equals "Y".
    ''' </summary>
    Private Perm As New DatabaseLibrary.PermissionOnCCC(106)
    Private prnObj As New CommonLibrary.PrintReport
    ''' <summary>
    ''' These fields hold the print position between PrintPage calls. iRw is a zero-based index into
    ''' Grid. iCol and iRow are the one-based column and row of the next card on the page. Page
    ''' numbers the PNG files.
    ''' </summary>
    Private Page As Long, YCo_ordinate As Single, LeftMarg As Single, RightMarg As Single, iRw As Integer, iRow As Integer, iCol As Byte
    Private cmd1 As System.Data.OleDb.OleDbCommand, dtRd1 As System.Data.OleDb.OleDbDataReader, cmd2 As System.Data.OleDb.OleDbCommand, dtRd2 As System.Data.OleDb.OleDbDataReader
    Private PrintBmp As Bitmap, Gr As Graphics
    Private sf As StringFormat = StringFormat.GenericTypographic
    Private strPrintSetupSource As String
    Private SessionCode As Byte, strCourseCode As String, strPart As String, PartCSeqNo As Byte, byteSemesterNoNo As Byte, NoOfCP As Byte, NoOfOP As Byte, NominalType As String,
            tempCol As Integer, TempCtr1 As Integer, TempCtr2 As Integer, iLineSpace As Integer, MaxNoOfItemsInACol As Integer, tempYCoord As Integer, BarCodeFont As Font, AccNoFont As Font, CallNoFont As Font
    ''' <summary>
    ''' Filled from tblCardSetting by GetValueofSetting. Gap is the vertical spacing between cards
    ''' and GapHor the horizontal spacing. NoOfCols times NoOfRows is the number of cards per page.
    ''' </summary>
    Private Wdth As Integer, Hight As Integer, Gap As Integer, GapHor As Integer, NoOfCols As Integer, NoOfRows As Integer
    ''' <summary>
    ''' Settings for the company name that is drawn across each card, computed in GetValueofSetting.
    ''' </summary>
    Private cmpAline As New StringFormat, cmpFont As Font, cmpRotation As Double, cmpLeftPos As Integer, cmpTopPos As Integer, cmpWidth As Integer, cmpHeight As Integer

    ''' <summary>
    ''' Fills the card layout list and the member type list, placing "All" at the top of the type
    ''' list.
    ''' </summary>
    Private Sub frmPrintCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.open()
        MdiParent = MDIParent1
        strPrintSetupSource = "CardPrint"
        Dim rd As OleDbDataReader

        Dim cmd As New OleDbCommand("Select CardID From tblCardSetting", cn)
        rd = cmd.ExecuteReader
        While rd.Read
            cmbCardID.Items.Add(rd.GetString(0))
        End While
        rd.Close()

        cmd = New OleDbCommand("Select MemberType From tblMemberType", cn)
        rd = cmd.ExecuteReader
        ' "All" is not a member type; cmdAdd_Click checks for it to drop the type filter.
        cmbMemberType.Items.Add("All")
        Do While rd.Read()
            cmbMemberType.Items.Add(rd.GetString(0))
        Loop

        cmd = Nothing
        rd = Nothing
        cn.Close()

    End Sub

    ''' <summary>
    ''' Changing the layout refreshes the background preview in picImage.
    ''' </summary>
    Private Sub cmbCardID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCardID.SelectedValueChanged
        setImageInBox()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter is turned into a Tab so it moves to the next control. A
    ''' key code of 0 marks the key as handled.
    ''' </summary>
    Private Sub frmPrintCard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim intKeyascii As Short
        intKeyascii = Asc(e.KeyChar)
        If intKeyascii = Keys.Escape Then
            ExitPoint()
        ElseIf intKeyascii = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(intKeyascii)
        If intKeyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMemberNoFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberNoFrom.KeyPress
        Dim intKeyascii As Short
        intKeyascii = Asc(e.KeyChar)
        ' GetDigit gets the key code; if the code comes back as 0, the key is marked handled and
        ' never reaches the box.
        GetDigit(txtMemberNoFrom.Text, intKeyascii, Mode.Unsignedint)
        e.KeyChar = Chr(intKeyascii)
        If intKeyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMemberNoTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberNoTo.KeyPress
        Dim intKeyascii As Short
        intKeyascii = Asc(e.KeyChar)
        GetDigit(txtMemberNoTo.Text, intKeyascii, Mode.Unsignedint)
        e.KeyChar = Chr(intKeyascii)
        If intKeyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExitPoint()
    End Sub

    ''' <summary>
    ''' Raised once per printed or previewed page; all drawing happens in PD_PrintAC.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        PD_PrintAC(sender, e)
    End Sub

    ''' <summary>
    ''' Cards are laid out left to right, then top to bottom, for ticked Grid rows only. For
    ''' example, with NoOfCols=2 and NoOfRows=3, the second card makes iCol reach 3, which wraps it
    ''' to 1 and moves down one row. The sixth card finds iRow=3, so the page ends and HasMorePages
    ''' asks for another page.
    ''' </summary>
    Private Sub PD_PrintAC(ByRef sender As Object, ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        If Perm.Print <> "Y" Then
            MsgBox("You are not authorised to print(show) Card.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        YCo_ordinate = e.MarginBounds.Top
        LeftMarg = e.MarginBounds.Left

        ' PageBounds is in hundredths of an inch, so the bitmap is sized by DPI/100. For example,
        ' a page of 850x1100 at 300 dpi gives a 2550x3300 pixel image. A fresh bitmap is made at
        ' the start of each page event.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp = New Bitmap(e.PageBounds.Width * (e.Graphics.DpiX / 100), e.PageBounds.Height * (e.Graphics.DpiY / 100), e.Graphics)
            PrintBmp.SetResolution(e.Graphics.DpiX, e.Graphics.DpiY)
            Gr = Graphics.FromImage(PrintBmp)
            Gr.Clear(Color.White)
        Else
            Gr = e.Graphics
        End If
        While iRw < Grid.RowCount
            ' Column 0 holds the tick box, so unticked rows are passed over without using a card
            ' slot.
            If Grid.Item(0, iRw).Value = True Then
                Try
                    ' The card background is read again for every card and drawn at the full card
                    ' size.
                    cmd1 = New OleDbCommand("Select Picture From tblCardBG Where CardID=?", cn)
                    cmd1.Parameters.Add(New OleDbParameter("@cardID", Trim(cmbCardID.Text)))
                    dtRd1 = cmd1.ExecuteReader
                    If dtRd1.Read Then
                        Gr.DrawImage(GetImageFromRawdata(dtRd1.Item("Picture")), LeftMarg, YCo_ordinate, Wdth, Hight)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                cmd1 = Nothing
                dtRd1 = Nothing

                prnObj.StartPrintFrom(LeftMarg, YCo_ordinate)
                ' RotateTransform turns the whole drawing surface about its origin. The position
                ' is therefore passed through getX_Coordinate and getY_Coordinate into the rotated
                ' frame, and turning by 360 minus the angle afterwards puts the surface back for
                ' the next item.
                Gr.RotateTransform(cmpRotation)
                Gr.DrawString(Trim(G__COMPANYNAME), cmpFont, Brushes.White, New RectangleF(getX_Coordinate(cmpRotation, LeftMarg + cmpLeftPos, YCo_ordinate + cmpTopPos), _
                            getY_Coordinate(cmpRotation, LeftMarg + cmpLeftPos, YCo_ordinate + cmpTopPos), _
                            cmpWidth, cmpHeight), _
                                cmpAline)
                Gr.RotateTransform(360 - cmpRotation)

                ' Each layout row is one item on the card. FieldSeqNo 201 is the photo, 202 the
                ' barcode and 203 the printed ID; any other number is looked up in the member
                ' record.
                cmd1 = New OleDbCommand("Select FieldSeqNo From P_VeiwLayoutSetting Where CardID=?", cn)
                cmd1.Parameters.Add(New OleDbParameter("@cardID", Trim(cmbCardID.Text)))
                dtRd1 = cmd1.ExecuteReader
                Dim cap As ViewLayoutSetting.ViewLayout

                While dtRd1.Read

                    cap = New ViewLayoutSetting.ViewLayout(cmbCardID.Text, dtRd1.GetByte(0))
                    Gr.RotateTransform(cap.Rotation)

                    If cap.FieldSeqNo = 201 Then
                        Try

                            cmd2 = New OleDbCommand("Select Picture From tblMembersPhoto Where MemberType=? And MemberID=?", cn)
                            cmd2.Parameters.Add(New OleDbParameter("@MemberType", Trim(Grid.Item(2, iRw).Value)))
                            cmd2.Parameters.Add(New OleDbParameter("@MemberID", Long.Parse(Grid.Item(1, iRw).Value)))
                            dtRd2 = cmd2.ExecuteReader
                            If dtRd2.Read Then
                                Gr.DrawImage(GetImageFromRawdata(dtRd2.Item("Picture")), LeftMarg + cap.LeftPosition, YCo_ordinate + cap.TopPositon, cap.Width, cap.Height)
                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        cmd2 = Nothing
                        dtRd2 = Nothing
                    ElseIf cap.FieldSeqNo = 202 Then
                        ' A barcode font is created and disposed for every card. The ID is wrapped
                        ' in asterisks, which Code 39 uses as its start and stop characters.
                        BarCodeFont = New Font("Free 3 of 9 Extended", cap.fntFont.Size, FontStyle.Regular, GraphicsUnit.Pixel)
                        Gr.DrawString("*" & Trim(GetIDPrefix(Grid.Item(2, iRw).Value)) & Trim(Grid.Item(1, iRw).Value) & "*", _
                                        BarCodeFont, cap.FBrush, _
                                        New RectangleF(getX_Coordinate(cap.Rotation, LeftMarg + cap.LeftPosition, YCo_ordinate + cap.TopPositon), _
                                                    getY_Coordinate(cap.Rotation, LeftMarg + cap.LeftPosition, YCo_ordinate + cap.TopPositon), _
                                                    cap.Width, cap.Height), _
                                            cap.Alignment)
                        BarCodeFont.Dispose()
                    ElseIf cap.FieldSeqNo = 203 Then
                        ' The printed ID is the prefix for the member type joined to the member
                        ' number.
                        Gr.DrawString(Trim(GetIDPrefix(Grid.Item(2, iRw).Value)) & Trim(Grid.Item(1, iRw).Value), _
                                        cap.fntFont, cap.FBrush, _
                                        New RectangleF(getX_Coordinate(cap.Rotation, LeftMarg + cap.LeftPosition, YCo_ordinate + cap.TopPositon), _
                                                    getY_Coordinate(cap.Rotation, LeftMarg + cap.LeftPosition, YCo_ordinate + cap.TopPositon), _
                                                    cap.Width, cap.Height), _
                                            cap.Alignment)
                    Else
                        ' The layout row's FieldSeqNo is passed so getMemberFieldValue can choose
                        ' which member column to read.
                        Gr.DrawString(getMemberFieldValue(Grid.Item(2, iRw).Value, Grid.Item(1, iRw).Value, dtRd1.GetByte(0)), _
                                        cap.fntFont, cap.FBrush, _
                                        New RectangleF(getX_Coordinate(cap.Rotation, LeftMarg + cap.LeftPosition, YCo_ordinate + cap.TopPositon), _
                                                    getY_Coordinate(cap.Rotation, LeftMarg + cap.LeftPosition, YCo_ordinate + cap.TopPositon), _
                                                    cap.Width, cap.Height), _
                                            cap.Alignment)
                    End If
                    Gr.RotateTransform(360 - cap.Rotation)

                End While

                iCol = iCol + 1
                ' Each card moves the left edge by one card width plus the horizontal gap.
                LeftMarg = LeftMarg + Wdth + GapHor
                If iCol = NoOfCols + 1 Then
                    iCol = 1
                    LeftMarg = e.MarginBounds.Left
                    YCo_ordinate = YCo_ordinate + Hight + Gap

                    If iRow = NoOfRows Then
                        iRow = 1
                        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
                            ' The page number is added to the chosen path. Str(1) gives " 1",
                            ' hence the Trim, so a path of "cards" becomes "cards1.png".
                            PrintBmp.Save(Trim(lblPath.Text) & Trim(Str(Page)) & ".png")
                            Page = Page + 1
                            Gr.Dispose()
                            PrintBmp.Dispose()
                            PrintBmp = Nothing
                            Gr = Nothing
                        End If
                        ' Exit Sub skips the increment at the end of the loop, so the row is moved
                        ' past here; otherwise the next page would print the same member again.
                        iRw += 1
                        ' This test counts the remaining rows whether or not they are ticked.
                        If iRw < Grid.RowCount Then
                            e.HasMorePages = True
                        End If
                        cn.Close()
                        Exit Sub
                    Else
                        iRow = iRow + 1
                    End If
                End If
            End If
            iRw += 1
        End While
        ' Saves the last, partly filled page after every row has been visited.
        If Trim(lblPath.Text) <> "" And chkPrintToFile.Checked = True Then
            PrintBmp.Save(Trim(lblPath.Text) & Trim(Str(Page)) & ".png")
            Gr.Dispose()
            PrintBmp.Dispose()
            PrintBmp = Nothing
            Gr = Nothing
        End If
        ' Resets the counters so another print or preview starts again at the first row.
        iRw = 0
        iRow = 1
        iCol = 1
        Page = 1
        cn.Close()
    End Sub


    ''' <summary>
    ''' Only field numbers up to 20 map to a column, named by number (7 reads Fld7); higher numbers
    ''' return an empty string. Each call opens its own connection.
    ''' </summary>
    Private Function getMemberFieldValue(ByVal MemberType As String, ByVal MemberID As Long, ByVal FieldSeqNo As Byte) As String
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.open()
        Dim cmd As System.Data.OleDb.OleDbCommand, dtRd As System.Data.OleDb.OleDbDataReader
        Dim strVal As String = ""
        If FieldSeqNo <= 20 Then
            cmd = New OleDbCommand("Select Fld" & Trim(FieldSeqNo.ToString) & " From tblMembers Where MemberType=? And MemberID=?", cn)
            cmd.Parameters.Add(New OleDbParameter("@MemberType", Trim(MemberType)))
            cmd.Parameters.Add(New OleDbParameter("@MemberID", MemberID))
            dtRd = cmd.ExecuteReader
            If dtRd.Read Then
                ' An empty (null) field prints as blank.
                strVal = dtRd.GetValue(0).ToString
            End If
            cmd = Nothing
            dtRd = Nothing
        End If
        cn.Close()
        getMemberFieldValue = strVal
    End Function

    ''' <summary>
    ''' Shows the layout's background, or picImage.ErrorImage when no row exists or the stored data
    ''' cannot be turned into an image.
    ''' </summary>
    Public Sub setImageInBox()
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        Dim cmd As New OleDbCommand("Select CardID,Picture From tblCardBG Where CardID=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@CardID", cmbCardID.Text))
        Dim rd1 As OleDbDataReader
        rd1 = cmd.ExecuteReader
        If rd1.Read Then
            Try
                picImage.Image = GetImageFromRawdata(rd1("Picture"))
            Catch ex As Exception
                picImage.Image = picImage.ErrorImage
            End Try
        Else
            picImage.Image = picImage.ErrorImage
        End If
        cmd = Nothing
        cn.Close()
    End Sub

    ''' <summary>
    ''' If no tblCardSetting row matches, the size fields keep whatever values they held before.
    ''' </summary>
    Private Sub GetValueofSetting()
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.open()
        MdiParent = MDIParent1

        Dim rd As OleDbDataReader

        Dim cmd As New OleDbCommand("Select Width,Height,GapHor,GapVer,NoOfCardHor,NoOfCardVer  From tblCardSetting Where CardID=?", cn)
        cmd.Parameters.Add(New OleDbParameter("@CardID", Trim(cmbCardID.Text)))
        rd = cmd.ExecuteReader
        If rd.Read Then
            Wdth = rd.GetInt32(0)
            Hight = rd.GetInt32(1)
            ' The reader's column order is GapHor then GapVer, so the vertical gap comes from
            ' index 3 and the horizontal gap from index 2.
            Gap = rd.GetInt32(3)
            GapHor = rd.GetInt32(2)
            NoOfCols = rd.GetInt32(4)
            NoOfRows = rd.GetInt32(5)
        End If
        cmd = Nothing
        rd = Nothing

        cn.Close()

        cmpAline.Alignment = StringAlignment.Center

        cmpFont = New Font("Arial", 15, FontStyle.Bold, GraphicsUnit.Pixel)
        ' The name band starts at the card's bottom-left corner (top position Hight). It is turned
        ' by 360 minus getBaseAngle of the card's width and height.
        cmpRotation = 360 - getBaseAngle(Wdth, Hight)
        cmpLeftPos = 0
        cmpTopPos = Hight
        ' The band is as long as the card's diagonal; for example, a 300x400 card gives
        ' Sqrt(90000+160000) = 500.
        cmpWidth = Sqrt((Hight * Hight) + (Wdth * Wdth))
        cmpHeight = 20

    End Sub

    ''' <summary>
    ''' Must run before the print or preview dialog, because it loads the card geometry and resets
    ''' iRw, iRow, iCol and Page that PD_PrintAC relies on.
    ''' </summary>
    Private Sub PrintReport()
        ' Printing to file needs a path, because page images are saved under lblPath.Text plus the
        ' page number.
        If Trim(lblPath.Text) = "" And chkPrintToFile.Checked = True Then
            MsgBox("Must select the file in which you want to print.", MsgBoxStyle.Critical)
            cmdInFolder.Focus()
            Exit Sub
        End If

        sf.FormatFlags = StringFormatFlags.LineLimit
        sf.Trimming = StringTrimming.Word
        GetValueofSetting()
        iRw = 0
        iRow = 1
        iCol = 1
        Page = 1
    End Sub

    Private Sub cmdInFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInFolder.Click
        SaveFileDialog1.ShowDialog()
        ' The chosen name becomes the base for every page's file name.
        lblPath.Text = SaveFileDialog1.FileName
    End Sub

    Private Sub cmdPageSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetting.Click
        ' Page setup is stored under the "CardPrint" key held in strPrintSetupSource.
        Dim PrinterSetup As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        PrinterSetup.ShowPageSetupDialog()
    End Sub

    Private Sub cmdPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPreview.Click
        PrintReport()
        Dim PrinterSetup As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        PrinterSetup.ShowPrintPreviewDialog()
    End Sub

    Private Sub cmdPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReport.Click
        PrintReport()
        Dim PrinterSetup As New IntactPrinting.IntactPrinterSetup(strPrintSetupSource, PD)
        PrinterSetup.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' Appends every member whose number lies in the typed range, both ends included, as ticked
    ''' rows. Rows already in Grid are kept, so adding the same range twice lists those members
    ''' twice.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim cn As Object = New OleDbConnection
        cn.ConnectionString = ConString
        cn.open()

        If Trim(txtMemberNoFrom.Text) <> "" And Trim(txtMemberNoTo.Text) <> "" Then
            Dim cmd As OleDbCommand
            If Trim(cmbMemberType.Text) = "All" Then
                ' With "All", the type filter and its parameter are both left out.
                cmd = New OleDbCommand("Select MemberID,MemberType From tblMembers Where MemberID>=? and MemberID<=?", cn)
            Else
                cmd = New OleDbCommand("Select MemberID,MemberType From tblMembers Where MemberType=? And MemberID>=? and MemberID<=?", cn)
                cmd.Parameters.Add(New OleDbParameter("@MemberType", Trim(cmbMemberType.Text)))
            End If
            ' OleDb parameters are matched by position, not by name, so the type must be added
            ' before the two range bounds.
            cmd.Parameters.Add(New OleDbParameter("@MemberID", txtMemberNoFrom.Text))
            cmd.Parameters.Add(New OleDbParameter("@MemberID", Trim(txtMemberNoTo.Text)))
            Dim rd As OleDbDataReader
            rd = cmd.ExecuteReader
            While rd.Read
                Grid.RowCount = Grid.RowCount + 1
                Grid.Item(0, Grid.RowCount - 1).Value = True
                Grid.Item(1, Grid.RowCount - 1).Value = rd.GetInt64(0)
                Grid.Item(2, Grid.RowCount - 1).Value = rd.GetString(1)
            End While
        End If
        cn.Close()

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Removes every row from Grid, ticked or not.
        Grid.RowCount = 0
    End Sub
End Class
