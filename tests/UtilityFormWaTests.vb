''' <summary>
''' Shows UtilityFormWa and expects the status caption to equal Name, with bStart and bEnableEvents
''' both true.
''' </summary>
Public Class UtilityFormWaTests
    <Fact>
    Public Sub LoadShowsTheFormNameAndRestoresTheFlags()
        Using frm As New UtilityFormWa()
            frm.Show()
            Assert.Equal(frm.Name, frm.FormNameBarStaticItem.Caption)
            Assert.True(frm.bStart AndAlso frm.bEnableEvents)
        End Using
    End Sub
End Class
