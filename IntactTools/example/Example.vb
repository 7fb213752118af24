' Calls each job of the IntactTools library once and prints what it returns.
Module Example
   Sub Main()
      ' The encrypted text is kept in strCode so that the same value is passed to Decrypt_v1 and
      ' to the cookie store below.
      Dim strCode As String = IntactTools.IntactTools.Encrypt_v1("Hello idGen")
      Console.WriteLine("Encrypt_v1(""Hello idGen"") = " & strCode)
      Console.WriteLine("Decrypt_v1(that) = " & IntactTools.IntactTools.Decrypt_v1(strCode))
      ' The cookie has to be added before GetCoockieEncripted reads it back under the same "USER"
      ' name in the statement that follows.
      IntactTools.IntactTools.AddCoockieEncripted("USER", strCode)
      Console.WriteLine("AddCoockieEncripted(""USER"", that), then GetCoockieEncripted(""USER"") = " & IntactTools.IntactTools.GetCoockieEncripted("USER"))
      Console.WriteLine("getRomanNumber(4) = " & IntactTools.IntactTools.getRomanNumber(4))
      Console.WriteLine("NumWordInt(123456789) = " & IntactTools.IntactTools.NumWordInt(123456789))
      Console.WriteLine("NumWord(2500.75) = " & IntactTools.IntactTools.NumWord(2500.75))
   End Sub
End Module
