Imports LORVAVEX.MINETRA.CoreFoundation.eBook

Public Class MainMenuOptionsTests
    <Fact>
    Public Sub OptionKeysOpenTheImportFormsInTheParentWindow()
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using parent As New Form With {.IsMdiContainer = True}
            parent.Show()
            For Each key As String In {"743548808", "743548830"}
                Dim options As New MainMenuOptions With {.OptionKeys = key, .ParentForm = parent}
                options.PerformOption()
            Next
            Assert.Equal({GetType(UtilityFormNa), GetType(UtilityFormOa)}, parent.MdiChildren.Select(Function(child) child.GetType()).ToArray())
        End Using
    End Sub
End Class
