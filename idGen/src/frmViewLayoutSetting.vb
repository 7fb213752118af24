' Lets a user place each field of a card layout over the card's background image, and stores the
' field's position, size, font, colour, alignment and rotation in P_VeiwLayoutSetting. Load fills
' the card list and the field-slot list. Picking a card or slot runs PrintData, which reads the
' stored row through ViewLayoutSetting.ViewLayout, sets the mode and fills the inputs. Each later
' edit calls setField, which reloads the background through setImageInBox and draws a preview of
' the field on it. The shared flag stops drawing while controls are being filled, and
' byteOperation carries the New, Modify or Delete mode into SaveData.
Imports IntactTools

Public Class frmViewLayoutSetting
    ''' <summary>
    ''' Mode read by SaveData. It is set by PrintData, cmdSave and cmdDelete, and SaveData turns a
    ''' refused or declined Delete back into Modify.
    ''' </summary>
    Public byteOperation As Byte
    ''' <summary>
    ''' False while code is filling controls, so the TextChanged and SelectedValueChanged handlers
    ''' that call setField skip drawing until the values are complete.
    ''' </summary>
    Dim flag As Boolean
    ''' <summary>
    ''' Gives the AddNew, Modify, Delete and Display flags, which the form compares with "Y" before
    ''' acting.
    ''' </summary>
    Dim Perm As New PermissionOnCCC(102)

    Private Sub frmViewLayoutSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first so that setting cmbAlignment.Text below does not trigger a preview before
        ' a card and slot exist.
        flag = False
        ' Declared As Object, so Open, Close and BeginTransaction on it are late-bound calls.
        Dim cn As Object
        Dim cmd As Data.OleDb.OleDbCommand
        Dim dr As Data.OleDb.OleDbDataReader
        Dim i As Byte
        cn = New Data.OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.open()
        MdiParent = MDIParent1
        ' Every CardID row is listed, in reader order; a repeated CardID would appear twice.
        cmd = New Data.OleDb.OleDbCommand("Select CardID From tblCardSetting", cn)
        dr = cmd.ExecuteReader
        While dr.Read
            cmbCardID.Items.Add(dr.GetString(0))
        End While
        cn.Close()

        ' The slot list holds numbers 1 to 20 plus three named slots. GetFieldSeqNo turns the
        ' chosen entry into the FieldSeqNo key that both PrintData and SaveData use.
        cmbFieldSeqNo.Items.Clear()
        For i = 1 To 20
            cmbFieldSeqNo.Items.Add(i)
        Next
        cmbFieldSeqNo.Items.Add("Photo")
        cmbFieldSeqNo.Items.Add("Bar Code")
        cmbFieldSeqNo.Items.Add("Member ID")
        cmbAlignment.Text = "Left"
        ' Set only after every initial value is in place.
        flag = True
    End Sub

    Private Sub cmbCardID_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCardID.SelectedValueChanged
        ' The background is reloaded before PrintData so the field preview that PrintData ends
        ' with is drawn on the new card.
        setImageInBox()
        PrintData()
    End Sub

    Private Sub frmViewLayoutSetting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim MyChar As Short
        MyChar = Asc(e.KeyChar)
        ' Asc of the Escape and Enter characters equals Keys.Escape (27) and Keys.Enter (13).
        ' Escape closes the form, and Enter moves focus on as if Tab were pressed.
        If MyChar = Keys.Escape Then
            ExitPoint()
        ElseIf MyChar = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        e.KeyChar = Chr(MyChar)
        If MyChar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtLeftPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeftPosition.KeyPress
        Dim MyChar As Short
        MyChar = Asc(e.KeyChar)
        ' Whatever MyChar holds after GetDigit is written back to the event, and a value of 0
        ' marks the key as handled so it is not typed. The other four number boxes use the same
        ' filter.
        GetDigit(txtLeftPosition.Text, MyChar, Mode.Unsignedint)

        e.KeyChar = Chr(MyChar)
        If MyChar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtTopPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopPosition.KeyPress
        Dim MyChar As Short
        MyChar = Asc(e.KeyChar)
        GetDigit(Me.txtTopPosition.Text, MyChar, Mode.Unsignedint)

        e.KeyChar = Chr(MyChar)
        If MyChar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidth.KeyPress
        Dim MyChar As Short
        MyChar = Asc(e.KeyChar)
        GetDigit(txtWidth.Text, MyChar, Mode.Unsignedint)
        e.KeyChar = Chr(MyChar)
        If MyChar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtHeight_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeight.KeyPress
        Dim MyChar As Short
        MyChar = Asc(e.KeyChar)
        GetDigit(txtHeight.Text, MyChar, Mode.Unsignedint)
        e.KeyChar = Chr(MyChar)
        If MyChar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtRotation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRotation.KeyPress
        Dim MyChar As Short
        MyChar = Asc(e.KeyChar)
        GetDigit(txtRotation.Text, MyChar, Mode.Unsignedint)
        e.KeyChar = Chr(MyChar)
        If MyChar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ExitPoint()
        ' Shared by the Escape key and the Exit button.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving and deleting share this routine. byteOperation is GC__ADDNEW, GC__MODIFY or
    ''' GC__DELETE, and each is checked against its own permission flag, which must be "Y".
    ''' </summary>
    Private Sub SaveData()
        Dim cn As Object
        Dim cmd As Data.OleDb.OleDbCommand
        Dim txn As Data.OleDb.OleDbTransaction
        ' Each permission check applies only to its own mode, so a user lacking AddNew can still
        ' save in Modify mode.
        If Perm.AddNew <> "Y" And byteOperation = GC__ADDNEW Then
            MsgBox("You are not authorised to add new Layout Setting.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Modify <> "Y" And byteOperation = GC__MODIFY Then
            MsgBox("You are not authorised to modify Layout Setting.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Perm.Delete <> "Y" And byteOperation = GC__DELETE Then
            MsgBox("You are not authorised to delete Layout Setting.", MsgBoxStyle.Information)
            ' Without this reset, a later Save would see a mode other than Modify and
            ' cmdSave_Click would turn it into New.
            byteOperation = GC__MODIFY
            Exit Sub
        End If
        ' The connection is opened before validation, which is why each validation exit closes it.
        cn = New Data.OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()

        ' Fields are checked in screen order, and focus goes to the first blank one. Rotation is
        ' not required, because a blank rotation is saved as 0.
        If Trim(cmbCardID.Text) = "" Then
            MsgBox("Card ID Should Not be Blank", MsgBoxStyle.Critical)
            cmbCardID.Focus()
            cn.Close()
            Exit Sub
        End If
        If Trim(cmbFieldSeqNo.Text) = "" Then
            MsgBox("Field Seqence Number Should Not be Blank", MsgBoxStyle.Critical)
            cmbFieldSeqNo.Focus()
            cn.Close()
            Exit Sub
        End If
        If Trim(txtFieldName.Text) = "" Then
            MsgBox("Field Name Should Not be Blank", MsgBoxStyle.Critical)
            txtFieldName.Focus()
            cn.Close()
            Exit Sub
        End If

        If Trim(txtLeftPosition.Text) = "" Then
            MsgBox("Left Position Should Not be Blank", MsgBoxStyle.Critical)
            txtLeftPosition.Focus()
            cn.Close()
            Exit Sub
        End If

        If Trim(txtTopPosition.Text) = "" Then
            MsgBox("Top Position Should Not be Blank", MsgBoxStyle.Critical)
            txtTopPosition.Focus()
            cn.Close()
            Exit Sub
        End If

        If Trim(txtWidth.Text) = "" Then
            MsgBox("Width Should Not be Blank", MsgBoxStyle.Critical)
            txtWidth.Focus()
            cn.Close()
            Exit Sub
        End If

        If Trim(txtHeight.Text) = "" Then
            MsgBox("Height Should Not be Blank", MsgBoxStyle.Critical)
            txtHeight.Focus()
            cn.Close()
            Exit Sub
        End If

        ' Nothing is written unless MYQUIT is 1 after ShowQuit has been given the current mode.
        Call ShowQuit(byteOperation)
        If MYQUIT = 1 Then

            ' Every save is a delete followed by an insert in one transaction. New and Modify
            ' therefore share one path, and saving New over an existing card and slot replaces
            ' that row instead of adding a second one.
            txn = cn.BeginTransaction
            Try
                ' OleDb parameters are positional for the ? markers, so the order of
                ' Parameters.Add must follow the marker order in each statement.
                cmd = New Data.OleDb.OleDbCommand("Delete From P_VeiwLayoutSetting Where CardID=? And FieldSeqNo=?", cn)
                cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@CardID", Trim(cmbCardID.Text)))
                cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@FieldSeqNo", GetFieldSeqNo(cmbFieldSeqNo.Text)))
                cmd.Transaction = txn
                cmd.ExecuteNonQuery()

                ' In Delete mode only the removal above runs.
                If byteOperation <> GC__DELETE Then

                    cmd = New Data.OleDb.OleDbCommand("Insert Into P_VeiwLayoutSetting (CardID,FieldSeqNo,FieldName,LeftPosition,TopPositon,FontName,FontSize,IsBold,IsItalic,IsUnderline,FontColourR,FontColourG,FontColourB,Width,Height,Alignment,Rotation) Values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@CardID", Trim(cmbCardID.Text)))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@FieldSeqNo", GetFieldSeqNo(cmbFieldSeqNo.Text)))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@FieldName", Trim(txtFieldName.Text)))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@LeftPosition", txtLeftPosition.Text))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@TopPositon", txtTopPosition.Text))
                    ' Font and colour are taken from the txtSample preview box, so whatever the
                    ' Font and Colour dialogs last set on it is what gets stored. Style flags are
                    ' stored as "Y" or "N".
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@FontName", Trim(txtSample.Font.Name)))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@FontSize", txtSample.Font.Size))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@IsBold", IIf(txtSample.Font.Bold = True, "Y", "N")))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@IsItalic", IIf(txtSample.Font.Italic = True, "Y", "N")))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@IsUnderline", IIf(txtSample.Font.Underline = True, "Y", "N")))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@FontColourR", txtSample.ForeColor.R))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@FontColourG", txtSample.ForeColor.G))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@FontColourB", txtSample.ForeColor.B))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@Width", txtWidth.Text))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@Height", txtHeight.Text))
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@Alignment", Trim(cmbAlignment.Text)))
                    ' A blank rotation is stored as 0.
                    cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@Rotation", IIf(Trim(txtRotation.Text) = "", 0, txtRotation.Text)))
                    cmd.Transaction = txn
                    cmd.ExecuteNonQuery()
                End If
                txn.Commit()
                ' A successful delete closes the form, because its inputs no longer match any
                ' stored row.
                If byteOperation = GC__DELETE Then
                    Me.Close()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                ' The rollback undoes the delete if the insert failed after it.
                txn.Rollback()
                cn.Close()

            End Try
        Else
            ' If the confirmation is declined, a pending Delete falls back to Modify for the same
            ' reason as the refused-permission case.
            If byteOperation = GC__DELETE Then
                byteOperation = GC__MODIFY
            End If
        End If
        cn.Close()
    End Sub

    Private Sub PrintData()
        Dim MyItemData As ViewLayoutSetting.ViewLayout
        ' Drawing is held off while the text boxes are filled below, and it is turned back on just
        ' before the single setField call at the end.
        Me.flag = False
        If Perm.Display <> "Y" Then
            MsgBox("You are not authorised to display the Layout Setting.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Nothing is loaded until both a card and a slot are chosen, as happens while only one
        ' combo has a value.
        If Trim(cmbCardID.Text) = "" Then
            Exit Sub
        End If
        If Trim(cmbFieldSeqNo.Text) = "" Then
            Exit Sub
        End If
        MyItemData = New ViewLayoutSetting.ViewLayout(cmbCardID.Text, GetFieldSeqNo(Me.cmbFieldSeqNo.Text))
        ' A blank FieldName is treated as no saved row, which puts the form in New mode.
        If Trim(MyItemData.FieldName) = "" Then
            byteOperation = GC__ADDNEW
            lblOperation.Text = "New"
        Else
            byteOperation = GC__MODIFY
            lblOperation.Text = "Modify"
        End If

        txtFieldName.Text = Trim(MyItemData.FieldName)
        txtRotation.Text = MyItemData.Rotation
        ' Out-of-range values show as blank. For example, LeftPosition 0 shows "0", while Width 0
        ' shows blank because Width must be above 0.
        txtLeftPosition.Text = IIf(MyItemData.LeftPosition >= 0, MyItemData.LeftPosition, "")
        txtTopPosition.Text = IIf(MyItemData.TopPositon >= 0, MyItemData.TopPositon, "")
        txtWidth.Text = IIf(MyItemData.Width > 0, MyItemData.Width, "")
        txtHeight.Text = IIf(MyItemData.Height >= 0, MyItemData.Height, "")
        ' Reverses setField's mapping: Near gives Left, Far gives Right, and anything else gives
        ' Center.
        If MyItemData.Alignment.Alignment = StringAlignment.Near Then
            Me.cmbAlignment.Text = "Left"
        ElseIf MyItemData.Alignment.Alignment = StringAlignment.Far Then
            Me.cmbAlignment.Text = "Right"
        Else
            Me.cmbAlignment.Text = "Center"
        End If

        txtSample.Font = MyItemData.fntFont
        txtSample.ForeColor = MyItemData.FColor
        txtFieldName.Enabled = True
        cmdFont.Enabled = True
        cmdColour.Enabled = True
        txtRotation.Enabled = True

        ' Named slots replace the field name with fixed text and lock it. Photo also locks the
        ' font, colour and rotation, which the photo preview does not use.
        If Trim(cmbFieldSeqNo.Text) = "Photo" Then
            txtFieldName.Text = "Photo of member"
            txtFieldName.Enabled = False
            cmdFont.Enabled = False
            cmdColour.Enabled = False
            txtRotation.Enabled = False
        ElseIf Trim(cmbFieldSeqNo.Text) = "Bar Code" Then
            txtFieldName.Text = "Bar Code of member ID"
            txtFieldName.Enabled = False
        ElseIf Trim(cmbFieldSeqNo.Text) = "Member ID" Then
            txtFieldName.Text = "Member ID"
            txtFieldName.Enabled = False
        End If
        Me.flag = True
        ' One redraw once every value is in place.
        setField()

    End Sub

    Private Sub cmdColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColour.Click
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen colour goes onto txtSample, and that is where SaveData reads it.
            txtSample.ForeColor = ColorDialog1.Color
            setField()
        End If
    End Sub

    Private Sub cmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFont.Click
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSample.Font = FontDialog1.Font
            setField()
        End If
    End Sub

    ''' <summary>
    ''' Saves in the mode PrintData set: Modify for a saved field, otherwise New.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If byteOperation <> GC__MODIFY Then byteOperation = GC__ADDNEW
        SaveData()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Delete goes through SaveData, so the same permission check, blank-field validation and
        ' confirmation apply.
        byteOperation = GC__DELETE
        SaveData()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitPoint()
    End Sub

    Private Sub cmbFieldSeqNo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFieldSeqNo.SelectedValueChanged
        PrintData()
    End Sub
    ''' <summary>
    ''' Loads the background for the chosen card from tblCardBG. A missing row or picture data that
    ''' fails to convert shows ErrorImage instead. Reloading the image is also how setField clears
    ''' the previous preview.
    ''' </summary>
    Public Sub setImageInBox()
        Dim cn As Object
        Dim cmd As Data.OleDb.OleDbCommand
        Dim dr As Data.OleDb.OleDbDataReader

        cn = New Data.OleDb.OleDbConnection
        cn.ConnectionString = ConString
        cn.Open()
        cmd = New Data.OleDb.OleDbCommand("Select CardID,Picture From tblCardBG Where CardID=?", cn)
        cmd.Parameters.Add(New Data.OleDb.OleDbParameter("@CardID", cmbCardID.Text))
        dr = cmd.ExecuteReader
        If dr.Read Then
            Try
                Me.picImage.Image = GetImageFromRawdata(dr("Picture"))
            Catch ex As Exception
                picImage.Image = picImage.ErrorImage
            End Try
        Else
            picImage.Image = picImage.ErrorImage
        End If
        cmd = Nothing
        cn.Close()
        ' The box is sized from the card's own dimensions after the image is set.
        picImage.Width = getCardWidth(cmbCardID.Text)
        picImage.Height = getCardHeight(cmbCardID.Text)
    End Sub

    Private Sub setField()
        ' Skips drawing while Load or PrintData is filling controls.
        If flag = False Then Exit Sub
        setImageInBox()
        ' Drawing through CreateGraphics is not kept by the control, so a pending repaint would
        ' wipe the preview. DoEvents lets the repaint of the new background happen first.
        System.Windows.Forms.Application.DoEvents()

        Dim f As StringFormat
        Dim objFont As Font
        Dim drawingBrush As SolidBrush
        Dim gr As Graphics
        Dim iWidth, iHeight, iX, iY As Integer
        f = New StringFormat
        gr = Me.picImage.CreateGraphics
        ' Alpha is forced to 255, so the preview text is always opaque.
        drawingBrush = New SolidBrush(Color.FromArgb(255, txtSample.ForeColor.R, txtSample.ForeColor.G, txtSample.ForeColor.B))
        If Trim(cmbAlignment.Text) = "Left" Then
            f.Alignment = StringAlignment.Near
        ElseIf Trim(cmbAlignment.Text) = "Right" Then
            f.Alignment = StringAlignment.Far
        Else
            f.Alignment = StringAlignment.Center
        End If
        ' Val gives 0 for a blank box. The whole surface is turned by this many degrees about the
        ' box's top-left corner, which is why the text rectangles take their origin from
        ' getX_Coordinate and getY_Coordinate, fed with rotation and position.
        gr.RotateTransform(Val(txtRotation.Text))
        If Trim(cmbFieldSeqNo.Text) = "Bar Code" Then
            ' The bar-code font is sized in pixels. The text is wrapped in asterisks, which Code
            ' 39 uses as its start and stop character.
            objFont = New Font("Free 3 of 9 Extended", txtSample.Font.Size, FontStyle.Regular, GraphicsUnit.Pixel)
            gr.DrawString("*" & Trim(txtSample.Text) & "*", objFont, drawingBrush, _
                      New RectangleF(getX_Coordinate(Val(txtRotation.Text), Val(txtLeftPosition.Text), Val(txtTopPosition.Text)), _
                                     getY_Coordinate(Val(txtRotation.Text), Val(txtLeftPosition.Text), _
                                                     Val(txtTopPosition.Text)), Val(txtWidth.Text), _
                                                     Val(txtHeight.Text)), f)
            objFont.Dispose()
        ElseIf Trim(cmbFieldSeqNo.Text) = "Photo" Then
            ' The photo uses the raw left and top without the coordinate helpers, and it is drawn
            ' from PictureBox1's image.
            iX = Val(txtLeftPosition.Text)
            iY = Val(txtTopPosition.Text)
            iWidth = Val(txtWidth.Text)
            iHeight = Val(txtHeight.Text)
            gr.DrawImage(PictureBox1.Image, iX, iY, iWidth, iHeight)
        Else
            gr.DrawString(Trim(txtSample.Text), txtSample.Font, drawingBrush, _
                      New RectangleF(getX_Coordinate(Val(txtRotation.Text), Val(txtLeftPosition.Text), Val(txtTopPosition.Text)), _
                                     getY_Coordinate(Val(txtRotation.Text), Val(txtLeftPosition.Text), _
                                                     Val(txtTopPosition.Text)), Val(txtWidth.Text), _
                                                     Val(txtHeight.Text)), f)

        End If
        ' The Graphics, brush and format are created on each call, so each one is disposed here.
        gr.Dispose()
        drawingBrush.Dispose()
        f.Dispose()

    End Sub

    Private Sub picImage_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picImage.MouseDown
        ' A click sets the field's corner to the click point in picture-box pixels and gives a
        ' blank size a default of 200 by 20. Each assignment raises TextChanged, so the preview
        ' may be redrawn up to four times.
        txtLeftPosition.Text = e.X
        txtTopPosition.Text = e.Y
        If Trim(txtWidth.Text) = "" Then txtWidth.Text = 200
        If Trim(txtHeight.Text) = "" Then txtHeight.Text = 20
    End Sub

    Private Sub txtLeftPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLeftPosition.TextChanged
        ' The Left, Top, Width, Height and Rotation boxes each redraw the preview as soon as their
        ' text changes.
        setField()
    End Sub

    Private Sub txtTopPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTopPosition.TextChanged
        setField()
    End Sub

    Private Sub txtHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.TextChanged
        setField()
    End Sub

    Private Sub txtWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWidth.TextChanged
        setField()
    End Sub

    Private Sub txtRotation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRotation.TextChanged
        setField()
    End Sub

    Private Sub txtSample_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSample.LostFocus
        ' A blank sample is restored to "Sample Data" so the preview has something to draw.
        ' SaveData stores only the sample's font and colour, never its text.
        If Trim(txtSample.Text) = "" Then txtSample.Text = "Sample Data"
        setField()
    End Sub

    Private Sub cmbAlignment_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAlignment.SelectedValueChanged
        ' A new alignment takes effect in the preview at once.
        setField()
    End Sub

End Class
