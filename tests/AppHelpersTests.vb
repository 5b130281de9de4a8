' Exercises the shared helpers: the character and key filters, exporting a DataTable or a DataGrid
' to Excel, opening a workbook, starting an external program and the database lookups. A small
' Prices table feeds the export tests, and written workbooks are read back with EPPlus to check
' cells. Calls that may show a message box run inside AnsweringMessageBoxes, and its count is
' asserted: 0 on the working paths, 1 where a missing file, tool or failed query should be
' reported.
Imports OfficeOpenXml

Public Class AppHelpersTests
    <Fact>
    Public Sub FiltersKeepOnlyAllowedCharactersAndKeys()
        ' Characters outside the set, spaces included, are dropped and the rest keep their order:
        ' " a1b2 " with set "12" leaves "12".
        Assert.Equal("12", AppHelpers.FilterCharsInSet(" a1b2 ", "12"))
        ' Key code 8 (backspace) passes even with an empty set, while "x" with the same empty set
        ' comes back as 0.
        Assert.Equal(CShort(8), AppHelpers.FilterKeyChar(8, String.Empty))
        Assert.Equal(CShort(0), AppHelpers.FilterKeyChar(CShort(Asc("x")), String.Empty))
        Dim rejected As New KeyPressEventArgs("x"c), accepted As New KeyPressEventArgs("1"c)
        Using box As New TextBox()
            AppHelpers.RestrictKeyPress(box, rejected, "0123456789")
            AppHelpers.RestrictKeyPress(box, accepted, "0123456789")
        End Using
        ' A key outside the digits marks the event handled so the box ignores it, and an allowed
        ' key leaves Handled false.
        Assert.True(rejected.Handled)
        Assert.False(accepted.Handled)
    End Sub

    ''' <summary>
    ''' Two rows, A1 at 1.5 and B2 at 2.25, with Price typed as Double so exported cells can be
    ''' compared as numbers.
    ''' </summary>
    Private Shared Function Prices() As DataTable
        Dim table As New DataTable("Prices")
        table.Columns.Add("Code")
        table.Columns.Add("Price", GetType(Double))
        table.Rows.Add("A1", 1.5)
        table.Rows.Add("B2", 2.25)
        Return table
    End Function

    ''' <summary>
    ''' Takes the most recently written Book*.xlsx in the temp folder since the given time; Last
    ''' throws if no such file exists, which fails the test.
    ''' </summary>
    Private Shared Function NewestBook(ByVal since As Date) As ExcelPackage
        Dim file = New DirectoryInfo(Path.GetTempPath()).GetFiles("Book*.xlsx").Where(Function(f) f.LastWriteTime >= since).OrderBy(Function(f) f.LastWriteTime).Last()
        Return New ExcelPackage(file)
    End Function

    <Fact>
    Public Sub TableExportGivesAWorkbookHoldingItsRows()
        ' Going back one second keeps a file stamped within the same second, by a coarser file
        ' clock, from being skipped.
        Dim started As Date = Now.AddSeconds(-1)
        Assert.Equal(0, AnsweringMessageBoxes(Sub() AppHelpers.ExportTableToExcel(Prices(), Nothing)))
        ' The shown workbook is saved once the program is idle.
        Threading.Thread.Sleep(50)
        Application.DoEvents()
        Using book = NewestBook(started)
            Dim sheet = book.Workbook.Worksheets(1)
            Assert.Equal({"Code", "Price"}, {sheet.Cells(1, 1).Value, sheet.Cells(1, 2).Value})
            ' Row 1 holds the headers, so the second data row, B2, sits in row 3, and its price
            ' stays the number 2.25 rather than text.
            Assert.Equal({"B2", 2.25}, {sheet.Cells(3, 1).Value, sheet.Cells(3, 2).Value})
        End Using
    End Sub

    <Fact>
    Public Sub GridExportToFileWritesItsColumnsAndRows()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "export")
        Dim saved As String = Path.Combine(folder, "Prices" & StringResolver.Resolve(743557487))
        Directory.CreateDirectory(folder)
        ' Deleting any earlier file first means the later read can only succeed on a file this run
        ' wrote.
        File.Delete(saved)
        Using grid As New DataGrid With {.DataSource = Prices()}
            Dim style As New DataGridTableStyle With {.MappingName = "Prices"}
            style.GridColumnStyles.Add(New DataGridTextBoxColumn With {.MappingName = "Price", .HeaderText = "Amount"})
            grid.TableStyles.Add(style)
            AppHelpers.ExportGridToFile(grid, folder, "Prices")
        End Using
        Using book As New ExcelPackage(New FileInfo(saved))
            Dim sheet = book.Workbook.Worksheets(1)
            Assert.Equal("Prices", sheet.Name)
            ' The table style maps only Price, with the header Amount, so column A holds that
            ' column and B1 stays empty: Code, not in the style, is left out.
            Assert.Equal({"Amount", 1.5, 2.25, Nothing}, {sheet.Cells(1, 1).Value, sheet.Cells(2, 1).Value, sheet.Cells(3, 1).Value, sheet.Cells(1, 2).Value})
        End Using
    End Sub

    <Fact>
    Public Sub OpenWorkbookOpensAFileAndWarnsOfAMissingOne()
        Dim saved As String = Path.Combine(Path.GetTempPath(), "open.xlsx")
        Using book As New ExcelPackage()
            book.Workbook.Worksheets.Add("Prices").Cells(1, 1).Value = "Code"
            book.SaveAs(New FileInfo(saved))
        End Using
        Assert.Equal(0, AnsweringMessageBoxes(Sub() AppHelpers.OpenWorkbook(saved)))
        Assert.Equal(1, AnsweringMessageBoxes(Sub() AppHelpers.OpenWorkbook(saved & ".missing")))
    End Sub

    <Fact>
    Public Sub ExternalToolIsStartedAndAMissingOneReported()
        Dim tool As String = Path.Combine(Path.GetTempPath(), "tool.sh"), ran As String = Path.Combine(Path.GetTempPath(), "tool.ran")
        File.Delete(ran)
        ' The script writes its arguments to tool.ran, and chmod makes it runnable so it can be
        ' started directly.
        File.WriteAllText(tool, "#!/bin/sh" & vbLf & "echo ""$@"" > " & ran & vbLf)
        Process.Start("chmod", "+x " & tool).WaitForExit()
        Assert.Equal(0, AnsweringMessageBoxes(Sub() AppHelpers.LaunchExternalTool(tool, "cabinet")))
        ' The tool runs in its own process, so the test polls for its output for up to 50 times
        ' 100 ms, five seconds.
        For wait As Integer = 1 To 50
            If File.Exists(ran) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(File.Exists(ran))
        Assert.Equal(1, AnsweringMessageBoxes(Sub() AppHelpers.LaunchExternalTool(tool & ".missing", "cabinet")))
    End Sub

    <Fact>
    Public Sub DatabaseLookupsReportAFailedQuery()
        ' Starting at True lets the False assertion show that the call itself returned False.
        Dim exists As Boolean = True
        Assert.Equal(1, AnsweringMessageBoxes(Sub() exists = AppHelpers.RecordExists("Prices")))
        Assert.False(exists)
        Assert.Equal(1, AnsweringMessageBoxes(Sub() AppHelpers.ShowDashboardForUser(3, "1")))
    End Sub
End Class
