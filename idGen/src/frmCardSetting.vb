' Maintains card layout settings in tblCardSetting, keyed by card ID, along with an optional
' background picture in tblCardBG. Choosing or typing a card ID runs PrintData. When the ID
' exists, PrintData fills the numeric fields and sets ByteOperation to Modify; when it does not,
' it clears them and sets New. Ctrl+S, Ctrl+D and the Save button all go through SaveData, which
' checks Perm for the current mode, asks for confirmation, writes in a transaction, stores the
' picture through SaveImg and reopens the form in New mode. Width and height entries also resize
' the picture box, and the shown picture can be exported to a file.
Imports System.Data.OleDb
Public Class frmCardSetting
    ''' <summary>
    ''' Mode of the form: GC__ADDNEW, GC__MODIFY or GC__DELETE. SaveData branches on it and
    ''' PrintData sets it from whether the card ID exists.
    ''' </summary>
    Public ByteOperation As Byte
    ''' <summary>
    ''' Its AddNew, Modify, Delete and Display members are compared with "Y" in SaveData and
    ''' PrintData; any other value refuses that action with a message.
    ''' </summary>
    Private Perm As New PermissionOnCCC(101)

    Private Sub frmCardSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the card ID drop-down with every stored ID so an existing setting can be picked.
        ' ByteOperation must be set by the caller before the form loads for the "New" label to
        ' appear.
        Dim objConn As Object = New OleDbConnection
        objConn.ConnectionString = idGen.ConString
        objConn.open()
        Me.MdiParent = MDIParent1
        Dim objCmd As New OleDbCommand("Select CardID From tblCardSetting", objConn)
        Dim objDR As OleDbDataReader = objCmd.ExecuteReader()
        Do While objDR.Read
            cmbCardID.Items.Add(objDR.GetString(0))
        Loop

        If Me.ByteOperation = GC__ADDNEW Then
            lblOperation.Text = "New"
        End If
        objConn.Close()
    End Sub
#Region "Common"

    ''' <summary>
    ''' KeyPreview is on, so these keys arrive here before the focused control. Escape closes the
    ''' form. Enter is turned into Tab so it moves to the next field.
    ''' </summary>
    Private Sub frmCardSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Asc of the typed character matches the Keys values used here: Escape gives 27
        ' (Keys.Escape) and Enter gives 13 (Keys.Enter).
        Dim RetKey As Short
        RetKey = Asc(e.KeyChar)
        If RetKey = Keys.Escape Then
            ExitPoint()
        ElseIf RetKey = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        ' The character is written back unchanged, and only a 0 would suppress it.
        e.KeyChar = Chr(RetKey)
        If RetKey = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub frmCardSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim mykeyCode As Short = e.KeyCode
        ' The modifier flags sit above bit 16 of KeyData (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division by &H10000 leaves 1, 2 or 4. For Ctrl+S, KeyData is
        ' &H20053 and &H20053 \ &H10000 = 2. Ctrl+Shift+S gives 3 and is ignored.
        Dim myShift As Short = e.KeyData \ &H10000

        If mykeyCode = Keys.S And myShift = 2 Then
            '---> if Cntrl + S pressed then Save
            SaveData()
        ElseIf mykeyCode = Keys.D And myShift = 2 And ByteOperation <> GC__ADDNEW Then
            '---> if Cntrl + D press Delete
            Me.ByteOperation = GC__DELETE
            ' SaveData reverts the mode to Modify whenever the delete is refused, blocked or not
            ' confirmed, so the form does not stay stuck in delete mode.
            SaveData()
        End If

    End Sub

    ''' <summary>
    ''' Leaving the box for another box and picking an item both reload the fields. An unknown code
    ''' clears anything already typed and switches to New. The box also loses the focus to a
    ''' confirmation and to the Save button, where a reload would put the stored values over the
    ''' ones to save, or turn the delete back into Modify.
    ''' </summary>
    Private Sub cmbCardID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCardID.LostFocus
        If Me.ByteOperation <> GC__DELETE And Me.ActiveControl IsNot cmbCardID And Me.ActiveControl IsNot cmdSaveSetting Then Call PrintData(cmbCardID.Text)
    End Sub

    Private Sub cmbCardID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCardID.SelectedValueChanged
        Call PrintData(cmbCardID.Text)
    End Sub

    Private Sub txtHeight_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeight.KeyPress
        Dim RetKey As Short
        RetKey = Asc(e.KeyChar)
        ' GetDigit receives the key code in RetKey and may replace it. If it comes back as 0, the
        ' key is marked handled and nothing is typed. The same pattern repeats for each numeric
        ' box below.
        GetDigit(Me.txtHeight.Text, RetKey, Mode.Unsignedint)
        e.KeyChar = Chr(RetKey)
        If RetKey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidth.KeyPress
        Dim RetKey As Short
        RetKey = Asc(e.KeyChar)
        GetDigit(Me.txtWidth.Text, RetKey, Mode.Unsignedint)
        e.KeyChar = Chr(RetKey)
        If RetKey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtHorGap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHorGap.KeyPress
        Dim RetKey As Short
        RetKey = Asc(e.KeyChar)
        GetDigit(Me.txtHorGap.Text, RetKey, Mode.Unsignedint)
        e.KeyChar = Chr(RetKey)
        If RetKey = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtVertGap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVertGap.KeyPress
        Dim RetKey As Short
        RetKey = Asc(e.KeyChar)
        GetDigit(Me.txtVertGap.Text, RetKey, Mode.Unsignedint)
        e.KeyChar = Chr(RetKey)
        If RetKey = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtNoofCardHor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoofCardHor.KeyPress
        Dim RetKey As Short
        RetKey = Asc(e.KeyChar)
        GetDigit(Me.txtNoofCardHor.Text, RetKey, Mode.Unsignedint)
        e.KeyChar = Chr(RetKey)
        If RetKey = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtNoofCardVert_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoofCardVert.KeyPress
        Dim RetKey As Short
        RetKey = Asc(e.KeyChar)
        GetDigit(Me.txtNoofCardVert.Text, RetKey, Mode.Unsignedint)
        e.KeyChar = Chr(RetKey)
        If RetKey = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub ExitPoint()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Permission is checked against the current mode before anything else. A refused delete falls
    ''' back to Modify, but a refused add or modify leaves the mode unchanged.
    ''' </summary>
    Private Sub SaveData()
        If Perm.AddNew <> "Y" And Me.ByteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new Card Setting.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Modify <> "Y" And Me.ByteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Card Setting.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Perm.Delete <> "Y" And Me.ByteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Card Setting.", MsgBoxStyle.Information)
            Me.ByteOperation = GC__MODIFY
            Exit Sub
        End If

        Dim objConn As Object = New OleDbConnection
        objConn.ConnectionString = idGen.ConString
        objConn.open()
        ' A blank or all-space ID stops the save before any confirmation is shown and puts the
        ' focus back on the ID box.
        If Trim(Me.cmbCardID.Text) = "" Then
            MsgBox("Card ID Should Not be Blank", MsgBoxStyle.Critical)
            Me.cmbCardID.Focus()
            If Me.ByteOperation = GC__DELETE Then Me.ByteOperation = GC__MODIFY
            objConn.Close()
            Exit Sub
        End If

        If Me.ByteOperation = GC__DELETE Then
            ' Single quotes in the ID are doubled because the value is built into a filter string:
            ' an ID of A'1 becomes CardID='A''1'. A card ID still used by a layout setting cannot
            ' be deleted.
            If IsAnyRecord("P_VeiwLayoutSetting", "CardID='" & Replace(Trim(Me.cmbCardID.Text), "'", "''") & "'") = True Then
                MsgBox("Deletion Ristricted...! There are some entry of this Card ID is available in Layout Setting.", MsgBoxStyle.Critical)
                Me.ByteOperation = GC__MODIFY
                objConn.Close()
                Exit Sub
            End If
        End If

        ' ShowQuit is given the mode, and MYQUIT = 1 is read afterwards as the go-ahead. Any other
        ' value writes nothing.
        ShowQuit(Me.ByteOperation)
        If MYQUIT = 1 Then
            Dim objTrn As OleDbTransaction = objConn.BeginTransaction
            Try

                If Me.ByteOperation = GC__ADDNEW Then
                    Dim objCmd As New OleDbCommand("Insert Into tblCardSetting (CardID,Width,Height,GapHor,GapVer,NoOfCardHor,NoOfCardVer) " _
                                                   & "Values(?,?,?,?,?,?,?)", objConn)
                    objCmd.Parameters.Add(New OleDbParameter("@CardID", Trim(Me.cmbCardID.Text)))
                    ' A blank box is stored as 0. Otherwise Val reads the leading number, so "120"
                    ' gives 120 and "12x" gives 12.
                    objCmd.Parameters.Add(New OleDbParameter("@Width", IIf(Trim(Me.txtWidth.Text) = "", 0, Val(Me.txtWidth.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@Height", IIf(Trim(Me.txtHeight.Text) = "", 0, Val(Me.txtHeight.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@GapHor", IIf(Trim(Me.txtHorGap.Text) = "", 0, Val(Me.txtHorGap.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@GapVer", IIf(Trim(Me.txtVertGap.Text) = "", 0, Val(Me.txtVertGap.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@NoOfCardHor", IIf(Trim(Me.txtNoofCardHor.Text) = "", 0, Val(Me.txtNoofCardHor.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@NoOfCardVer", IIf(Trim(Me.txtNoofCardVert.Text) = "", 0, Val(Me.txtNoofCardVert.Text))))
                    objCmd.Transaction = objTrn
                    objCmd.ExecuteNonQuery()

                ElseIf Me.ByteOperation = GC__MODIFY Then
                    ' OleDb parameters are positional, so they are added in the order of the ?
                    ' marks. That puts CardID last, after the six SET values, to match the WHERE
                    ' clause.
                    Dim objCmd As New OleDbCommand("Update tblCardSetting Set Width=?, Height=?, GapHor=?, GapVer=?, NoOfCardHor=?, NoOfCardVer=? Where CardID=?", objConn)
                    objCmd.Parameters.Add(New OleDbParameter("@Width", IIf(Trim(Me.txtWidth.Text) = "", 0, Val(Me.txtWidth.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@Height", IIf(Trim(Me.txtHeight.Text) = "", 0, Val(Me.txtHeight.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@GapHor", IIf(Trim(Me.txtHorGap.Text) = "", 0, Val(Me.txtHorGap.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@GapVer", IIf(Trim(Me.txtVertGap.Text) = "", 0, Val(Me.txtVertGap.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@NoOfCardHor", IIf(Trim(Me.txtNoofCardHor.Text) = "", 0, Val(Me.txtNoofCardHor.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@NoOfCardVer", IIf(Trim(Me.txtNoofCardVert.Text) = "", 0, Val(Me.txtNoofCardVert.Text))))
                    objCmd.Parameters.Add(New OleDbParameter("@CardID", Trim(Me.cmbCardID.Text)))
                    objCmd.Transaction = objTrn
                    objCmd.ExecuteNonQuery()

                ElseIf Me.ByteOperation = GC__DELETE Then
                    Dim objCmd As New OleDbCommand("Delete From tblCardSetting Where CardID=?", objConn)
                    objCmd.Parameters.Add(New OleDbParameter("@CardID", Trim(Me.cmbCardID.Text)))
                    objCmd.Transaction = objTrn
                    objCmd.ExecuteNonQuery()
                End If
                ' The card row is committed and its connection closed before SaveImg runs. SaveImg
                ' uses its own connection and transaction, so a picture failure does not undo the
                ' card setting.
                objTrn.Commit()
                objConn.Close()
                Call SaveImg()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                objTrn.Rollback()
                objConn.Close()
            End Try
            ' The form is closed and a fresh one opened in New mode on both success and failure,
            ' so the ID list is reloaded from the table.
            Me.Close()
            ShowCardSettingForm(GC__ADDNEW)

        ElseIf Me.ByteOperation = GC__DELETE Then
            ' When the user declines a delete, the form returns to Modify on the same ID.
            Me.ByteOperation = GC__MODIFY

        End If

    End Sub
    ''' <summary>
    ''' Looks up the trimmed ID and drives the form's mode from the result. Setting the width and
    ''' height boxes fires their TextChanged handlers, which resize the picture box. GetInt32
    ''' expects every one of the six columns to hold a 32-bit integer.
    ''' </summary>
    Private Sub PrintData(ByVal strCardID As String)
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the card setting details.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim objConn As Object = New OleDbConnection
        objConn.ConnectionString = idGen.ConString
        objConn.open()
        Dim objCmd As New OleDbCommand("Select Width,Height,GapHor,GapVer,NoOfCardHor,NoOfCardVer From tblCardSetting Where CardID=?", objConn)
        objCmd.Parameters.Add(New OleDbParameter("@cardID", Trim(strCardID)))
        Dim objDR As OleDbDataReader = objCmd.ExecuteReader()
        If objDR.Read Then
            Me.txtWidth.Text = objDR.GetInt32(0)
            Me.txtHeight.Text = objDR.GetInt32(1)
            Me.txtHorGap.Text = objDR.GetInt32(2)
            Me.txtVertGap.Text = objDR.GetInt32(3)
            Me.txtNoofCardHor.Text = objDR.GetInt32(4)
            Me.txtNoofCardVert.Text = objDR.GetInt32(5)
            Me.ByteOperation = GC__MODIFY
            Me.lblOperation.Text = "Modify"
            ' The stored background is only loaded for an existing ID. A new ID keeps whatever
            ' picture is already in the box.
            Me.setImageInBox()
        Else
            Me.txtWidth.Text = ""
            Me.txtHeight.Text = ""
            Me.txtHorGap.Text = ""
            Me.txtVertGap.Text = ""
            Me.txtNoofCardHor.Text = ""
            Me.txtNoofCardVert.Text = ""
            Me.ByteOperation = GC__ADDNEW
            Me.lblOperation.Text = "New"
        End If
        objCmd = Nothing
        objDR = Nothing
        objConn.Close()
    End Sub
    Private Sub cmdSaveSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveSetting.Click
        Call SaveData()
    End Sub

#End Region

#Region "Picture Operation"
    ''' <summary>
    ''' The dialog result is not checked, so a cancelled dialog leaves the previous FileName in
    ''' place. An empty name makes SaveImg skip the picture.
    ''' </summary>
    Private Sub SetImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetImage.Click
        BackgroundImageDia.ShowDialog()
        Try
            picImage.ImageLocation = BackgroundImageDia.FileName
        Catch ex As Exception
            MsgBox("Wrong Image File...", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The picture is read again from the ImageLocation file path, not from the image on screen.
    ''' Only a picture chosen through SetImage sets that path; setImageInBox only sets Image. VB's =
    ''' treats Nothing and "" as equal, so an empty path also skips the save.
    ''' </summary>
    Private Sub SaveImg()
        Dim objConn As Object = New OleDbConnection
        objConn.ConnectionString = idGen.ConString
        objConn.Open()
        If picImage.ImageLocation = Nothing Then
            objConn.Close()
            Exit Sub
        End If

        Dim objTrn As OleDbTransaction = objConn.BeginTransaction
        Try
            Dim objCmds As OleDbCommand
            Dim ImageInBytes As Byte()
            ImageInBytes = Nothing
            ImageInBytes = GetRawdataOfImage(picImage.ImageLocation)
            ' Deleting and then inserting inside one transaction replaces any earlier picture for
            ' this ID and leaves at most one row per card from this path.
            objCmds = New OleDbCommand("Delete From tblCardBG Where CardID=?", objConn)
            objCmds.Parameters.Add(New OleDbParameter("@CardID", Trim(Me.cmbCardID.Text)))
            objCmds.Transaction = objTrn
            objCmds.ExecuteNonQuery()

            objCmds = New OleDbCommand("Insert Into tblCardBG (CardID,Picture) Values(?,?)", objConn)
            objCmds.Parameters.Add(New OleDbParameter("@CardID", Trim(Me.cmbCardID.Text)))
            objCmds.Parameters.Add(New OleDbParameter("@Picture", ImageInBytes))
            objCmds.Transaction = objTrn
            objCmds.ExecuteNonQuery()
            objTrn.Commit()
            objConn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Card Background Image Setting Error.", MsgBoxStyle.Critical)
            objTrn.Rollback()
            objConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws the shown picture onto a white bitmap of the same pixel size, so transparent areas
    ''' come out white, and adds ".png" to the chosen name. If no picture is loaded, the resulting
    ''' exception is shown as a message.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Cancel writes nothing.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim Img As Bitmap
                Dim g As Graphics
                Img = New Bitmap(picImage.Image.Width, picImage.Image.Height)
                g = Graphics.FromImage(Img)
                g.Clear(Color.White)
                g.DrawImage(picImage.Image, 0, 0, picImage.Image.Width, picImage.Image.Height)
                Img.Save(Trim(SaveFileDialog1.FileName) & ".png")
                g.Dispose()
                Img.Dispose()

            Catch ex As Exception

                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Loads the stored background for the ID as typed, without trimming. A missing row or picture
    ''' data that cannot be converted shows the picture box's ErrorImage instead.
    ''' </summary>
    Public Sub setImageInBox()
        Dim objConn As Object = New OleDb.OleDbConnection
        objConn.ConnectionString = idGen.ConString
        objConn.Open()
        Dim objCmd As New OleDb.OleDbCommand("Select CardID,Picture From tblCardBG Where CardID=?", objConn)
        objCmd.Parameters.Add(New OleDbParameter("@CardID", Me.cmbCardID.Text))
        Dim objDR As OleDb.OleDbDataReader = objCmd.ExecuteReader

        If objDR.Read Then
            Try
                Me.picImage.Image = GetImageFromRawdata(objDR.Item("Picture"))
            Catch ex As Exception
                Me.picImage.Image = Me.picImage.ErrorImage
            End Try
        Else
            Me.picImage.Image = Me.picImage.ErrorImage
        End If

        objCmd = Nothing
        objConn.Close()
    End Sub

    ''' <summary>
    ''' Sizes the picture box directly in pixels from the width and height boxes: "200" and "120"
    ''' give a 200×120 box, and a blank box gives 0.
    ''' </summary>
    Private Sub setImageSize()
        Dim H As Integer
        Dim W As Integer
        W = IIf(Trim(Me.txtWidth.Text) = "", 0, Val(Me.txtWidth.Text))
        H = IIf(Trim(Me.txtHeight.Text) = "", 0, Val(Me.txtHeight.Text))
        Me.picImage.Width = W
        Me.picImage.Height = H
    End Sub

    Private Sub txtWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWidth.TextChanged
        Call setImageSize()
    End Sub

    Private Sub txtHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.TextChanged
        Call setImageSize()
    End Sub
#End Region
End Class
