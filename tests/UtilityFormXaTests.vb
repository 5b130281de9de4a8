''' <summary>
''' Steps UtilityFormXa's load button through its checks. With every box empty, one message box
''' appears and SearchPanel stays disabled. With book and template codes entered, another box
''' appears and focus goes to TemplateNameBox. With a name added, a third box appears. Clearing the
''' book code then empties and disables TemplateCodeBox.
''' </summary>
Public Class UtilityFormXaTests
    <Fact>
    Public Sub SearchStepNeedsTheSourceBlockAndItsFields()
        Using frm As New UtilityFormXa()
            frm.Show()
            Assert.Equal(1, AnsweringMessageBoxes(Sub() frm.LoadButton.PerformClick()))
            Assert.False(frm.SearchPanel.Enabled)
            frm.BookCodeBox.Text = "Sales"
            frm.TemplateCodeBox.Text = "Net"
            Assert.Equal(1, AnsweringMessageBoxes(Sub() frm.LoadButton.PerformClick()))
            Assert.True(frm.TemplateNameBox.Focused OrElse frm.ActiveControl Is frm.TemplateNameBox)
            frm.TemplateNameBox.Text = "Total"
            Assert.Equal(1, AnsweringMessageBoxes(Sub() frm.LoadButton.PerformClick()))
            frm.BookCodeBox.Text = String.Empty
            Assert.Equal({"", "False"}, {frm.TemplateCodeBox.Text, frm.TemplateCodeBox.Enabled.ToString()})
        End Using
    End Sub
End Class
