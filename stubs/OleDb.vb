' Stand-in for SQL Server reached through System.Data.OleDb, which Mono does not implement.
' These classes keep the OleDb names and the members that idGen calls, and hand the work on to
' SQLite (Mono.Data.Sqlite) with the same positional ? parameters. The connection string's Data
' Source names the database file. SQL Server's BACKUP DATABASE ... TO DISK = ? is carried out
' with SQLite's VACUUM INTO. Readers load their rows at once, so no statement stays open.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Connection As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String

        Public Sub Open()
            Connection = New SqliteConnection(ConnectionString)
            Connection.Open()
        End Sub

        Public Sub Close()
            If Connection IsNot Nothing Then Connection.Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Connection.BeginTransaction())
        End Function
    End Class

    Public Class OleDbTransaction
        Private ReadOnly Transaction As SqliteTransaction

        Friend Sub New(ByVal transaction As SqliteTransaction)
            Me.Transaction = transaction
        End Sub

        Public Sub Commit()
            Transaction.Commit()
        End Sub

        Public Sub Rollback()
            Transaction.Rollback()
        End Sub
    End Class

    Public Class OleDbParameter
        Public ParameterName As String
        Public Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)
    End Class

    Public Class OleDbCommand
        Private ReadOnly CommandText As String
        Private ReadOnly Connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection
        ''' <summary>
        ''' Prepare never reads this field, so a command runs the same with or without it, unlike
        ''' OleDb, which throws when a command on a connection with a pending transaction has no
        ''' Transaction set.
        ''' </summary>
        Public Transaction As OleDbTransaction

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Private Function Prepare() As SqliteCommand
            Dim sql As String = CommandText
            If Text.RegularExpressions.Regex.IsMatch(sql, "^\s*BACKUP\s+DATABASE\s", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                ' WITH INIT overwrites the backup file, as SQL Server does.
                If sql.ToUpperInvariant().Contains("WITH INIT") Then IO.File.Delete(CStr(Parameters(0).Value))
                sql = "VACUUM INTO ?"
            End If
            Dim cmd As New SqliteCommand(sql, Connection.Connection)
            For Each p As OleDbParameter In Parameters
                cmd.Parameters.Add(New SqliteParameter With {.Value = p.Value})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = Prepare()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = Prepare()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Using cmd As SqliteCommand = Prepare(), reader As SqliteDataReader = cmd.ExecuteReader()
                Return New OleDbDataReader(reader)
            End Using
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Names As New List(Of String)
        Private ReadOnly Rows As New List(Of Object())
        Private Current As Integer = -1

        Friend Sub New(ByVal reader As SqliteDataReader)
            For i As Integer = 0 To reader.FieldCount - 1
                Names.Add(reader.GetName(i))
            Next
            Do While reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                reader.GetValues(values)
                Rows.Add(values)
            Loop
        End Sub

        Public Function Read() As Boolean
            Current += 1
            Return Current < Rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Rows(Current)(Names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property

        Public Sub Close()
            ' Read after Close just returns False here, while the OleDb reader throws once it is
            ' closed.
            Rows.Clear()
        End Sub

        Public Function GetValue(ByVal i As Integer) As Object
            Return Rows(Current)(i)
        End Function

        ' Each typed getter takes only a column of its own type, as the OleDb reader does.
        Public Function GetString(ByVal i As Integer) As String
            Return DirectCast(Rows(Current)(i), String)
        End Function

        Public Function GetByte(ByVal i As Integer) As Byte
            Return DirectCast(Rows(Current)(i), Byte)
        End Function

        Public Function GetInt16(ByVal i As Integer) As Short
            Return DirectCast(Rows(Current)(i), Short)
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer
            Return DirectCast(Rows(Current)(i), Integer)
        End Function

        Public Function GetInt64(ByVal i As Integer) As Long
            Return DirectCast(Rows(Current)(i), Long)
        End Function

        Public Function GetDouble(ByVal i As Integer) As Double
            Return DirectCast(Rows(Current)(i), Double)
        End Function

        Public Function GetDateTime(ByVal i As Integer) As Date
            Return DirectCast(Rows(Current)(i), Date)
        End Function
    End Class

End Namespace
