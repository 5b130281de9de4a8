Imports LORVAVEX.MINETRA.CoreFoundation.eBook

Public Class MainMenuOptionsTests
    <Fact>
    Public Sub OptionKeysOpenTheirFormsInTheParentWindow()
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using parent As New Form With {.IsMdiContainer = True}
            parent.Show()
            For Each key As String In {"743548808", "743548830", "743548922", "743548913", "743548843", "743548848", "743548820"}
                Dim options As New MainMenuOptions With {.OptionKeys = key, .ParentForm = parent}
                options.PerformOption()
            Next
            Assert.Equal({GetType(UtilityFormNa), GetType(UtilityFormOa), GetType(UtilityFormPa), GetType(UtilityFormYa), GetType(UtilityFormBa), GetType(UtilityFormKa), GetType(UtilityFormXa)}, parent.MdiChildren.Select(Function(child) child.GetType()).ToArray())
        End Using
    End Sub
End Class
