''' <summary>
''' Checks that Encrypt_v1 and Decrypt_v1 round-trip text, and covers the key:value cookie file used
''' by AddCoockieEncripted and GetCoockieEncripted. It also covers getRomanNumber and
''' number-to-words in lakh and crore, plain and in rupees and paisa. WithCookies makes the library
''' look for its cookie file in its own assembly's folder, seeds or removes the file, runs the calls
''' and returns the lines left in it.
''' </summary>
Public Class IntactToolsTests
    <Fact>
    Public Sub TextEncodedDecodesBack()
        Dim s As String = "Card "
        ' The text holds every printable ASCII character from 33 to 126 after a prefix with a
        ' space.
        For i = 33 To 126 : s &= ChrW(i) : Next
        For i = 1 To 50 ' a new random key each time
            Dim code As String = IT.Encrypt_v1(s)
            ' On each of 50 runs the code must differ from the text and still decode back to it.
            Assert.NotEqual(s, code)
            Assert.Equal(s, IT.Decrypt_v1(code))
        Next
    End Sub

    ''' <summary>
    ''' Writes the lines to the library's cookie file (Nothing: no file), runs the action and returns
    ''' the file's lines.
    ''' In Mono's test host My.Application.Info.DirectoryPath is the GAC folder of
    ''' Microsoft.VisualBasic (no entry assembly, and GetCallingAssembly gives that one); it is
    ''' pointed at IntactTools.dll's folder, which is xunit's shadow copy, not the test output.
    ''' </summary>
    Private Function WithCookies(ByVal Lines() As String, ByVal action As Action) As String()
        Dim app = GetType(IT).Assembly.GetType("IntactTools.My.MyProject").GetProperty("Application", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' The AssemblyInfo field of ApplicationBase is found by its type and replaced with one
        ' built from the library's own assembly, so Info.DirectoryPath becomes that assembly's
        ' folder.
        GetType(ApplicationBase).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).First(Function(f) f.FieldType Is GetType(AssemblyInfo)).SetValue(app, New AssemblyInfo(GetType(IT).Assembly))
        Dim file As String = IO.Path.Combine(app.Info.DirectoryPath, "IntactCoockiesCurEnv.Txt")
        ' File.Delete does not throw when the file is absent, so passing Nothing makes the first
        ' add create the file.
        If Lines Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllLines(file, Lines)
        action()
        Return IO.File.ReadAllLines(file)
    End Function

    <Fact>
    Public Sub CookieKeepsEncodedValue()
        WithCookies(Nothing, Sub()
                                 ' The value stored is already encoded, so what Get returns must
                                 ' be decoded again to compare.
                                 Answer(Sub() IT.AddCoockieEncripted("LT", IT.Encrypt_v1("2030")))
                                 Assert.Equal("2030", IT.Decrypt_v1(IT.GetCoockieEncripted("LT")))
                             End Sub)
    End Sub

    <Fact>
    Public Sub CookieKeyIsReplacedAddedOrNotFound()
        ' B's line is replaced in place, C is appended with its key trimmed of spaces, and A is
        ' left untouched.
        Assert.Equal({"A:1", "B:3", "C:4"}, WithCookies({"A:1", "B:2"}, Sub()
                                                                            IT.AddCoockieEncripted("B", "3")
                                                                            IT.AddCoockieEncripted(" C ", "4")
                                                                            Assert.Equal("4", IT.GetCoockieEncripted("C"))
                                                                            ' A missing key gives the literal text "<Not
                                                                            ' Found>".
                                                                            Assert.Equal("<Not Found>", IT.GetCoockieEncripted("D"))
                                                                        End Sub))
    End Sub

    <Fact>
    Public Sub RomanNumbers()
        ' Both 0 and 9 give an empty string; only 1 to 8 come back as numerals.
        Assert.Equal({"", "I", "II", "III", "IV", "V", "VI", "VII", "VIII", ""}, Enumerable.Range(0, 10).Select(Function(i) IT.getRomanNumber(i)))
    End Sub

    <Theory>
    <InlineData(5, "Five")>
    <InlineData(21, "Twenty One")>
    <InlineData(100, "One Hundred")>
    <InlineData(1000, "One Thousand")>
    <InlineData(100000, "One Lakh")>
    <InlineData(10000500, "One Crore Five Hundred")>
    <InlineData(123456789, "Twelve Crore Thirty Four Lakh Fifty Six Thousand Seven Hundred Eighty Nine")>
    <InlineData(1000000000, "TOO MUCH LONG PARAMETER")>
    Public Sub NumbersInWords(ByVal Num As Long, ByVal Words As String)
        ' Empty groups add no words: 10000500 is one crore and five hundred with no lakh or
        ' thousand. 1000000000, which is 100 crore, returns the fixed message instead.
        Assert.Equal(Words, IT.NumWordInt(Num))
    End Sub

    <Fact>
    Public Sub RupeesAndPaisa()
        Assert.Equal("Twelve Rupees. And Fifty Paisa.", IT.NumWord(12.5))
        Assert.Equal("One Lakh Rupees. And Five Paisa.", IT.NumWord(100000.05))
        ' Paisa are taken from the decimals: .5 gives Fifty, .05 gives Five and .345 gives Thirty
        ' Four.
        Assert.Equal("Twelve Rupees. And Thirty Four Paisa.", IT.NumWord(12.345))
        ' A whole amount has no paisa part.
        Assert.Equal("Seven Rupees.", IT.NumWord(7))
    End Sub
End Class
