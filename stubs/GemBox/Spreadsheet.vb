' Stand-in for GemBox.Spreadsheet (ExcelFile, ExcelWorksheet, ExcelCell, SpreadsheetInfo, SaveOptions,
' XlsxLoadOptions): .xlsx workbooks read and written through ClosedXML, cells addressed from 0.
Imports System.IO
Imports ClosedXML.Excel
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

Namespace GemBox.Spreadsheet
    Public NotInheritable Class SpreadsheetInfo
        Private Shared _licenseKey As String

        ''' <summary>
        ''' The key is only stored and nothing checks it, so none of the free-mode limits of GemBox
        ''' apply.
        ''' </summary>
        Public Shared Sub SetLicense(key As String)
            _licenseKey = key
        End Sub
    End Class

    Public Enum SaveOptions
        XlsxDefault
    End Enum

    Public Class XlsxLoadOptions
    End Class

    Public Class ExcelFile
        Private ReadOnly _book As XLWorkbook

        Public ReadOnly Property Worksheets As ExcelWorksheetCollection

        Public Sub New()
            Me.New(New XLWorkbook())
        End Sub

        Private Sub New(book As XLWorkbook)
            _book = book
            Worksheets = New ExcelWorksheetCollection(book)
        End Sub

        ''' <summary>
        ''' Always reads the file as .xlsx through ClosedXML, whatever its extension, where GemBox
        ''' picks the format from the extension.
        ''' </summary>
        Public Shared Function Load(path As String) As ExcelFile
            Using f = File.OpenRead(path)
                Return Load(f, Nothing)
            End Using
        End Function

        ''' <summary>
        ''' The options are ignored.
        ''' </summary>
        Public Shared Function Load(path As String, options As XlsxLoadOptions) As ExcelFile
            Return Load(path)
        End Function

        ''' <summary>ClosedXML drops the number of an untyped cell (&lt;c&gt;&lt;v&gt;0.5&lt;/v&gt;&lt;/c&gt;) of a workbook
        ''' without a styles part, which GemBox reads: such a workbook gets a plain styles part first.</summary>
        Public Shared Function Load(stream As Stream, options As XlsxLoadOptions) As ExcelFile
            Dim ms As New MemoryStream
            stream.CopyTo(ms)
            Using doc = SpreadsheetDocument.Open(ms, True)
                If doc.WorkbookPart.WorkbookStylesPart Is Nothing Then doc.WorkbookPart.AddNewPart(Of WorkbookStylesPart)().Stylesheet = New Stylesheet(New CellFormats(New CellFormat With {.NumberFormatId = 0UI}))
            End Using
            ms.Position = 0
            Return New ExcelFile(New XLWorkbook(ms))
        End Function

        ''' <summary>
        ''' Always writes .xlsx through ClosedXML, where GemBox chooses the output format from the
        ''' path's extension.
        ''' </summary>
        Public Sub Save(path As String)
            _book.SaveAs(path)
        End Sub

        Public Sub Save(path As String, options As SaveOptions)
            Save(path)
        End Sub
    End Class

    Public Class ExcelWorksheetCollection
        Private ReadOnly _book As XLWorkbook
        Private ReadOnly _sheets As New List(Of ExcelWorksheet)

        Friend Sub New(book As XLWorkbook)
            _book = book
            For Each ws In book.Worksheets
                _sheets.Add(New ExcelWorksheet(ws))
            Next
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ExcelWorksheet
            Get
                Return _sheets(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As ExcelWorksheet
            Get
                Return _sheets.Find(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function Add(name As String) As ExcelWorksheet
            Dim ws As New ExcelWorksheet(_book.Worksheets.Add(name))
            _sheets.Add(ws)
            Return ws
        End Function

        Public Function Contains(name As String) As Boolean
            Return Item(name) IsNot Nothing
        End Function
    End Class

    ''' <summary>A sheet; its row and column counts run to the last row and column used or written.</summary>
    Public Class ExcelWorksheet
        Friend ReadOnly Sheet As IXLWorksheet
        Friend RowCount, ColumnCount As Integer

        Public ReadOnly Property Cells As CellRange
        Public ReadOnly Property Rows As ExcelRowCollection
        Public ReadOnly Property Columns As ExcelColumnCollection

        Friend Sub New(ws As IXLWorksheet)
            Sheet = ws
            RowCount = If(ws.LastRowUsed(XLCellsUsedOptions.All)?.RowNumber(), 0)
            ColumnCount = If(ws.LastColumnUsed(XLCellsUsedOptions.All)?.ColumnNumber(), 0)
            Cells = New CellRange(Me)
            Rows = New ExcelRowCollection(Me)
            Columns = New ExcelColumnCollection(Me)
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Sheet.Name
            End Get
        End Property
    End Class

    Public Class CellRange
        Private ReadOnly _ws As ExcelWorksheet

        Friend Sub New(ws As ExcelWorksheet)
            _ws = ws
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As ExcelCell
            Get
                Return New ExcelCell(_ws, row, column)
            End Get
        End Property
    End Class

    Public Class ExcelRowCollection
        Private ReadOnly _ws As ExcelWorksheet

        Friend Sub New(ws As ExcelWorksheet)
            _ws = ws
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _ws.RowCount
            End Get
        End Property
    End Class

    Public Class ExcelColumnCollection
        Private ReadOnly _ws As ExcelWorksheet

        Friend Sub New(ws As ExcelWorksheet)
            _ws = ws
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _ws.ColumnCount
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ExcelColumn
            Get
                Return New ExcelColumn(_ws.Sheet.Column(index + 1))
            End Get
        End Property
    End Class

    Public Class ExcelColumn
        Private ReadOnly _col As IXLColumn

        Friend Sub New(col As IXLColumn)
            _col = col
        End Sub

        Public Sub AutoFit()
            _col.AdjustToContents()
        End Sub
    End Class

    Public Class ExcelCell
        Private ReadOnly _ws As ExcelWorksheet
        Private ReadOnly _row, _col As Integer

        Friend Sub New(ws As ExcelWorksheet, row As Integer, column As Integer)
            _ws = ws : _row = row : _col = column
        End Sub

        ''' <summary>Nothing for an empty cell, else a String, Double, Boolean or Date.</summary>
        Public Property Value As Object
            Get
                Dim c = _ws.Sheet.Cell(_row + 1, _col + 1)
                If c.IsEmpty() Then Return Nothing
                Return c.Value
            End Get
            Set(value As Object)
                Dim c = _ws.Sheet.Cell(_row + 1, _col + 1)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    c.Clear(XLClearOptions.Contents)
                ElseIf TypeOf value Is String Then
                    c.SetValue(CStr(value))
                    c.DataType = XLDataType.Text
                Else
                    c.Value = value
                End If
                _ws.RowCount = Math.Max(_ws.RowCount, _row + 1)
                _ws.ColumnCount = Math.Max(_ws.ColumnCount, _col + 1)
            End Set
        End Property
    End Class
End Namespace
