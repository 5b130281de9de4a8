Partial Public NotInheritable Class UtilityFormWa

    ''' <summary>
    ''' Unsaved-changes flag, set from outside through SetIsDirty and passed into the session dialog
    ''' opened by btnEBR010WeekStep2.
    ''' </summary>
    Private isDirty As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()
    End Sub

    Public Function GetIsDirty() As Boolean
        Return isDirty
    End Function

    Public Sub SetIsDirty(ByVal value As Boolean)
        isDirty = value
    End Sub

    Private Sub UtilityFormWa_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Runs only when bStart and bEnableEvents are both set; both are cleared during the work
        ' and restored in Finally, so they are on again afterwards even if something throws.
        If bStart Then
            bStart = False
            If bEnableEvents Then
                bEnableEvents = False
                MyBase.SetProgramMessage("")
                Me.Cursor = Cursors.WaitCursor
                FormNameBarStaticItem.Caption = Me.Name
                Try
                Finally
                    bStart = True
                    bEnableEvents = True
                    MyBase.SetProgramMessage(String.Empty)
                    Me.Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' Clearing bEnableEvents while the modal dialog is open makes repeated clicks do nothing;
        ' Finally turns it back on, and any exception is shown as a message box.
        If bEnableEvents Then
            bEnableEvents = False
            MyBase.SetProgramMessage("")
            Try
                Dim frm As SessionForm = New SessionForm(1)
                frm.ShowDialog()
                frm.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Finally
                bEnableEvents = True
                MyBase.SetProgramMessage(String.Empty)
            End Try
        End If
    End Sub

    Private Sub btnEBR010WeekStep2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEBR010WeekStep2.Click
        Dim frm As SessionForm = New SessionForm(0)
        ' The flag is passed before ShowDialog so the dialog has it when it opens; exceptions here
        ' are not caught.
        frm.a(Me.isDirty)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnEBR010WeekStep1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEBR010WeekStep1.Click
        ' Using disposes the dialog even if ShowDialog throws, and passing Me makes this form its
        ' owner.
        Using frm As New LORVAVEX.MINETRA.WinForms.eBook.Forms.xEBR160011()
            frm.ShowDialog(Me)
        End Using
    End Sub

End Class
