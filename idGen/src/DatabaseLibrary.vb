Imports System.Data.OleDb

Module DatabaseLibrary
    ''' <summary>
    ''' Connection string of the idGen database, from the ConString setting in idGen.exe.config.
    ''' </summary>
    Public ConString As String = My.Settings.ConString
    ''' <summary>
    ''' The connection that MDIParent1 opens at start for the environment values and the login.
    ''' </summary>
    Public G__CONNECTION As OleDbConnection

    Public Function OpenConnection() As Boolean
        G__CONNECTION = New OleDbConnection(ConString)
        Try
            G__CONNECTION.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The rights of the logged-in user on one service (101 to 108), each "Y" or "N". ADMIN, the
    ''' super user, has every right.
    ''' </summary>
    Public Class PermissionOnCCC
        Public AddNew As String = "N"
        Public Modify As String = "N"
        Public Delete As String = "N"
        Public Display As String = "N"
        Public Print As String = "N"

        Public Sub New(ByVal ServiceCode As Integer)
            If Trim(G__CURRENT_UID) = "ADMIN" Then
                AddNew = "Y" : Modify = "Y" : Delete = "Y" : Display = "Y" : Print = "Y"
                Exit Sub
            End If
            Dim conRights As New OleDbConnection(ConString)
            conRights.Open()
            Dim cmdRights As New OleDbCommand("Select IsAddNew,IsModify,IsDelete,IsDisplay,IsPrint From tblUserRights Where UserID=? And ServiceCode=?", conRights)
            cmdRights.Parameters.Add(New OleDbParameter("@UserID", Trim(G__CURRENT_UID)))
            cmdRights.Parameters.Add(New OleDbParameter("@ServiceCode", ServiceCode))
            Dim dtrRights As OleDbDataReader = cmdRights.ExecuteReader()
            If dtrRights.Read() Then
                AddNew = dtrRights.GetString(0)
                Modify = dtrRights.GetString(1)
                Delete = dtrRights.GetString(2)
                Display = dtrRights.GetString(3)
                Print = dtrRights.GetString(4)
            End If
            conRights.Close()
        End Sub
    End Class

    ''' <summary>
    ''' True when the user has at least one right on the service.
    ''' </summary>
    Public Function CheckAuthentication(ByVal ServiceCode As Integer, ByVal UserID As String) As Boolean
        Dim conRights As New OleDbConnection(ConString)
        conRights.Open()
        Dim cmdRights As New OleDbCommand("Select Count(*) From tblUserRights Where UserID=? And ServiceCode=? And 'Y' In (IsAddNew,IsModify,IsDelete,IsDisplay,IsPrint)", conRights)
        cmdRights.Parameters.Add(New OleDbParameter("@UserID", Trim(UserID)))
        cmdRights.Parameters.Add(New OleDbParameter("@ServiceCode", ServiceCode))
        CheckAuthentication = cmdRights.ExecuteScalar() > 0
        conRights.Close()
    End Function

    ''' <summary>
    ''' True when a row of the table meets the condition, which is SQL text written by the caller.
    ''' </summary>
    Public Function IsAnyRecord(ByVal TableName As String, ByVal Condition As String) As Boolean
        Dim conRecord As New OleDbConnection(ConString)
        conRecord.Open()
        Dim cmdRecord As New OleDbCommand("Select Count(*) From " & TableName & " Where " & Condition, conRecord)
        IsAnyRecord = cmdRecord.ExecuteScalar() > 0
        conRecord.Close()
    End Function

    Public Function IsExistStrValue(ByVal TableName As String, ByVal FieldName As String, ByVal Value As String) As Boolean
        Dim conRecord As New OleDbConnection(ConString)
        conRecord.Open()
        Dim cmdRecord As New OleDbCommand("Select Count(*) From " & TableName & " Where " & FieldName & "=?", conRecord)
        cmdRecord.Parameters.Add(New OleDbParameter("@" & FieldName, Value))
        IsExistStrValue = cmdRecord.ExecuteScalar() > 0
        conRecord.Close()
    End Function
End Module
