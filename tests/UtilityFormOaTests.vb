Imports System.Reflection
Imports LORVAVEX.MINETRA.CoreFoundation.eBook

Public Class UtilityFormOaTests
    <Fact>
    Public Sub ChosenTextFileIsReadIntoTheSheetList()
        Dim file As String = Path.Combine(Path.GetTempPath(), "prices.csv")
        IO.File.WriteAllLines(file, {"Code,Price", "7,1.50", "8,2.25"})
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using frm As New UtilityFormOa()
            frm.Show()
            frm.SecondOption.Checked = True
            frm.FirstInput.Tag = "3"
            frm.SecondInput.Tag = "4"
            frm.ThirdTextBox.Text = file
            frm.OkButton.PerformClick()
            Assert.Equal(1, frm.SheetList.Items.Count)
            Assert.Equal(0, frm.SheetList.SelectedIndex)
            Assert.True(frm.HeaderPanel.Enabled)
            Assert.False(frm.FirstPanel.Enabled)
            Dim data = CType(GetType(UtilityFormOa).GetField("_workbookData", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), DataSet)
            Assert.Equal({"8", "2.25"}, data.Tables(0).Rows(1).ItemArray)
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettingsOfTheChosenTemplateAreLoaded()
        Dim file As String = Path.Combine(Path.GetTempPath(), "prices.csv")
        IO.File.WriteAllLines(file, {"Code,Price", "7,1.50"})
        Dim saved As New CLS_EXCEL_IMPORT_CNF(1, 9, "North") With {.lastImportDate = Now, .WorkSheetName = "Prices"}
        saved.saveConf()
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using frm As New UtilityFormOa()
            frm.Show()
            frm.SecondInput.Tag = "9"
            frm.ThirdTextBox.Text = file
            frm.OkButton.PerformClick()
            Dim config = CType(GetType(UtilityFormOa).GetField("_importConfig", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), CLS_EXCEL_IMPORT_CNF)
            Assert.Equal({"North", "Prices"}, {config.BookName, config.WorkSheetName})
            Assert.True(frm.HeaderPanel.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TemplateLookupFillsTheTemplateBoxFromTheChosenRow()
        Dim saved As New CLS_EXCEL_IMPORT_CNF(2, 12, "South") With {.lastImportDate = Now, .WorkSheetName = "Prices"}
        saved.saveConf()
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using frm As New UtilityFormOa()
            frm.Show()
            frm.FirstOption.Checked = True
            frm.SecondInput.Text = "south"
            Using accept As New Timer With {.Interval = 100}
                AddHandler accept.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.AcceptButton IsNot Nothing).ToList().ForEach(Sub(f) f.AcceptButton.PerformClick())
                accept.Start()
                GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.SecondInput, {New KeyEventArgs(Keys.F4)})
            End Using
            Assert.Equal({"South", "12"}, {frm.SecondInput.Text, frm.SecondInput.Tag})
        End Using
    End Sub
End Class
