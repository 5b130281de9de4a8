' Tests ConfigGridControl: how controls stack in a shared panel, how a book becomes a row, and how
' the template's configuration rows, written to the database first, become columns.
Imports System.Data.SqlClient
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects

Public Class ConfigGridControlTests
    <Fact>
    Public Sub ControlsStackInTheirPanelAndTakeBookRows()
        Using panel As New Panel With {.Width = 300}
            Dim first As New ConfigGridControl(0, panel), second As New ConfigGridControl(0, panel)
            first.AttachToPanel()
            second.AttachToPanel()
            ' The second control is placed right below the first, at y equal to the first's
            ' height, and takes the panel's full width of 300.
            Assert.Equal(New Drawing.Point(0, first.Height), second.Location)
            Assert.Equal(300, second.Width)
            second.AddBookRow(New CLS_BookInfo With {.Id = 4, .Name = "North"})
            Dim row As DataRow = second.dtDatos.Rows(0)
            ' A new row carries the book's id and name, an empty Critica and Sel set to False.
            Assert.Equal({"4", "North", "", "False"}, {row("ID").ToString(), row("Nombre").ToString(), row("Critica").ToString(), row("Sel").ToString()})
            ' Adding Nothing gives one message box and no new row, so the count stays at 1.
            Assert.Equal(1, AnsweringMessageBoxes(Sub() second.AddBookRow(Nothing)))
            Assert.Equal(1, second.dtDatos.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub EachSettingOfTheConfigurationGetsAColumn()
        ' Clearing template 31 first keeps reruns from adding the same ids twice; the rows 311 and
        ' 312 are expected to become the columns Critica311 and Critica312.
        Using connection As New SqlConnection(NASA.PROCNASA.GLOBAL.CONFIG.SystemConnectionString), command As New SqlCommand("DELETE FROM CONFIGIMPORTEXCEL WHERE TemplateId = 31; INSERT INTO CONFIGIMPORTEXCEL VALUES (311, 31, 1, 'Sales', 'Net', 'Checked', 'Sales'), (312, 31, 2, 'Costs', 'Tax', 'Approved', 'Costs')", connection)
            connection.Open()
            command.ExecuteNonQuery()
        End Using
        Using panel As New Panel
            Dim grid As New ConfigGridControl(31, panel)
            grid.AttachToPanel()
            Assert.True(grid.dtDatos.Columns.Contains("Critica311") AndAlso grid.dtDatos.Columns.Contains("Critica312"))
        End Using
    End Sub
End Class
