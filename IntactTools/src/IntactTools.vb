''' <summary>
''' Each shared member passes its argument unchanged to the matching underscore-prefixed module
''' routine, which does the work: shifting characters by a random two-digit key, storing key:value
''' lines in a text file beside the application, and spelling numbers as Roman numerals or words.
''' </summary>
Public Class IntactTools
   Public Shared Function Encrypt_v1(ByVal strText As String) As String
      Return _Encrypt_v1(strText)
   End Function

   Public Shared Function Decrypt_v1(ByVal strText As String) As String
      Return _Decrypt_v1(strText)
   End Function

   Public Shared Sub AddCoockieEncripted(ByVal strKey As String, ByVal strValue As String)
      _AddCoockieEncripted(strKey, strValue)
   End Sub

   Public Shared Function GetCoockieEncripted(ByVal strKey) As String
      Return _GetCoockieEncripted(strKey)
   End Function

   Shared Function getRomanNumber(ByVal byteNum As Byte) As String
      Return _getRomanNumber(byteNum)
   End Function

   Public Shared Function NumWordInt(ByVal lngNum As Long) As String
      Return _NumWordInt(lngNum)
   End Function

   Public Shared Function NumWord(ByVal dblNum As Double) As String
      Return _NumWord(dblNum)
   End Function
End Class
