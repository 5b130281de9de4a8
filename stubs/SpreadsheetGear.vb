' Stand-in for the SpreadsheetGear spreadsheet library, which is not served here: only the members
' the import forms call. Reading the workbook is handed on to EPPlus 4.5.3.3.
Imports OfficeOpenXml

Namespace SpreadsheetGear
    Public Class Factory
        Public Shared Function GetWorkbook() As IWorkbook
            ' A new ExcelPackage holds no worksheet, unlike SpreadsheetGear, whose GetWorkbook()
            ' gives one worksheet.
            Return New IWorkbook(New ExcelPackage())
        End Function

        Public Shared Function GetWorkbook(ByVal fileName As String) As IWorkbook
            Return New IWorkbook(New ExcelPackage(New System.IO.FileInfo(fileName)))
        End Function
    End Class

    Public Class IWorkbook
        Private ReadOnly _package As ExcelPackage

        Friend Sub New(ByVal package As ExcelPackage)
            _package = package
        End Sub

        Public ReadOnly Property Sheets As ISheets
            Get
                Return New ISheets(_package.Workbook.Worksheets.ToList())
            End Get
        End Property

        ' One table a sheet, named after it; the first row gives the column names and every cell
        ' arrives as text (its displayed text with FormattedText).
        Public Function GetDataSet(ByVal flags As Data.GetDataFlags) As DataSet
            Dim result As New DataSet
            For Each sheet As ExcelWorksheet In _package.Workbook.Worksheets
                Dim table As DataTable = result.Tables.Add(sheet.Name)
                If sheet.Dimension Is Nothing Then Continue For
                Dim first As ExcelCellAddress = sheet.Dimension.Start, last As ExcelCellAddress = sheet.Dimension.End
                For c As Integer = first.Column To last.Column
                    Dim header As String = sheet.Cells(first.Row, c).Text
                    ' Every column is String and AllText goes unread, unlike SpreadsheetGear,
                    ' which types columns from cell values unless AllText is given.
                    table.Columns.Add(If(header.Length = 0 OrElse table.Columns.Contains(header), "Column" & c, header), GetType(String))
                Next
                For r As Integer = first.Row + 1 To last.Row
                    Dim row As DataRow = table.NewRow()
                    For c As Integer = first.Column To last.Column
                        Dim cell As ExcelRange = sheet.Cells(r, c)
                        row(c - first.Column) = If((flags And Data.GetDataFlags.FormattedText) <> 0, cell.Text, Convert.ToString(cell.Value))
                    Next
                    table.Rows.Add(row)
                Next
            Next
            Return result
        End Function
    End Class

    Public Class ISheets
        Private ReadOnly _sheets As List(Of ExcelWorksheet)

        Friend Sub New(ByVal sheets As List(Of ExcelWorksheet))
            _sheets = sheets
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _sheets.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ExcelWorksheet
            Get
                Return _sheets(index)
            End Get
        End Property
    End Class
End Namespace

Namespace SpreadsheetGear.Data
    <Flags>
    Public Enum GetDataFlags
        FormattedText = 1
        AllText = 2
    End Enum
End Namespace
