Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects

Public Class ConfigGridControlTests
    <Fact>
    Public Sub ControlsStackInTheirPanelAndTakeBookRows()
        Using panel As New Panel With {.Width = 300}
            Dim first As New ConfigGridControl(0, panel), second As New ConfigGridControl(0, panel)
            first.AttachToPanel()
            second.AttachToPanel()
            Assert.Equal(New Drawing.Point(0, first.Height), second.Location)
            Assert.Equal(300, second.Width)
            second.AddBookRow(New CLS_BookInfo With {.Id = 4, .Name = "North"})
            Dim row As DataRow = second.dtDatos.Rows(0)
            Assert.Equal({"4", "North", "", "False"}, {row("ID").ToString(), row("Nombre").ToString(), row("Critica").ToString(), row("Sel").ToString()})
            Assert.Equal(1, AnsweringMessageBoxes(Sub() second.AddBookRow(Nothing)))
            Assert.Equal(1, second.dtDatos.Rows.Count)
        End Using
    End Sub
End Class
