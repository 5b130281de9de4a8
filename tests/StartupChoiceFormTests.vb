' Checks that StartupChoiceForm copies its caption into the status label on the first activation
' only, and that its confirm button leaves DialogResult set to OK.
Imports System.Reflection

Public Class StartupChoiceFormTests
    <Fact>
    Public Sub FirstActivationShowsFormTextAndConfirmReturnsOk()
        Using frm As New StartupChoiceForm()
            frm.Text = "title"
            frm.Show()
            ' OnActivated is protected, so it is reached through reflection. The second call, made
            ' after Text changes, must leave the label reading "title".
            Dim activate = GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance)
            activate.Invoke(frm, New Object() {EventArgs.Empty})
            Assert.Equal("title", frm.tslFormName.Text)
            frm.Text = "other"
            activate.Invoke(frm, New Object() {EventArgs.Empty})
            Assert.Equal("title", frm.tslFormName.Text)
            frm.btn_CarrFact.PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
    End Sub
End Class
