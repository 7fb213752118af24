Module CommonLibrary
    ''' <summary>
    ''' The kinds of number a text box takes through GetDigit.
    ''' </summary>
    Public Enum Mode
        Unsignedint
    End Enum

    ' VB6 key codes used by frmMemberType's key handlers.
    Public Const vbKeyS As Short = 83
    Public Const vbKeyD As Short = 68
    Public Const vbKey1 As Short = 49

    ''' <summary>
    ''' Set by ShowQuit: 1 when the user confirms the operation, 0 when not.
    ''' </summary>
    Public MYQUIT As Byte

    ''' <summary>
    ''' Lets through the keys that a box of this mode takes: digits and Backspace for Unsignedint.
    ''' Any other key comes back as 0, and the caller drops it.
    ''' </summary>
    Public Sub GetDigit(ByVal strText As String, ByRef KeyAscii As Short, ByVal NumMode As Mode)
        If Not (KeyAscii = Keys.Back Or (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9)) Then KeyAscii = 0
    End Sub

    ''' <summary>
    ''' Asks the user to confirm an operation (GC__ADDNEW to GC__QUIT) and sets MYQUIT.
    ''' </summary>
    Public Sub ShowQuit(ByVal Operation As Short)
        Dim strMessage As String
        Select Case Operation
            Case GC__ADDNEW
                strMessage = "Do you want to save this new record?"
            Case GC__MODIFY
                strMessage = "Do you want to save the changes of this record?"
            Case GC__DELETE
                strMessage = "Do you want to delete this record?"
            Case Else
                strMessage = "Do you want to quit?"
        End Select
        MYQUIT = IIf(MsgBox(strMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes, 1, 0)
    End Sub

    Public Function IsValidNumber(ByVal Value As Object) As Boolean
        Return IsNumeric(Trim(Value))
    End Function

    ''' <summary>
    ''' Makes current the first row whose text in the column starts with strText.
    ''' </summary>
    Public Sub MSHGridFind(ByVal Grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal strText As String, ByVal intCol As Integer)
        Dim intRow As Integer
        If Trim(strText) = "" Then Exit Sub
        For intRow = 1 To Grid.Rows - 1
            If UCase(Grid.TextMatrix(intRow, intCol)).StartsWith(UCase(Trim(strText))) Then
                Grid.Row = intRow
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Up and Down arrows move the grid's current row, within its data rows.
    ''' </summary>
    Public Sub MoveUpDown(ByVal Grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal KeyCode As Keys)
        If KeyCode = Keys.Up And Grid.Row > 1 Then
            Grid.Row = Grid.Row - 1
        ElseIf KeyCode = Keys.Down And Grid.Row < Grid.Rows - 1 Then
            Grid.Row = Grid.Row + 1
        End If
    End Sub

    Public Function GetRawdataOfImage(ByVal strPath As String) As Byte()
        Return IO.File.ReadAllBytes(strPath)
    End Function

    Public Function GetImageFromRawdata(ByVal RawData As Byte()) As Image
        Return Image.FromStream(New IO.MemoryStream(RawData))
    End Function

    ''' <summary>
    ''' After Graphics.RotateTransform(dblAngle), drawing at (getX_Coordinate, getY_Coordinate) puts
    ''' the point at (dblX, dblY) of the unrotated page.
    ''' </summary>
    Public Function getX_Coordinate(ByVal dblAngle As Double, ByVal dblX As Double, ByVal dblY As Double) As Single
        Dim dblRadian As Double = dblAngle * Math.PI / 180
        Return dblX * Math.Cos(dblRadian) + dblY * Math.Sin(dblRadian)
    End Function

    Public Function getY_Coordinate(ByVal dblAngle As Double, ByVal dblX As Double, ByVal dblY As Double) As Single
        Dim dblRadian As Double = dblAngle * Math.PI / 180
        Return dblY * Math.Cos(dblRadian) - dblX * Math.Sin(dblRadian)
    End Function

    ''' <summary>
    ''' Ends the wait shown while a long job runs.
    ''' </summary>
    Public Sub HideWaitWindow()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps the page position where the next card starts.
    ''' </summary>
    Public Class PrintReport
        Public StartX As Single
        Public StartY As Single

        Public Sub StartPrintFrom(ByVal X As Single, ByVal Y As Single)
            StartX = X
            StartY = Y
        End Sub
    End Class
End Module
