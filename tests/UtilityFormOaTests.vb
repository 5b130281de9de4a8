' Covers three UtilityFormOa paths: reading a CSV into the sheet list, loading a saved template's
' settings on OK, and filling the template box from an F4 lookup. The tests write to the real
' system database through saveConf and a raw INSERT, and each one sets CurrentBookId to 1 before
' building the form.
Imports System.Data.SqlClient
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
            ' The codes go in Tag while Text stays empty.
            frm.FirstInput.Tag = "3"
            frm.SecondInput.Tag = "4"
            frm.ThirdTextBox.Text = file
            frm.OkButton.PerformClick()
            Assert.Equal(1, frm.SheetList.Items.Count)
            Assert.Equal(0, frm.SheetList.SelectedIndex)
            Assert.True(frm.HeaderPanel.Enabled)
            ' After the read, the sheet-side HeaderPanel opens and FirstPanel is locked.
            Assert.False(frm.FirstPanel.Enabled)
            Dim data = CType(GetType(UtilityFormOa).GetField("_workbookData", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), DataSet)
            ' Rows(1) is "8,2.25". The header becomes column names and "2.25" stays a string, not
            ' a number.
            Assert.Equal({"8", "2.25"}, data.Tables(0).Rows(1).ItemArray)
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettingsOfTheChosenTemplateAreLoaded()
        Dim file As String = Path.Combine(Path.GetTempPath(), "prices.csv")
        IO.File.WriteAllLines(file, {"Code,Price", "7,1.50"})
        ' Stores a template whose second argument, 9, and name, North, are matched later through
        ' SecondInput.Tag and BookName.
        Dim saved As New CLS_EXCEL_IMPORT_CNF(1, 9, "North") With {.lastImportDate = Now, .WorkSheetName = "Prices"}
        saved.saveConf()
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using frm As New UtilityFormOa()
            frm.Show()
            frm.ThirdTextBox.Text = file
            frm.SecondInput.Text = "North"
            ' With a name typed but no code in Tag, OK shows exactly one message box and clears
            ' the name.
            Assert.Equal(1, AnsweringMessageBoxes(Sub() frm.OkButton.PerformClick()))
            Assert.Equal(String.Empty, frm.SecondInput.Text)
            ' Once Tag carries code 9, OK loads the saved row, giving BookName "North" and
            ' WorkSheetName "Prices".
            frm.SecondInput.Tag = "9"
            frm.OkButton.PerformClick()
            Dim config = CType(GetType(UtilityFormOa).GetField("_importConfig", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), CLS_EXCEL_IMPORT_CNF)
            Assert.Equal({"North", "Prices"}, {config.BookName, config.WorkSheetName})
            Assert.True(frm.HeaderPanel.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TemplateLookupFillsTheTemplateBoxFromTheChosenRow()
        ' Saves templates 12 (South) and 13 (West). The INSERT below then gives 12 two setting
        ' rows and 13 one.
        For Each template As Object() In {New Object() {2, 12, "South"}, New Object() {3, 13, "West"}}
            Dim saved As New CLS_EXCEL_IMPORT_CNF(template(0), template(1), template(2)) With {.lastImportDate = Now, .WorkSheetName = "Prices"}
            saved.saveConf()
        Next
        ' The INSERT gives values by position, so each tuple must follow the column order of the
        ' CONFIGIMPORTEXCEL table.
        Using connection As New SqlConnection(NASA.PROCNASA.GLOBAL.CONFIG.SystemConnectionString), insert As New SqlCommand("INSERT INTO CONFIGIMPORTEXCEL VALUES (71, 12, 1, 'Zona', 'Name', '', ''), (72, 12, 2, 'Serie', 'Name', '', ''), (73, 13, 1, 'Zona', 'Name', '', '')", connection)
            connection.Open()
            insert.ExecuteNonQuery()
        End Using
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using frm As New UtilityFormOa()
            frm.Show()
            frm.FirstOption.Checked = True
            ' Types the text and sends F4 through the protected OnKeyDown. Meanwhile a timer
            ' clicks the accept button of any modal form that opens, taking its current row.
            Dim lookUp = Sub(text As String)
                             frm.SecondInput.Text = text
                             Using accept As New Timer With {.Interval = 100}
                                 AddHandler accept.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.AcceptButton IsNot Nothing).ToList().ForEach(Sub(f) f.AcceptButton.PerformClick())
                                 accept.Start()
                                 GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.SecondInput, {New KeyEventArgs(Keys.F4)})
                             End Using
                         End Sub
            ' Choosing West (13, one setting row) leaves SeventhTextBox hidden.
            lookUp("west")
            Assert.False(frm.SeventhTextBox.Visible)
            ' Choosing South (12, two rows) shows SeventhTextBox. The lowercase text still
            ' resolves to "South", and the code comes back in Tag as the string "12".
            lookUp("south")
            Assert.Equal({"South", "12"}, {frm.SecondInput.Text, frm.SecondInput.Tag})
            Assert.True(frm.SeventhTextBox.Visible)
        End Using
    End Sub
End Class
