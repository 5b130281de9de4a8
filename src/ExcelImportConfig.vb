Imports System.Data.SqlClient

''' <summary>
''' The saved settings of a spreadsheet import: the book and template it belongs to, the sheet, and
''' for each source column whether it is included, its target name, type and position. One row of
''' EXCEL_IMPORT_CNF (ExcelImport.sql) a template; the column arrays are kept comma-separated.
''' </summary>
Public Class CLS_EXCEL_IMPORT_CNF
    Public BookName As String = String.Empty
    Public bookCode As Integer
    Public templateCode As Integer
    Public lastFileImported As String = String.Empty
    Public lastImportDate As Date
    Public WorkSheetName As String = String.Empty
    Public ColumnCode() As Integer = New Integer() {}
    Public ColumnName() As String = New String() {}
    Public ColumnType() As String = New String() {}
    Public IncludeColumn() As String = New String() {}

    Public Sub New()
    End Sub

    ''' <summary>Loads the settings saved for the template; a template with none keeps the empty ones.</summary>
    Public Sub New(ByVal templateCode As Integer)
        Me.templateCode = templateCode
        Dim table As DataTable = RunQuery("SELECT * FROM EXCEL_IMPORT_CNF WHERE TemplateCode = @TemplateCode", templateCode)
        If table.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = table.Rows(0)
        BookName = row("BookName").ToString()
        bookCode = CInt(row("BookCode"))
        lastFileImported = row("LastFileImported").ToString()
        lastImportDate = CDate(row("LastImportDate"))
        WorkSheetName = row("WorkSheetName").ToString()
        ColumnCode = Array.ConvertAll(SplitList(row("ColumnCode")), Function(code) CInt(code))
        ColumnName = SplitList(row("ColumnName"))
        ColumnType = SplitList(row("ColumnType"))
        IncludeColumn = SplitList(row("IncludeColumn"))
    End Sub

    Public Sub New(ByVal bookCode As Integer, ByVal templateCode As Integer, ByVal bookName As String)
        Me.bookCode = bookCode
        Me.templateCode = templateCode
        Me.BookName = bookName
    End Sub

    ''' <summary>Replaces the template's saved settings with these.</summary>
    Public Sub saveConf()
        RunQuery("DELETE FROM EXCEL_IMPORT_CNF WHERE TemplateCode = @TemplateCode; " &
                 "INSERT INTO EXCEL_IMPORT_CNF (TemplateCode, BookCode, BookName, LastFileImported, LastImportDate, WorkSheetName, ColumnCode, ColumnName, ColumnType, IncludeColumn) " &
                 "VALUES (@TemplateCode, @BookCode, @BookName, @LastFileImported, @LastImportDate, @WorkSheetName, @ColumnCode, @ColumnName, @ColumnType, @IncludeColumn)",
                 templateCode, bookCode, BookName, lastFileImported, lastImportDate, WorkSheetName,
                 String.Join(",", ColumnCode), String.Join(",", ColumnName), String.Join(",", ColumnType), String.Join(",", IncludeColumn))
    End Sub

    Private Shared Function SplitList(ByVal value As Object) As String()
        If value.ToString().Length = 0 Then Return New String() {}
        Return value.ToString().Split(","c)
    End Function

    ''' <summary>Runs the SQL with its @-named parameters bound in order to the values given.</summary>
    Friend Shared Function RunQuery(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Dim table As New DataTable
        Using cmd As New SqlCommand(sql, New SqlConnection(NASA.PROCNASA.GLOBAL.CONFIG.SystemConnectionString))
            Dim names As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(sql, "@\w+")
            For Each name As String In names.Cast(Of System.Text.RegularExpressions.Match)().Select(Function(m) m.Value).Distinct()
                cmd.Parameters.AddWithValue(name, values(cmd.Parameters.Count))
            Next
            Using adapter As New SqlDataAdapter(cmd)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function
End Class

''' <summary>
''' The lists the import forms offer for lookup: the books and the templates in use. Besides the
''' columns shown, a chosen row gives its caller the book's name and code (CAMPOS, ID), the
''' template's text (DEFAULT_VALUE) and code (ID1).
''' </summary>
Public Class CLS_EXCEL_IMPORT_LIST
    Public Shared Function getAllBookList() As DataTable
        Return CLS_EXCEL_IMPORT_CNF.RunQuery("SELECT DISTINCT BookCode, BookName, TemplateCode, BookName AS CAMPOS, BookCode AS ID, TemplateCode AS ID1 FROM EXCEL_IMPORT_CNF ORDER BY BookName")
    End Function

    Public Shared Function getAllCommonTemplatesList() As DataTable
        Return CLS_EXCEL_IMPORT_CNF.RunQuery("SELECT TemplateCode, BookName, WorkSheetName, BookName AS DEFAULT_VALUE, TemplateCode AS ID1 FROM EXCEL_IMPORT_CNF ORDER BY TemplateCode")
    End Function
End Class
