' Stand-in for the MSFlexGrid ActiveX control (AxMSFlexGridLib), which needs COM. A small grid on
' a DataGridView with the members that frmMemberType and CommonLibrary call. As in the FlexGrid,
' row 0 is the header row and counts in Rows, and column widths are in twips.
Namespace AxMSFlexGridLib

    Public Class DMSFlexGridEvents_KeyPressEvent
        Public keyAscii As Short

        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    ''' <summary>
    ''' A DataGridView that, as the FlexGrid, stays on its row at Enter and only passes the key on.
    ''' </summary>
    Friend Class GridView
        Inherits DataGridView

        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            Return e.KeyCode <> Keys.Enter AndAlso MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

    Public Class AxMSFlexGrid
        Inherits UserControl
        Implements ComponentModel.ISupportInitialize

        Private ReadOnly View As New GridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .ColumnCount = 2, .RowCount = 1}
        Private intRow As Integer = 1
        Private intCol As Integer

        Public Property OcxState As AxHost.State
        Public Property ColSel As Integer

        Public Event KeyPressEvent(ByVal sender As Object, ByVal e As DMSFlexGridEvents_KeyPressEvent)

        Public Sub New()
            Controls.Add(View)
            AddHandler View.KeyPress, Sub(sender, e) RaiseEvent KeyPressEvent(Me, New DMSFlexGridEvents_KeyPressEvent(AscW(e.KeyChar)))
            AddHandler View.CurrentCellChanged, Sub(sender, e) If View.CurrentCell IsNot Nothing Then intRow = View.CurrentCell.RowIndex + 1
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property Rows As Integer
            Get
                Return View.RowCount + 1
            End Get
            Set(ByVal value As Integer)
                View.RowCount = value - 1
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return View.ColumnCount
            End Get
            Set(ByVal value As Integer)
                View.ColumnCount = value
            End Set
        End Property

        Public Property Row As Integer
            Get
                Return intRow
            End Get
            Set(ByVal value As Integer)
                intRow = value
                View.ClearSelection()
                If value > 0 Then
                    ' The keys and clicks in the grid move on from the current row, as in the FlexGrid.
                    View.CurrentCell = View.Rows(value - 1).Cells(View.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
                    View.Rows(value - 1).Selected = True
                End If
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return intCol
            End Get
            Set(ByVal value As Integer)
                intCol = value
            End Set
        End Property

        Public Property ColWidth(ByVal index As Integer) As Integer
            Get
                Return If(View.Columns(index).Visible, View.Columns(index).Width * 15, 0)
            End Get
            Set(ByVal value As Integer)
                View.Columns(index).Visible = value > 0
                If value > 0 Then View.Columns(index).Width = value \ 15
            End Set
        End Property

        Public Property TextMatrix(ByVal rowIndex As Integer, ByVal colIndex As Integer) As String
            Get
                If rowIndex = 0 Then Return View.Columns(colIndex).HeaderText
                Return If(CStr(View.Rows(rowIndex - 1).Cells(colIndex).Value), "")
            End Get
            Set(ByVal value As String)
                If rowIndex = 0 Then
                    View.Columns(colIndex).HeaderText = value
                Else
                    View.Rows(rowIndex - 1).Cells(colIndex).Value = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The text of the current cell.
        ''' </summary>
        Public Overrides Property Text As String
            Get
                Return TextMatrix(intRow, intCol)
            End Get
            Set(ByVal value As String)
                TextMatrix(intRow, intCol) = value
            End Set
        End Property

        ''' <summary>
        ''' Column headers between "|"; a leading "&lt;" aligns the column to the left.
        ''' </summary>
        Public WriteOnly Property FormatString As String
            Set(ByVal value As String)
                Dim strHeads() As String = value.Split("|"c)
                Cols = strHeads.Length
                For i As Integer = 0 To strHeads.Length - 1
                    If strHeads(i).StartsWith("<") Then View.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    TextMatrix(0, i) = strHeads(i).TrimStart("<"c)
                Next
            End Set
        End Property

        ''' <summary>
        ''' Empties every cell, headers too, and keeps the size.
        ''' </summary>
        Public Sub Clear()
            For i As Integer = 0 To Cols - 1
                View.Columns(i).HeaderText = ""
                For Each r As DataGridViewRow In View.Rows
                    r.Cells(i).Value = Nothing
                Next
            Next
        End Sub
    End Class

End Namespace
