' Checks that the book selection form builds one column per configuration point, lists the books
' in order, moves the current book down a row and reports confirmation after Aceptar.
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects

Public Class BookSelectionFormTests
    <Fact>
    Public Sub BooksAreListedWithAColumnForEachPointAndMoveDown()
        Dim books As New List(Of CLS_BookInfo) From {New CLS_BookInfo With {.Id = 10, .Name = "North", .TemplateId = 5}, New CLS_BookInfo With {.Id = 11, .Name = "South", .TemplateId = 5}}
        Dim points As New DataTable
        points.Columns.Add("ConfigId", GetType(Integer))
        points.Columns.Add("Id_")
        points.Rows.Add(1, "Sales")
        points.Rows.Add(2, "Costs")
        Using frm As New BookSelectionForm(books)
            frm.SetConfigTable(points)
            frm.Show()
            ' Xvfb has no window manager to activate the form, so the test raises Activated itself.
            GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {EventArgs.Empty})
            ' Each ConfigId gives a column named Id_ plus the id, so ids 1 and 2 give Id_1 and
            ' Id_2.
            Assert.True(frm.DataTable1.Columns.Contains("Id_1") AndAlso frm.DataTable1.Columns.Contains("Id_2"))
            Assert.Equal({"North", "South"}, frm.DataView1.Cast(Of DataRowView)().Select(Function(r) r("Nombre").ToString()).ToArray())
            frm.DataGrid.CurrentRowIndex = 0
            ' With North current at row 0, moving it down swaps it with South, giving South then
            ' North in the view.
            frm.BajarItem.PerformClick()
            Assert.Equal({"South", "North"}, frm.DataView1.Cast(Of DataRowView)().Select(Function(r) r("Nombre").ToString()).ToArray())
            frm.btnAceptar.PerformClick()
            Assert.True(frm.GetIsConfirmed())
        End Using
    End Sub
End Class
