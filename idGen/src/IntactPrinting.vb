' Keeps page settings for each named document in the IntactPageSetupEnvironment table and wires
' them into a PrintDocument and its three standard dialogs. The constructor seeds letter-size
' defaults and lets RestoreEnvironment replace them with any stored row keyed by the document
' name. It then copies the result onto the document's DefaultPageSettings and attaches page setup,
' preview and print dialogs to that same document. ShowPageSetupDialog reads back what the user
' chose and writes it to the table through SaveEnvironment, so the next instance built with the
' same name starts from those values.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Module IntactPrinting
    Public Class IntactPrinterSetup
        ''' <summary>
        ''' Key of the stored settings row; both database methods use its trimmed value, so names
        ''' that differ only by surrounding spaces share one row.
        ''' </summary>
        Public SetupFor As String

        ''' <summary>
        ''' Paper size in hundredths of an inch, the unit PaperSize uses; held as fields so the
        ''' constructor, the setup dialog and SaveEnvironment all work on the same values.
        ''' </summary>
        Private PageWidth As Integer
        Private PageHeight As Integer
        Private PaperKind As Integer
        Private Landscape As Boolean
        ''' <summary>
        ''' Margins, also in hundredths of an inch; they are Double here but are assigned to the
        ''' Integer properties of the document's Margins.
        ''' </summary>
        Private MarginLeft As Double
        Private MarginRight As Double
        Private MarginTop As Double
        Private MarginButtom As Double

        Private PGSetupDialog As PageSetupDialog
        Private PrnPreviewDialog As PrintPreviewDialog
        Private PrnDialog As PrintDialog

        ''' <summary>
        ''' PrnDocument must be the document the caller will print; every dialog built here points
        ''' at it, so later page setup changes land on that object.
        ''' </summary>
        Public Sub New(ByVal DocumentName As String, ByRef PrnDocument As PrintDocument)
            Dim borderDoc As New PaperSize
            SetupFor = DocumentName
            ' Defaults used when no row exists for the name: 850 by 1100 hundredths is 8.5 by 11
            ' inches, RawKind 1 is the Letter kind, with half-inch side margins and one-inch top
            ' and bottom margins.
            PageWidth = 850
            PageHeight = 1100
            PaperKind = 1
            Landscape = False
            MarginLeft = 50
            MarginRight = 50
            MarginTop = 100
            MarginButtom = 100
            ' Must run after the defaults and before the PaperSize is built, because it replaces
            ' the fields only when a stored row is found.
            RestoreEnvironment(SetupFor)
            'Set printing settings
            borderDoc.RawKind = PaperKind
            borderDoc.Width = PageWidth
            borderDoc.Height = PageHeight
            ' Settings go onto DefaultPageSettings, which the page setup dialog edits and which
            ' each previewed or printed page starts from.
            PrnDocument.DefaultPageSettings.PaperSize = borderDoc
            PrnDocument.DefaultPageSettings.Landscape = Landscape
            PrnDocument.DefaultPageSettings.Margins.Left = MarginLeft
            PrnDocument.DefaultPageSettings.Margins.Top = MarginTop
            PrnDocument.DefaultPageSettings.Margins.Right = MarginRight
            PrnDocument.DefaultPageSettings.Margins.Bottom = MarginButtom
            'Build components
            PGSetupDialog = New PageSetupDialog
            PGSetupDialog.Document = PrnDocument
            PGSetupDialog.AllowMargins = True
            PGSetupDialog.AllowOrientation = True
            PGSetupDialog.AllowPaper = True
            PGSetupDialog.AllowPrinter = True
            PrnPreviewDialog = New PrintPreviewDialog
            PrnPreviewDialog.Document = PrnDocument
            PrnDialog = New PrintDialog
            PrnDialog.Document = PrnDocument
            PrnDialog.AllowCurrentPage = True
            PrnDialog.AllowPrintToFile = True
            PrnDialog.AllowSelection = True
            PrnDialog.AllowSomePages = True
        End Sub
        ''' <summary>
        ''' Loads the row matching the trimmed SetupFor field. The column types must match the
        ''' readers used: 16-bit integers for size and kind, a byte for Landscape and doubles for
        ''' margins, or the Get calls throw. With no matching row every field keeps its default.
        ''' </summary>
        Private Sub RestoreEnvironment(ByVal strSetupFor As String)
            Dim conDatabase As New OleDbConnection
            Dim cmdDatabase As OleDbCommand
            Dim dtrDatabase As OleDbDataReader
            conDatabase.ConnectionString = ConString
            conDatabase.Open()
            cmdDatabase = New OleDbCommand("Select PaperWidth,PaperHeight,PaperKind,Landscape,MargineLeft,MargineRight,MargineTop,MargineButtom From IntactPageSetupEnvironment Where SetupFor=?", conDatabase)
            cmdDatabase.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
            dtrDatabase = cmdDatabase.ExecuteReader
            If dtrDatabase.Read Then
                SetupFor = strSetupFor
                PageWidth = dtrDatabase.GetInt16(0)
                PageHeight = dtrDatabase.GetInt16(1)
                PaperKind = dtrDatabase.GetInt16(2)
                ' Landscape is true only for the stored value 1; 0 or 2 both give portrait.
                Landscape = IIf(dtrDatabase.GetByte(3) = 1, True, False)
                MarginLeft = dtrDatabase.GetDouble(4)
                MarginRight = dtrDatabase.GetDouble(5)
                MarginTop = dtrDatabase.GetDouble(6)
                MarginButtom = dtrDatabase.GetDouble(7)
            End If
            conDatabase.Close()
        End Sub
        Private Sub SaveEnvironment()
            Dim conDatabase As New OleDbConnection
            Dim cmdDatabase As OleDbCommand
            Dim bUpdating As Boolean
            Dim trDatabase As OleDbTransaction
            conDatabase.ConnectionString = ConString
            conDatabase.open()
            ' Chooses insert or update from whether a row with this trimmed key already exists, so
            ' each key keeps a single row.
            If IsExistStrValue("IntactPageSetupEnvironment", "SetupFor", Trim(SetupFor)) = True Then
                bUpdating = True
            Else
                bUpdating = False
            End If
            trDatabase = conDatabase.BeginTransaction
            Try
                If bUpdating = False Then
                    'Adding new
                    cmdDatabase = New OleDbCommand("Insert Into IntactPageSetupEnvironment(SetupFor,PaperWidth,PaperHeight,PaperKind,Landscape,MargineLeft,MargineRight,MargineTop,MargineButtom) Values(?,?,?,?,?,?,?,?,?)", conDatabase)
                    ' OleDb binds ? markers by position, not by name, so the order of these Add
                    ' calls must follow the column list exactly.
                    cmdDatabase.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@PaperWidth", PageWidth))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@PaperHeight", PageHeight))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@PaperKind", PaperKind))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@Landscape", IIf(Landscape, 1, 0)))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@MargineLeft", MarginLeft))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@MargineRight", MarginRight))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@MargineTop", MarginTop))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@MargineButtom", MarginButtom))
                Else
                    'Updating existing
                    cmdDatabase = New OleDbCommand("Update IntactPageSetupEnvironment Set PaperWidth=?, PaperHeight=?, PaperKind=?, Landscape=?, MargineLeft=?, MargineRight=?, MargineTop=?, MargineButtom=?  Where SetupFor=?", conDatabase)
                    ' Same positional rule; SetupFor is added last because its ? sits in the Where
                    ' clause after the eight Set values.
                    cmdDatabase.Parameters.Add(New OleDbParameter("@PaperWidth", PageWidth))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@PaperHeight", PageHeight))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@PaperKind", PaperKind))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@Landscape", IIf(Landscape, 1, 0)))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@MargineLeft", MarginLeft))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@MargineRight", MarginRight))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@MargineTop", MarginTop))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@MargineButtom", MarginButtom))
                    cmdDatabase.Parameters.Add(New OleDbParameter("@SetupFor", Trim(SetupFor)))
                End If
                ' We must link the transaction to the command object
                cmdDatabase.Transaction = trDatabase
                cmdDatabase.ExecuteNonQuery()
                trDatabase.Commit()
            Catch ex As Exception
                ' On any failure the user sees the provider message and a general notice, and the
                ' rollback keeps partial work out of the table; the fields and the document still
                ' hold the new values.
                MsgBox(ex.Message)
                MsgBox("Database Updation Error. Transaction Not Saved.", MsgBoxStyle.Critical)
                trDatabase.Rollback()
            End Try
            conDatabase.close()
        End Sub

        Public Sub ShowPageSetupDialog()
            ' Because its Document is set, the dialog edits PrnDocument's settings directly; only
            ' on OK are the chosen values copied into the fields and stored.
            If PGSetupDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                'Get new settings
                PageWidth = PGSetupDialog.PageSettings.PaperSize.Width
                PageHeight = PGSetupDialog.PageSettings.PaperSize.Height
                PaperKind = PGSetupDialog.PageSettings.PaperSize.Kind
                Landscape = PGSetupDialog.PageSettings.Landscape
                MarginLeft = PGSetupDialog.PageSettings.Margins.Left
                MarginRight = PGSetupDialog.PageSettings.Margins.Right
                MarginTop = PGSetupDialog.PageSettings.Margins.Top
                MarginButtom = PGSetupDialog.PageSettings.Margins.Bottom
                'Save Environments
                SaveEnvironment()
            End If
        End Sub
        Public Sub ShowPrintPreviewDialog()
            ' Shows pages as the document renders them with its current settings; nothing is saved
            ' here.
            PrnPreviewDialog.ShowDialog()
        End Sub
        Public Sub ShowPrintDialog()
            ' Prints only when the user confirms; printer and page range chosen in the dialog
            ' reach the print through the shared document's PrinterSettings.
            If PrnDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrnDialog.Document.Print()
            End If
        End Sub

    End Class

    End Module
