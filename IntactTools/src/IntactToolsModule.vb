Imports System.IO
Module IntactToolsModule
   Function _Encrypt_v1(ByVal strText As String) As String

      '   STRTEXT     CHARACTER VARIABLE  The string to be encrypted
      '   RETURNS     Encrypted version of the passed string
      '
      'Description
      '   Takes the source string and returns a non-readable
      '     string.

      'Define Variables
      Dim cNewChar As String          'Each character of the string
      'is operated on using this var
      Dim nCounter As Single          'To count through the string
      Dim nKey As Byte                'The key characters
      Dim nKeyFirst As Byte           'First key character
      Dim nKeyLast As Byte            'Second key character
      Dim strTemp As String = ""      'The encrypted string


      'Set the 2 key characters (these will also be used to
      'indicate the start and end of the encrypted string)
      nKeyFirst = Right(Trim(Str(Rnd())), 1)
      nKeyLast = Right(Trim(Str(Rnd())), 1)

      'Ensure first character of encypted string is not a space.
      If nKeyFirst = 0 Then nKeyFirst = 1
      If nKeyLast = 0 Then nKeyLast = 9

      'Generate a key by joining the two characters
      nKey = (nKeyFirst * 10) + nKeyLast

      'Read each character, and change it be adding the key 
      'to it.  This is performed on each character in the string
      '
      'Characters are stored in a string, each character being
      '   successively added on the end
      For nCounter = 1 To Len(Trim(strText))
         cNewChar = Chr(Asc(Mid(Trim(strText), nCounter, 1)) + nKey)
         'Append to overall string
         strTemp = Trim(strTemp) & Trim(cNewChar)
      Next

      'Add the key characters at beginning and end to indicate
      'start and end of encrypted string
      strTemp = Chr(nKeyFirst) & Trim(strTemp) & Chr(nKeyLast)

      'Return encrypted string
      _Encrypt_v1 = strTemp

   End Function

   Function _Decrypt_v1(ByVal strText As String) As String

      '   STRTEXT     CHARACTER VARIABLE  The string to be decrypted
      '   RETURNS     Decrypted version of the passed string
      '
      'Description
      '   Takes the encrypted string and returns the original
      '     string

      'Define Variables
      Dim cNewChar As String          'Each character of the string
      Dim nCounter As Single          'To count through the string
      Dim nKey As Byte                'The key characters
      Dim nKeyFirst As Byte           'First key character
      Dim nKeyLast As Byte            'Second key character
      Dim nLenString As Single        'Length of the string
      Dim strTemp As String = ""      'The decrypted string


      'Get the length of the string
      nLenString = Len(Trim(strText))

      'First character indicates the start of the encrypted 
      'string.  Use this to get the key
      nKeyFirst = Asc(Mid(Trim(strText), 1, 1))

      'Similaryl, last character indicates the end of the 
      'encrypted string -- use this to obtain the key as well
      nKeyLast = Asc(Mid(Trim(strText), nLenString, 1))

      'Generate the key from the two key characters
      nKey = (nKeyFirst * 10) + nKeyLast

      'To decrypt, each character is successively taken from
      'the string, then decrypted using the key
      For nCounter = 2 To nLenString - 1
         cNewChar = Chr(Asc(Mid(Trim(strText), nCounter, 1)) - nKey)
         'Append to overall string
         strTemp = strTemp & cNewChar
      Next

      'Return decrypted string
      _Decrypt_v1 = strTemp

   End Function

   Sub _AddCoockieEncripted(ByVal strKey As String, ByVal strValue As String)
      Dim namefile As String
      Dim ReadFile As StreamReader
      Dim iCounter As Integer
      Dim iPunto As Integer
      Dim strLista(0) As String, tmp As String
      iCounter = 0
      tmp = ""
      Dim strCurText As String = ""

      namefile = My.Application.Info.DirectoryPath & "\" & "IntactCoockiesCurEnv.Txt"
      Try
         ReadFile = New StreamReader(New FileStream(namefile, FileMode.OpenOrCreate))
         Do While Not True = ReadFile.EndOfStream
            strCurText = ReadFile.ReadLine
            iCounter = iCounter + 1
            ReDim Preserve strLista(iCounter)
            strLista(iCounter) = strCurText
         Loop
         ReadFile.Close()
         iCounter = 1
         Do While iCounter < strLista.Length
            iPunto = strLista(iCounter).IndexOf(":")
            If iPunto > 0 Then
               tmp = strLista(iCounter).Substring(0, iPunto)
               If Trim(tmp) = Trim(strKey) Then
                  strLista(iCounter) = Trim(strKey) & ":" & Trim(strValue)
                  Exit Do
               End If
            End If
            iCounter = iCounter + 1
         Loop

         If iCounter >= strLista.Length Then
            ReDim Preserve strLista(strLista.Length)
            strLista(strLista.Length - 1) = Trim(strKey) & ":" & Trim(strValue)
         End If

         Dim fp As New System.IO.FileStream(namefile, IO.FileMode.Create, IO.FileAccess.Write)
         Dim rit As New StreamWriter(fp)
         iCounter = 1
         Do While iCounter < strLista.Length
            rit.WriteLine(Trim(strLista(iCounter)))
            iCounter = iCounter + 1
         Loop
         rit.Close()

         fp = Nothing
         rit = Nothing
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
      Return
   End Sub

   Function _GetCoockieEncripted(ByVal strKey) As String
      Dim namefile As String
      Dim ReadFile As StreamReader
      Dim iPunto As Integer
      Dim tmpKey As String = ""
      Dim tmpText As String = ""
      Dim strValue As String = "<Not Found>"

      namefile = My.Application.Info.DirectoryPath & "\" & "IntactCoockiesCurEnv.Txt"
      Try
         ReadFile = New StreamReader(namefile)
         Do While Not True = ReadFile.EndOfStream
            tmpText = ReadFile.ReadLine
            iPunto = tmpText.IndexOf(":")
            If iPunto > 0 Then
               tmpKey = tmpText.Substring(0, iPunto)
               If Trim(tmpKey) = Trim(strKey) Then
                  strValue = tmpText.Substring(iPunto + 1)
                  Exit Do
               End If
            End If
         Loop
         ReadFile.Close()
      Catch ex As Exception
      End Try
      Return strValue
   End Function

   Function _getRomanNumber(ByVal byteNum As Byte) As String
      Dim strNumRoman(8) As String
      strNumRoman(0) = ""
      strNumRoman(1) = "I"
      strNumRoman(2) = "II"
      strNumRoman(3) = "III"
      strNumRoman(4) = "IV"
      strNumRoman(5) = "V"
      strNumRoman(6) = "VI"
      strNumRoman(7) = "VII"
      strNumRoman(8) = "VIII"
      If (byteNum >= 0 And byteNum <= 8) Then
         Return strNumRoman(byteNum)
      Else
         Return ""
      End If
   End Function

   Function _NumWord(ByVal Num As Double) As String
      Dim sDec As Integer
      Dim strTemp As String
      Dim Strcent As String
      Dim mnum As Long
      Dim temp As String
      Dim rup As String

      temp = ""
      rup = _NumWordInt(Int(Num))
      strTemp = Trim(Str(Num))
      sDec = InStr(strTemp, ".")
      If sDec > 0 Then
         sDec = Len(strTemp) - sDec
         strTemp = Left(Right(strTemp, sDec), 2)
         If Len(strTemp) = 1 Then strTemp = strTemp & "0"
         mnum = strTemp
         temp = _NumWordInt(mnum)
      End If
      strCent = ""
      If Trim(rup) <> "" Then strcent = rup & " Rupees."
      If Trim(temp) <> "" Then strCent = Strcent & " And " & Trim(temp) & " Paisa."
      Return strCent
   End Function

   Function _NumWordInt(ByVal Num As Long) As String
      'The function converts the numbers in to text

      'To convert to the numbers to text the below code divides the numbers in to three buckets.
      'Then the code convertes these three buckets in to text.
      On Error GoTo myerror
      Dim tValue As String
      Dim soFars(20) As String
      Dim tens(8) As String
      Dim bucket As String
      Dim wholeStr As String
      Dim tValue1 As Byte
      Dim tValue2 As String
      Dim digit1 As Byte
      Dim digit2 As Byte
      Dim bucketint As Byte
      Dim dig3 As String
      Dim digit3 As Byte
      Dim tValue3 As String
      Dim numValues As Byte
      Dim multiplier(10) As String

      numValues = 0

      'intialize the variables
      wholeStr = ""

      If Len(Trim(Str(Num))) > 9 Then
         tValue = "TOO MUCH LONG PARAMETER"
         Return tValue
      End If

      soFars(1) = " "
      soFars(2) = "One"
      soFars(3) = "Two"
      soFars(4) = "Three"
      soFars(5) = "Four"
      soFars(6) = "Five"
      soFars(7) = "Six"
      soFars(8) = "Seven"
      soFars(9) = "Eight"
      soFars(10) = "Nine"
      soFars(11) = "Ten"
      soFars(12) = "Eleven"
      soFars(13) = "Twelve"
      soFars(14) = "Thirteen"
      soFars(15) = "Fourteen"
      soFars(16) = "Fifteen"
      soFars(17) = "Sixteen"
      soFars(18) = "Seventeen"
      soFars(19) = "Eighteen"
      soFars(20) = "Nineteen"

      tens(1) = "Twenty"
      tens(2) = "Thirty"
      tens(3) = "Forty"
      tens(4) = "Fifty"
      tens(5) = "Sixty"
      tens(6) = "Seventy"
      tens(7) = "Eighty"
      tens(8) = "Ninety"

      multiplier(1) = " "
      multiplier(2) = " "
      multiplier(3) = " "
      multiplier(4) = " "
      multiplier(5) = "Thousand"
      multiplier(6) = " "
      multiplier(7) = "Lakh"
      multiplier(8) = " "
      multiplier(9) = "Crore"

      tValue = " " & Trim(Str(Num))

      'Adding a space to the starting, since we are extracting the number for every two digits.
      'Length of the tValue will be used to extract the data from the string.
      bucketint = Len(tValue)

      'The below loop will convert the numbers to text in a counter clock wise direction
      Do While numValues < bucketint 'Loop for extracting every two numbers.
         'We have to divide the number in to two parts. Every part will be dealt with the three
         'digits at a time. However the first part of the number will only be done for three
         'digits only. And the second will be dealt for two digits only.

         'Now we know how to divide the number in to two parts. Lets see how to convert the number
         'to text.

         'To convert the number to text, we need to divide the number in to three buckets. Convert
         'these three buckets in to text.

         'The below line of code will convert the numbers in to text 
         '1 = - 19
         '2 - 1 = 20 - 99
         numValues = numValues + 2
         bucket = Mid(tValue, Len(tValue) + 1 - numValues, 2)

         tValue1 = Val(Trim(bucket))

         If tValue1 < 20 Then
            wholeStr = Trim(soFars(tValue1 + 1)) & " " & IIf(soFars(tValue1 + 1) = " ", "", Trim(multiplier(numValues))) & " " & Trim(wholeStr)
         Else
            digit1 = Val(Mid(Trim(bucket), 1, 1))
            digit2 = Val(Mid(Trim(bucket), 2, 1))
            wholeStr = Trim(tens(digit1 - 1)) & " " & Trim(soFars(digit2 + 1)) & " " & IIf(soFars(digit1 + 1) = " " And soFars(digit3 + 1) = " ", "", Trim(multiplier(numValues))) & " " & Trim(wholeStr)
         End If

         If numValues + 1 = 3 Then
            'either Hundred or hundred and later followed by 
            numValues = numValues + 1
            bucket = Mid(tValue, Len(tValue) + 1 - 3, 1)

            digit3 = (Val(Trim(bucket)))
            If Not digit3 = 0 Then
               wholeStr = Trim(soFars(digit3 + 1)) & " Hundred " & wholeStr
            End If
         End If
      Loop
      _NumWordInt = Trim(wholeStr)
      Exit Function
myerror:
      _NumWordInt = Trim(wholeStr)
   End Function

End Module
