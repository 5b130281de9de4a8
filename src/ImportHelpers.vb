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

    ''' <summary>True when the file exists and is a workbook or a text file.</summary>
    Public Function IsValidImportFile(ByVal fileName As String) As Boolean
        Dim extension As String = System.IO.Path.GetExtension(fileName).ToUpperInvariant()
        Return System.IO.File.Exists(fileName) AndAlso {".XLSX", ".XLS", ".CSV", ".TXT"}.Contains(extension)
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
    ''' Reads the comma-separated text file of that name (any extension) in the folder into a table
    ''' whose columns are named by its first line.
    ''' </summary>
    Public Function ReadTextTable(ByVal fileName As String, ByVal directory As String) As DataTable
        Dim table As New DataTable(fileName)
        Dim path As String = System.IO.Directory.GetFiles(directory, fileName & ".*")(0)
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

End Module
