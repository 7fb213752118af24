' Shared helpers for ID card generation: two functions translate between field sequence numbers
' and their display text, and four others query the database through ConString for a member type's
' ID prefix, whether a member ID is taken, and a card's size. Each query opens its own connection
' and closes it before returning.
Imports System.Data.OleDb

Module idGenLib

    ''' <summary>
    ''' Maps the three special field names to the reserved codes 201 to 203 and parses anything else
    ''' as a number, e.g. " Photo " gives 201 and "12" gives 12; text that is neither, or a number
    ''' above 255, makes Byte.Parse throw.
    ''' </summary>
    Function GetFieldSeqNo(ByVal strSeqNo As String) As Byte
        Dim strTemp As String
        GetFieldSeqNo = 0

        strTemp = Trim(strSeqNo)
        If strTemp = "Photo" Then
            GetFieldSeqNo = 201
        ElseIf strTemp = "Bar Code" Then
            GetFieldSeqNo = 202
        ElseIf strTemp = "Member ID" Then
            GetFieldSeqNo = 203
        Else
            GetFieldSeqNo = Byte.Parse(strSeqNo)
        End If
    End Function

    ''' <summary>
    ''' Inverse of GetFieldSeqNo: the string is compared numerically with 201 to 203, so "202"
    ''' returns "Bar Code" and "7" comes back unchanged as "7".
    ''' </summary>
    Function GetFieldSeqStr(ByVal byteSeqNo As String) As String
        GetFieldSeqStr = ""

        If byteSeqNo = 201 Then
            GetFieldSeqStr = "Photo"
        ElseIf byteSeqNo = 202 Then
            GetFieldSeqStr = "Bar Code"
        ElseIf byteSeqNo = 203 Then
            GetFieldSeqStr = "Member ID"
        Else
            GetFieldSeqStr = byteSeqNo.ToString
        End If
    End Function

    Function GetIDPrefix(ByVal MemberType As String) As String
        Dim conMember As New OleDbConnection
        conMember.ConnectionString = ConString
        conMember.open()
        Dim cmdSelect As New OleDbCommand("Select IDPrefix From tblMemberType Where MemberType=?", conMember)
        cmdSelect.Parameters.Add(New OleDbParameter("@MemberType", Trim(MemberType)))
        ' ExecuteScalar returns the first column of the first row; with no matching type the
        ' result is Nothing, and any error in the query gives an empty string instead.
        Try
            GetIDPrefix = cmdSelect.ExecuteScalar()
        Catch ex As Exception
            GetIDPrefix = ""
        End Try
        conMember.Close()
    End Function


    Function isExistsID(ByVal MemberType As String, ByVal lngID As Long) As Boolean
        Dim conMember As New OleDbConnection
        conMember.ConnectionString = ConString
        conMember.open()
        Dim cmdSelect As New OleDbCommand("Select MemberID From tblMembers Where MemberType=? And MemberID=?", conMember)
        cmdSelect.Parameters.Add(New OleDbParameter("@MemberType", Trim(MemberType)))
        cmdSelect.Parameters.Add(New OleDbParameter("@MemberID", lngID))
        Dim aryDT As OleDbDataReader
        aryDT = cmdSelect.ExecuteReader()
        ' Only the presence of a row matters; the ID must match within the given type, so the same
        ' number under another type counts as free.
        If aryDT.Read = True Then
            isExistsID = True
        Else
            isExistsID = False
        End If
        conMember.Close()
    End Function
    Function getCardWidth(ByVal CardID As String) As Integer
        Dim conMember As New OleDbConnection
        conMember.ConnectionString = ConString
        conMember.open()
        Dim cmdSelect As New OleDbCommand("Select Width From tblCardSetting Where CardID=?", conMember)
        cmdSelect.Parameters.Add(New OleDbParameter("@CardID", Trim(CardID)))
        Dim aryDT As OleDbDataReader
        aryDT = cmdSelect.ExecuteReader
        ' GetInt32 expects the Width column to be a 32-bit integer; an unknown card ID gives 0.
        If aryDT.Read = True Then
            getCardWidth = aryDT.GetInt32(0)
        Else
            getCardWidth = 0
        End If
        conMember.Close()
    End Function
    Function getCardHeight(ByVal CardID As String) As Integer
        Dim conMember As New OleDbConnection
        conMember.ConnectionString = ConString
        conMember.open()
        Dim cmdSelect As New OleDbCommand("Select Height From tblCardSetting Where CardID=?", conMember)
        cmdSelect.Parameters.Add(New OleDbParameter("@CardID", Trim(CardID)))
        Dim aryDT As OleDbDataReader
        aryDT = cmdSelect.ExecuteReader
        ' Same lookup as getCardWidth on the Height column, again returning 0 for an unknown card.
        If aryDT.Read = True Then
            getCardHeight = aryDT.GetInt32(0)
        Else
            getCardHeight = 0
        End If
        conMember.Close()
    End Function
End Module
