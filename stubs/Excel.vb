' Stand-in for Excel automation (Excel.Application), which needs COM. It reads the first sheet of
' an .xlsx or .xls workbook through the ExcelDataReader package, with the members that
' frmImportData calls. An empty cell's Value is Nothing.
Imports ExcelDataReader

Namespace Excel

    Public Class Application
        Public ReadOnly Workbooks As Workbooks
        ''' <summary>
        ''' The cells of the active sheet: the first sheet of the workbook opened last.
        ''' </summary>
        Public Cells As Range

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly App As Application

        Friend Sub New(ByVal app As Application)
            Me.App = app
        End Sub

        Public Sub Open(ByVal Filename As String)
            Dim lstRows As New List(Of Object())
            Using stmFile As IO.Stream = IO.File.OpenRead(Filename), rdrBook As IExcelDataReader = ExcelReaderFactory.CreateReader(stmFile)
                Do While rdrBook.Read()
                    Dim values(rdrBook.FieldCount - 1) As Object
                    rdrBook.GetValues(values)
                    lstRows.Add(values)
                Loop
            End Using
            App.Cells = New Range(lstRows, 0, 0)
        End Sub

        Public Sub Close()
            App.Cells = Nothing
        End Sub
    End Class

    Public Class Range
        Private ReadOnly Rows As List(Of Object())
        Private ReadOnly RowIndex As Integer
        Private ReadOnly ColIndex As Integer

        Friend Sub New(ByVal rows As List(Of Object()), ByVal rowIndex As Integer, ByVal colIndex As Integer)
            Me.Rows = rows
            Me.RowIndex = rowIndex
            Me.ColIndex = colIndex
        End Sub

        ''' <summary>
        ''' The cell at an address such as "B12".
        ''' </summary>
        Public Function Range(ByVal Cell As String) As Range
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Cell.ToUpperInvariant(), "^([A-Z]+)([0-9]+)$")
            Dim intCol As Integer = 0
            For Each c As Char In m.Groups(1).Value
                intCol = intCol * 26 + AscW(c) - AscW("A"c) + 1
            Next
            Return New Range(Rows, CInt(m.Groups(2).Value) - 1, intCol - 1)
        End Function

        Public ReadOnly Property Value As Object
            Get
                If RowIndex >= Rows.Count OrElse ColIndex >= Rows(RowIndex).Length OrElse IsDBNull(Rows(RowIndex)(ColIndex)) Then Return Nothing
                Return Rows(RowIndex)(ColIndex)
            End Get
        End Property
    End Class

End Namespace
