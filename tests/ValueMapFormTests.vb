''' <summary>
''' Expects ValueMapForm to show names as letters assigned by ascending CODIGO, without regard to
''' case. NET (1) becomes A and TAX (2) becomes B, so "net+tax" shows "A+B" and a typed "TAX-NET"
''' returns "B-A". Adding O'NEIL (3) gives C, and its apostrophe raises no message box on Show.
''' </summary>
Public Class ValueMapFormTests
    <Fact>
    Public Sub ValuesAreShownAsLettersAndTypedValuesReturnAsLetters()
        Dim values As New DataTable
        values.Columns.Add("CODIGO", GetType(Integer))
        values.Columns.Add("NAME", GetType(String))
        values.Rows.Add(2, "TAX")
        values.Rows.Add(1, "NET")
        Using frm As New ValueMapForm(values, "NAME", "net+tax")
            frm.Show()
            Assert.Equal("A+B", frm.SustituirTXT.Text)
            frm.SustituirTXT.Text = "TAX-NET"
            frm.AceptarBTN.PerformClick()
            Assert.Equal("B-A", frm.GetResultText())
        End Using
        values.Rows.Add(3, "O'NEIL")
        Using frm As New ValueMapForm(values, "NAME", "o'neil*net")
            Assert.Equal(0, AnsweringMessageBoxes(AddressOf frm.Show))
            Assert.Equal("C*A", frm.SustituirTXT.Text)
        End Using
    End Sub
End Class
