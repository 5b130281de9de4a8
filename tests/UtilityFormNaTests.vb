' Writes a small CSV to the temp folder and points UtilityFormNa at it through the save button. It
' then expects one selected entry in the column list, an enabled footer panel and the rows read
' into a private data set.
Imports System.Reflection
Imports LORVAVEX.MINETRA.CoreFoundation.eBook

Public Class UtilityFormNaTests
    <Fact>
    Public Sub ChosenTextFileIsReadIntoTheSheetList()
        Dim file As String = Path.Combine(Path.GetTempPath(), "rows.csv")
        IO.File.WriteAllLines(file, {"Code,Name", "1,Alpha", "2,Beta"})
        ' Set through the type before the form is built.
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using frm As New UtilityFormNa()
            frm.Show()
            frm.FilePathBox.Text = file
            frm.SaveButton.PerformClick()
            Assert.Equal(1, frm.ColumnList.Items.Count)
            Assert.Equal(0, frm.ColumnList.SelectedIndex)
            Assert.True(frm.FooterPanel.Enabled)
            ' Rows(1) holds "2,Beta", so the header line is consumed as column names and the
            ' values stay strings.
            Dim data = CType(GetType(UtilityFormNa).GetField("_importDataSet", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), DataSet)
            Assert.Equal({"2", "Beta"}, data.Tables(0).Rows(1).ItemArray)
        End Using
    End Sub
End Class
