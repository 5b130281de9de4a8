' Checks that saving in MainForm asks for both the search and the URL boxes and closes the form
' once both are filled.
Imports System.Reflection

Public Class MainFormTests
    <Fact>
    Public Sub SaveNeedsTheSearchAndUrlBoxesFilled()
        Using frm As New MainForm()
            ' Button_Save is not public, so reflection calls it as the button's click would.
            Dim save As Action = Sub() GetType(MainForm).GetMethod("Button_Save", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.ButtonSave, EventArgs.Empty})
            frm.TextBoxSearch.Text = "net"
            ' With only the search box filled, one message box appears and the form stays open;
            ' with the URL added, none appears and the form is disposed.
            Assert.Equal(1, AnsweringMessageBoxes(save))
            Assert.False(frm.IsDisposed)
            frm.TextBoxUrl.Text = "http://localhost/"
            Assert.Equal(0, AnsweringMessageBoxes(save))
            Assert.True(frm.IsDisposed)
        End Using
    End Sub
End Class
