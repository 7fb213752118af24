''' <summary>
''' Checks that getX_Coordinate and getY_Coordinate give the point that, once the graphics are
''' rotated by the angle, lands on the wanted corner, both by drawing on a bitmap and by a rotation
''' Matrix at several angles. It also checks that IsValidNumber accepts padded digits but not
''' letters or Nothing. The second test checks that the print form's member-number box handles every
''' key except digits and Backspace.
''' </summary>
Public Class CommonLibraryTests
    <Fact>
    Public Sub RotatedDrawingLandsOnTheGivenCornerAndNumbersAreRead()
        ' After RotateTransform(90), a 30 x 10 box drawn at (getX, getY) has its corner at (60, 20)
        ' and runs down from it, to the left of x = 60.
        Using bmp As New Bitmap(100, 100), g = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.RotateTransform(90)
            g.FillRectangle(Brushes.Black, idGen.CommonLibrary.getX_Coordinate(90, 60, 20), idGen.CommonLibrary.getY_Coordinate(90, 60, 20), 30, 10)
            ' Turned 90 degrees, the 30 x 10 box covers the strip x 50 to 59, y 20 to 49, which is
            ' 10 x 30 = 300 pixels.
            Assert.Equal(300, Count(bmp, New Rectangle(50, 20, 10, 30)))
            Assert.Equal(0, Count(bmp, New Rectangle(0, 0, 100, 20)) + Count(bmp, New Rectangle(60, 0, 40, 100)))
        End Using
        For Each a In {0.0, 30.0, 200.0}
            Dim m As New Drawing2D.Matrix()
            m.Rotate(a)
            Dim p() = {New PointF(idGen.CommonLibrary.getX_Coordinate(a, 120, 45), idGen.CommonLibrary.getY_Coordinate(a, 120, 45))}
            ' Rotating the returned point by the same angle must give back (120, 45) to three
            ' decimals, so the two functions undo the rotation; at 0 degrees the identity matrix
            ' means they return the point itself.
            m.TransformPoints(p)
            Assert.Equal(120, p(0).X, 3)
            Assert.Equal(45, p(0).Y, 3)
        Next
        Assert.True(idGen.CommonLibrary.IsValidNumber(" 12 "))
        Assert.False(idGen.CommonLibrary.IsValidNumber("12a") Or idGen.CommonLibrary.IsValidNumber(Nothing))
    End Sub

    <Fact>
    Public Sub NumberBoxDropsLetters()
        NewDatabase()
        Dim main = MainWindow()
        CallPrivate(main, "cmdPrintCard_Click", main, EventArgs.Empty)
        Dim frm = idGen.My.MyProject.Forms.frmPrintCard
        Dim handled = Function(k As Char)
                          Dim e As New KeyPressEventArgs(k)
                          CallPrivate(frm, "txtMemberNoFrom_KeyPress", frm.txtMemberNoFrom, e)
                          Return e.Handled
                      End Function
        Assert.True(handled("a"c))
        Assert.True(handled("-"c))
        Assert.False(handled("7"c))
        ' Backspace must pass so that digits can still be erased.
        Assert.False(handled(ChrW(Keys.Back)))
        Closing(frm, AddressOf frm.Close)
    End Sub
End Class
