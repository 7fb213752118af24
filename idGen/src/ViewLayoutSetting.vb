''' <summary>
''' Turns stored card layout rows and student records into values for drawing a card. ViewLayout's
''' constructor reads one field's position, size, alignment, colour, font and rotation for a card
''' from P_VeiwLayoutSetting. It converts them into GDI+ objects, or into marker values when no row
''' matches. getStudentFieldByRegNo maps a field label to one column, or a fixed text, of a
''' student's joined record. getBaseAngle gives the slope of a width-by-height box in degrees. Both
''' database routines open their own connection from ConString and close it before they return.
''' </summary>
Module ViewLayoutSetting
    ''' <summary>
    ''' Each instance is built by one query, so each field costs a connection open and close.
    ''' </summary>
    Public Class ViewLayout
        Public ViewName As String
        Public FieldSeqNo As Byte
        Public FieldName As String
        Public LeftPosition As Short
        ''' <summary>
        ''' The spelling matches the column name in the query.
        ''' </summary>
        Public TopPositon As Short
        Public Width As Short
        Public Height As Short
        ''' <summary>
        ''' Only the horizontal Alignment of this StringFormat is set here; the other StringFormat
        ''' settings are left as created.
        ''' </summary>
        Public Alignment As New Drawing.StringFormat
        Public fntFont As Drawing.Font
        ''' <summary>
        ''' Built with alpha 0, so this colour is fully transparent, while FBrush below uses the
        ''' same RGB at alpha 255.
        ''' </summary>
        Public FColor As Drawing.Color
        Public FBrush As Drawing.SolidBrush
        Public Rotation As Double
        Public Sub New(ByVal strCardID As String, ByVal FieldNo As Byte)
            Dim cmdDBCommand As System.Data.OleDb.OleDbCommand
            Dim dtrDBDataReader As System.Data.OleDb.OleDbDataReader
            ' Held as Object, so ConnectionString, Open and Close are bound at run time; the
            ' object is still an OleDbConnection for the command.
            Dim dbcConnection As Object = New OleDb.OleDbConnection
            Dim strFontName As String
            Dim sngFontSize As Single
            Dim strIsBold As String
            Dim strIsItalic As String
            Dim strIsUnderline As String

            dbcConnection.ConnectionString = ConString
            dbcConnection.Open()
            ' OleDb matches the ? placeholders by position, not by name, so CardID must be added
            ' before FieldSeqNo.
            cmdDBCommand = New System.Data.OleDb.OleDbCommand("Select LeftPosition,TopPositon,Width,Height,Alignment,FontName,FontSize,IsBold,IsItalic,IsUnderline,FontColourR,FontColourG,FontColourB,FieldName,Rotation From P_VeiwLayoutSetting Where CardID=? And FieldSeqNo=?", dbcConnection)
            cmdDBCommand.Parameters.Add(New OleDb.OleDbParameter("@CardID", Trim(strCardID)))
            cmdDBCommand.Parameters.Add(New OleDb.OleDbParameter("@FieldSeqNo", FieldNo))
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            ' Only the first matching row is used; any further rows for the same card and field
            ' number are ignored.
            If dtrDBDataReader.Read() Then
                Me.ViewName = Trim(strCardID)
                Me.FieldSeqNo = FieldNo
                Me.FieldName = Trim(dtrDBDataReader.GetString(13))
                ' GetDouble, and GetInt16 below, need the column to hold exactly that type, and
                ' GetString throws on a null column.
                Me.Rotation = dtrDBDataReader.GetDouble(14)

                Me.LeftPosition = dtrDBDataReader.GetInt16(0)
                Me.TopPositon = dtrDBDataReader.GetInt16(1)
                Me.Width = dtrDBDataReader.GetInt16(2)
                Me.Height = dtrDBDataReader.GetInt16(3)
                ' "Left" gives Near and "Right" gives Far; any other text, including an empty
                ' value, centres the text.
                If Trim(dtrDBDataReader.GetString(4)) = "Left" Then
                    Me.Alignment.Alignment = Drawing.StringAlignment.Near
                ElseIf Trim(dtrDBDataReader.GetString(4)) = "Right" Then
                    Me.Alignment.Alignment = Drawing.StringAlignment.Far
                Else
                    Me.Alignment.Alignment = Drawing.StringAlignment.Center
                End If
                Dim intRed As Byte
                Dim intGreen As Byte
                Dim intBlue As Byte

                intRed = dtrDBDataReader.GetByte(10)
                intGreen = dtrDBDataReader.GetByte(11)
                intBlue = dtrDBDataReader.GetByte(12)

                ' Example: stored 200, 0, 0 gives FColor (0,200,0,0), which is invisible, and an
                ' opaque red brush.
                Me.FColor = Drawing.Color.FromArgb(0, intRed, intGreen, intBlue)
                Me.FBrush = New Drawing.SolidBrush(Drawing.Color.FromArgb(255, intRed, intGreen, intBlue))

                strFontName = Trim(dtrDBDataReader.GetString(5))
                ' Without a unit argument the Font size is in points, while the fallback font
                ' below is sized in pixels.
                sngFontSize = CSng(dtrDBDataReader.GetDouble(6))
                strIsBold = Trim(dtrDBDataReader.GetString(7))
                strIsItalic = Trim(dtrDBDataReader.GetString(8))
                strIsUnderline = Trim(dtrDBDataReader.GetString(9))
                ' The combined cases are tested before the single flags, so all three flags
                ' together reach this branch and not a later one. Only a flag equal to "Y" after
                ' trimming counts. Example: Bold "Y", Italic "N", Underline "Y" skips this branch
                ' and the next, then takes Bold Or Underline.
                If Trim(strIsBold) = "Y" And Trim(strIsItalic) = "Y" And Trim(strIsUnderline) = "Y" Then
                    fntFont = New Drawing.Font(strFontName, sngFontSize, Drawing.FontStyle.Bold Or Drawing.FontStyle.Italic Or Drawing.FontStyle.Underline)
                ElseIf Trim(strIsBold) = "Y" And Trim(strIsItalic) = "Y" Then
                    fntFont = New Drawing.Font(strFontName, sngFontSize, Drawing.FontStyle.Bold Or Drawing.FontStyle.Italic)
                ElseIf Trim(strIsBold) = "Y" And Trim(strIsUnderline) = "Y" Then
                    fntFont = New Drawing.Font(strFontName, sngFontSize, Drawing.FontStyle.Bold Or Drawing.FontStyle.Underline)
                ElseIf Trim(strIsUnderline) = "Y" And Trim(strIsItalic) = "Y" Then
                    fntFont = New Drawing.Font(strFontName, sngFontSize, Drawing.FontStyle.Italic Or Drawing.FontStyle.Underline)
                ElseIf Trim(strIsUnderline) = "Y" Then
                    fntFont = New Drawing.Font(strFontName, sngFontSize, Drawing.FontStyle.Underline)
                ElseIf Trim(strIsBold) = "Y" Then
                    fntFont = New Drawing.Font(strFontName, sngFontSize, Drawing.FontStyle.Bold)
                ElseIf Trim(strIsItalic) = "Y" Then
                    fntFont = New Drawing.Font(strFontName, sngFontSize, Drawing.FontStyle.Italic)
                Else
                    fntFont = New Drawing.Font(strFontName, sngFontSize, Drawing.FontStyle.Regular)
                End If
            Else
                ' No matching row: the names are empty, FieldSeqNo is 0 and all four sizes are -1.
                ' A caller can test them to tell a missing field apart.
                Me.ViewName = ""
                Me.FieldSeqNo = 0
                Me.FieldName = ""
                Me.LeftPosition = -1
                Me.TopPositon = -1
                Me.Width = -1
                Me.Height = -1
                Me.Alignment.Alignment = Drawing.StringAlignment.Near
                Me.FColor = Drawing.Color.FromArgb(0, 0, 0, 0)
                Me.FBrush = New Drawing.SolidBrush(Drawing.Color.Black)
                ' Fallback text is Verdana at 12 pixels in opaque black.
                Me.fntFont = New Drawing.Font("Verdana", 12, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Pixel)
            End If
            cmdDBCommand = Nothing
            dtrDBDataReader = Nothing
            ' The connection is closed once the object is filled, so instances hold no open
            ' connection.
            dbcConnection.Close()
        End Sub
    End Class
    ''' <summary>
    ''' Returns "" for an unknown label or a missing student. The registration number is a Long
    ''' joined into the SQL as digits. The join keeps only rows whose session code and registration
    ''' number match in both tables.
    ''' </summary>
    Public Function getStudentFieldByRegNo(ByVal RegistrationNo As Long, ByVal FieldName As String) As String
        Dim cmdDBCommand As System.Data.OleDb.OleDbCommand
        Dim dtrDBDataReader As System.Data.OleDb.OleDbDataReader
        Dim dbcConnection As Object = New OleDb.OleDbConnection
        Dim strValue As String

        dbcConnection.ConnectionString = ConString
        dbcConnection.Open()
        cmdDBCommand = New System.Data.OleDb.OleDbCommand("Select P_Student.Registration_No,Enrollment_No,StudentName,FatherName" & _
        ",Address,Location,City,State,PIN,Contact_No1,Contact_No2,email,CourseCode,P_Student.SessionCode,Part_Seq_No,PartSection" & _
        ",HostelAlloted,FormNoPrefix,FormNo,MotherName,DOB,Status,Remark,Gender,Citizenship,Religion,Category,EnrollmentType" & _
        " From P_Student,P_StudentInPart Where P_Student.Registration_no=" & CStr(RegistrationNo) & _
        " And P_Student.SessionCode=P_StudentInPart.SessionCode And P_Student.Registration_No=P_StudentInPart.Registration_No", dbcConnection)
        ' This stays the result when no branch matches or the reader finds no row.
        strValue = ""
        If Trim(FieldName) = "Student Name" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                ' Each branch runs the same prepared query and reads one column of the first row;
                ' a null in that column makes GetString throw.
                strValue = Trim(dtrDBDataReader.GetString(2))
            End If
        ElseIf Trim(FieldName) = "Father Name" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(3))
            End If
        ElseIf Trim(FieldName) = "Mother Name" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(19))
            End If
        ElseIf Trim(FieldName) = "Address" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                ' Example: address "12 Main", location "North", city "Town", state "Region" gives
                ' "12 Main North, Town, Region".
                strValue = Trim(dtrDBDataReader.GetString(4)) & " " & Trim(dtrDBDataReader.GetString(5)) & ", " & Trim(dtrDBDataReader.GetString(6)) & ", " & Trim(dtrDBDataReader.GetString(7))
            End If
        ElseIf Trim(FieldName) = "Permanent Address" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                ' Once a row exists this label returns fixed asterisks and reads no column; the
                ' other asterisk branches below work the same way.
                strValue = "***************"
            End If
        ElseIf Trim(FieldName) = "Course Code" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = "***************"
            End If
        ElseIf Trim(FieldName) = "Course Name" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = "***************"
            End If
        ElseIf Trim(FieldName) = "Course Part" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = "***************"
            End If
        ElseIf Trim(FieldName) = "Section" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(15))
            End If
        ElseIf Trim(FieldName) = "Enrollment Type" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(27))
            End If
        ElseIf Trim(FieldName) = "Registration No." Then

            ' Needs no query, so the number is returned even when no student row exists.
            strValue = RegistrationNo.ToString
        ElseIf Trim(FieldName) = "Date of Birth" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                ' "MMM" takes the month abbreviation from the current culture; 5 March 2001 gives
                ' "05-Mar-2001" under English.
                strValue = Format(dtrDBDataReader.GetDateTime(20), "dd-MMM-yyyy")
            End If
        ElseIf Trim(FieldName) = "Gender" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(23))
            End If
        ElseIf Trim(FieldName) = "Email_ID" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(11))
            End If
        ElseIf Trim(FieldName) = "Contact Numbers" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                ' Example: an empty first number and "98" gives "98"; "11" and "98" gives "11,
                ' 98"; "11" and an empty second gives "11, ".
                If Trim(dtrDBDataReader.GetString(9)) = "" Then
                    strValue = Trim(dtrDBDataReader.GetString(10))
                Else
                    strValue = Trim(dtrDBDataReader.GetString(9)) & ", " & Trim(dtrDBDataReader.GetString(10))
                End If
            End If
        ElseIf Trim(FieldName) = "Enrollment No." Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(1))
            End If
        ElseIf Trim(FieldName) = "Subjects" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = "***********"
            End If
        ElseIf Trim(FieldName) = "Citizenship" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(24))
            End If
        ElseIf Trim(FieldName) = "Religion" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(25))
            End If
        ElseIf Trim(FieldName) = "Category" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = Trim(dtrDBDataReader.GetString(26))
            End If
        ElseIf Trim(FieldName) = "Previous College" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = "*********"
            End If
        ElseIf Trim(FieldName) = "Student Photo" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = "*************"
            End If
        ElseIf Trim(FieldName) = "Session" Then
            dtrDBDataReader = cmdDBCommand.ExecuteReader()
            If dtrDBDataReader.Read Then
                strValue = "*****"
            End If
        End If
        cmdDBCommand = Nothing
        dtrDBDataReader = Nothing
        dbcConnection.Close()
        Return strValue
    End Function

    Public Function getBaseAngle(ByVal dblWidth As Double, ByVal dblHeight As Double) As Double
        Dim dblAngle As Double
        Dim dblRadian As Double

        ' Atan2 takes height before width, so the result is the diagonal's angle above the
        ' horizontal. Example: width 4 and height 3 give about 0.6435 radians, which is 36.87
        ' degrees. Width 0 with a positive height gives 90, and both 0 give 0.
        dblRadian = Math.Atan2(dblHeight, dblWidth)
        dblAngle = dblRadian * (180 / Math.PI)
        Return dblAngle
    End Function
End Module
