''' <summary>
''' Helpers of the spreadsheet import forms: choosing and checking the file, reading a text file
''' into a table and naming columns the way a spreadsheet does.
''' </summary>
Module ImportHelpers

    ''' <summary>Reads the box's numeric value into lnResult; a box holding any text is accepted.</summary>
    Public Function IsNumericValue(ByVal box As System.Windows.Forms.TextBox, ByRef lnResult As Long) As Boolean
        lnResult = CLng(Val(box.Text.Trim))
        Return box.Text.Trim.Length > 0
    End Function

    ''' <summary>The file that IsValidImportFile last accepted: the one the form goes on to read.</summary>
    Private _chosenFile As String = String.Empty

    ''' <summary>True when the file exists and is a workbook or a text file.</summary>
    Public Function IsValidImportFile(ByVal fileName As String) As Boolean
        Dim extension As String = System.IO.Path.GetExtension(fileName).ToUpperInvariant()
        Dim valid As Boolean = System.IO.File.Exists(fileName) AndAlso {".XLSX", ".XLS", ".CSV", ".TXT"}.Contains(extension)
        If valid Then _chosenFile = fileName
        Return valid
    End Function

    ''' <summary>Asks for the file to import, starting in the folder given; empty when cancelled.</summary>
    Public Function openFileImport(ByVal initialDirectory As String, ByVal fileName As String) As String
        Using dialog As New System.Windows.Forms.OpenFileDialog
            dialog.InitialDirectory = initialDirectory
            dialog.FileName = fileName
            dialog.Filter = "*.xlsx;*.xls;*.csv;*.txt|*.xlsx;*.xls;*.csv;*.txt"
            If dialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return String.Empty
            Return dialog.FileName
        End Using
    End Function

    ''' <summary>
    ''' Reads the comma-separated text file of that name in the folder into a table whose columns
    ''' are named by its first line: the file that was chosen, else the first of that name.
    ''' </summary>
    Public Function ReadTextTable(ByVal fileName As String, ByVal directory As String) As DataTable
        Dim table As New DataTable(fileName)
        Dim path As String = _chosenFile
        If System.IO.Path.ChangeExtension(path, Nothing) <> System.IO.Path.Combine(directory, fileName) Then path = System.IO.Directory.GetFiles(directory, fileName & ".*")(0)
        Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(path)
            parser.SetDelimiters(",")
            If parser.EndOfData Then Return table
            For Each header As String In parser.ReadFields()
                table.Columns.Add(If(header.Length = 0 OrElse table.Columns.Contains(header), "Column" & (table.Columns.Count + 1), header), GetType(String))
            Next
            While Not parser.EndOfData
                table.Rows.Add(parser.ReadFields().Take(table.Columns.Count).ToArray())
            End While
        End Using
        Return table
    End Function

    ''' <summary>The spreadsheet name of the column at that 1-based position: A to Z, then AA, AB...</summary>
    Public Function GetColumnName(ByVal position As Integer) As String
        Dim name As String = String.Empty
        While position > 0
            name = Chr(65 + (position - 1) Mod 26) & name
            position = (position - 1) \ 26
        End While
        Return name
    End Function

    ''' <summary>The next spreadsheet column letter after the one given: "" gives A, A gives B, Z gives AA.</summary>
    Public Function setChar(ByVal letter As String) As String
        Dim position As Integer = 0
        For Each c As Char In letter.ToUpperInvariant()
            position = position * 26 + (Asc(c) - 64)
        Next
        Return GetColumnName(position + 1)
    End Function

    ''' <summary>Makes a cell value safe inside a quoted SQL literal by doubling its single quotes.</summary>
    Public Function CleanString(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    ''' <summary>True when there are rows to save: the file grid and the column grid both hold rows.</summary>
    Public Function RequestFilesFirst(ByVal fileGrid As System.Windows.Forms.DataGrid, ByVal columnGrid As System.Windows.Forms.DataGrid) As Boolean
        Return fileGrid.DataSource IsNot Nothing AndAlso fileGrid.DataSource.Count > 0 AndAlso columnGrid.DataSource IsNot Nothing AndAlso columnGrid.DataSource.Count > 0
    End Function

    ''' <summary>Takes the custom column styles off both grids, so each shows its data in the default style again.</summary>
    Public Sub RetrieveDefaultStyle(ByVal fileGrid As System.Windows.Forms.DataGrid, ByVal columnGrid As System.Windows.Forms.DataGrid)
        fileGrid.TableStyles.Clear()
        columnGrid.TableStyles.Clear()
    End Sub

    ''' <summary>True when a work (book) with that id is already stored.</summary>
    Public Function IsValidId(ByVal workId As String) As Boolean
        Return New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_Book().GetId(workId) > 0
    End Function

    ''' <summary>Shows the stored work with that id, so the user sees which one the number belongs to.</summary>
    Public Sub Validate_(ByVal workId As String)
        Dim book As LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.CLS_BookInfo = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.CLS_Book().GetBook(workId)
        If book IsNot Nothing Then System.Windows.Forms.MessageBox.Show(book.Id & " " & book.Name)
    End Sub

    ''' <summary>
    ''' Undoes a cancelled import: removes the block saved under that process number, and the
    ''' template with its fields too unless keepTemplate is set.
    ''' </summary>
    Public Sub BackCancel(ByVal processId As Integer, ByVal templateId As Integer, ByVal keepTemplate As Boolean)
        CLS_EXCEL_IMPORT_CNF.RunQuery("DELETE FROM BLOQUE WHERE IDBLOQUE = @block", processId)
        If Not keepTemplate Then CLS_EXCEL_IMPORT_CNF.RunQuery("DELETE FROM CONTROLBASE WHERE ID_Plantilla = @template; DELETE FROM PLANTILLA WHERE ID = @template", templateId)
    End Sub

End Module
