''' <summary>
''' A startup form that shows its own caption in a status label on first activation and closes with
''' an OK result when its button is clicked.
''' </summary>
Public NotInheritable Class StartupChoiceForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub StartupChoiceForm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires whenever the form regains focus, and clearing bInicio limits setup to
        ' the first time.
        If bInicio Then
            bInicio = False
            If bContinua Then
                Try
                    bContinua = False
                    Me.Cursor = Cursors.WaitCursor
                    tslFormName.Text = Me.Text
                Catch ex As Exception
                    MessageBox.Show("Error al iniciar el formulario: " & ex.Message)
                Finally
                    Me.Cursor = Cursors.Default
                    ' Restored in Finally, so bContinua is set again even if setup fails.
                    bContinua = True
                End Try
            End If
        End If
    End Sub

    Private Sub btn_CarrFact_Click(sender As Object, e As EventArgs) Handles btn_CarrFact.Click
        ' A caller using ShowDialog receives OK.
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
