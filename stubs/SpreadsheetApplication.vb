' Stand-in for the spreadsheet application that AppHelpers starts with CreateObject. There is no COM
' here: CreateObject makes this class, whose ProgId is what StringResolver yields for that key.
' Workbooks are real .xlsx files written and opened through EPPlus 4.5.3.3. The two members that
' AppHelpers reaches by their hidden names through CallByName (a setting it gives, and the sheet at
' an index, which it then brings forward) are answered by those names. A visible workbook that has
' no file yet is saved in the temp folder as BookN.xlsx, and a visible workbook is saved again once
' the program is idle after cells were written, as the shown application keeps it on screen.
Imports System.Dynamic
Imports OfficeOpenXml

<System.Runtime.InteropServices.ProgId("743558017")>
Public Class SpreadsheetApplication
    Inherits DynamicObject

    Private Shared _bookCount As Integer
    Private ReadOnly _settings As New Dictionary(Of String, Object)
    Private _visible As Boolean
    Public ReadOnly Workbooks As New SpreadsheetWorkbooks(Me)

    Public Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(ByVal value As Boolean)
            _visible = value
            If value Then Workbooks.ForEach(Sub(book) book.Show())
        End Set
    End Property

    Public Function Cells(ByVal row As Integer, ByVal column As Integer) As SpreadsheetCell
        Return New SpreadsheetCell(Workbooks.Last(), row, column)
    End Function

    ' Ends the application: the workbooks still open are closed without saving.
    Public Sub Quit()
        Workbooks.ToList().ForEach(Sub(book) book.Close())
    End Sub

    Friend Shared Function NextBookPath() As String
        _bookCount += 1
        Return System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Book" & _bookCount & ".xlsx")
    End Function

    Public Overrides Function TrySetMember(ByVal binder As SetMemberBinder, ByVal value As Object) As Boolean
        _settings(binder.Name) = value
        Return True
    End Function

    Public Overrides Function TryInvokeMember(ByVal binder As InvokeMemberBinder, ByVal args As Object(), ByRef result As Object) As Boolean
        If binder.Name <> StringResolver.Resolve(743557661) OrElse args.Length <> 1 Then Return False
        result = New SpreadsheetSheet(Workbooks.Last(), CInt(args(0)))
        Return True
    End Function
End Class

Public Class SpreadsheetWorkbooks
    Inherits List(Of SpreadsheetWorkbook)

    Private ReadOnly _application As SpreadsheetApplication

    Friend Sub New(ByVal application As SpreadsheetApplication)
        _application = application
    End Sub

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As SpreadsheetWorkbook
        Get
            Return MyBase.Item(index - 1)
        End Get
    End Property

    Public Overloads Function Add() As SpreadsheetWorkbook
        Dim book As New SpreadsheetWorkbook(_application, New ExcelPackage(), Me)
        book.Package.Workbook.Worksheets.Add("Sheet1")
        MyBase.Add(book)
        Return book
    End Function

    Public Function Open(ByVal fileName As String) As SpreadsheetWorkbook
        Dim book As New SpreadsheetWorkbook(_application, New ExcelPackage(New System.IO.FileInfo(fileName)), Me)
        MyBase.Add(book)
        Return book
    End Function
End Class

Public Class SpreadsheetWorkbook
    Private ReadOnly _application As SpreadsheetApplication
    Private ReadOnly _books As SpreadsheetWorkbooks
    Friend ReadOnly Package As ExcelPackage
    Friend ActiveSheet As Integer = 1
    Private WithEvents _saveTimer As New System.Windows.Forms.Timer With {.Interval = 1}

    Friend Sub New(ByVal application As SpreadsheetApplication, ByVal package As ExcelPackage, ByVal books As SpreadsheetWorkbooks)
        _application = application
        Me.Package = package
        _books = books
    End Sub

    Friend Sub Show()
        If Package.File Is Nothing Then Package.File = New System.IO.FileInfo(SpreadsheetApplication.NextBookPath())
        Save()
    End Sub

    Friend Sub Changed()
        If _application.Visible Then _saveTimer.Start()
    End Sub

    Private Sub SaveShown() Handles _saveTimer.Tick
        _saveTimer.Stop()
        Show()
    End Sub

    Public Sub Save()
        Package.Save()
    End Sub

    Public Sub SaveAs(ByVal fileName As String)
        Package.SaveAs(New System.IO.FileInfo(fileName))
    End Sub

    Public Sub Close()
        _saveTimer.Dispose()
        _books.Remove(Me)
        Package.Dispose()
    End Sub
End Class

Public Class SpreadsheetSheet
    Inherits DynamicObject

    Private ReadOnly _book As SpreadsheetWorkbook
    Private ReadOnly _index As Integer

    Friend Sub New(ByVal book As SpreadsheetWorkbook, ByVal index As Integer)
        _book = book
        _index = index
    End Sub

    Public Property Name As String
        Get
            Return _book.Package.Workbook.Worksheets(_index).Name
        End Get
        Set(ByVal value As String)
            _book.Package.Workbook.Worksheets(_index).Name = value
        End Set
    End Property

    Public Overrides Function TryInvokeMember(ByVal binder As InvokeMemberBinder, ByVal args As Object(), ByRef result As Object) As Boolean
        If binder.Name <> StringResolver.Resolve(743557676) Then Return False
        _book.ActiveSheet = _index
        Return True
    End Function
End Class

Public Class SpreadsheetCell
    Private ReadOnly _book As SpreadsheetWorkbook
    Private ReadOnly _row, _column As Integer

    Friend Sub New(ByVal book As SpreadsheetWorkbook, ByVal row As Integer, ByVal column As Integer)
        _book = book
        _row = row
        _column = column
    End Sub

    Public Property Value As Object
        Get
            Return _book.Package.Workbook.Worksheets(_book.ActiveSheet).Cells(_row, _column).Value
        End Get
        Set(ByVal value As Object)
            _book.Package.Workbook.Worksheets(_book.ActiveSheet).Cells(_row, _column).Value = value
            _book.Changed()
        End Set
    End Property
End Class
