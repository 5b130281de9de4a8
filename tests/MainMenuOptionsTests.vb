' Runs menu option keys through MainMenuOptions and checks which screen each opens. Seven keys
' must open their utility forms as MDI children of a parent, in call order. The accounting option
' reads a system seeded in the database, once as a standalone screen and once inside a parent. The
' sales folder import is checked for its message boxes with and without a folder name.
Imports System.Data.SqlClient
Imports LORVAVEX.MINETRA.WinForms.eBook.Forms
Imports LORVAVEX.MINETRA.CoreFoundation.eBook

Public Class MainMenuOptionsTests
    <Fact>
    Public Sub OptionKeysOpenTheirFormsInTheParentWindow()
        ' The current book id is set before any option runs, since the forms opened below may read
        ' it.
        CLS_CONFIGIMPORTEXCEL.CurrentBookId = 1
        Using parent As New Form With {.IsMdiContainer = True}
            parent.Show()
            For Each key As String In {"743548808", "743548830", "743548922", "743548913", "743548843", "743548848", "743548820"}
                Dim options As New MainMenuOptions With {.OptionKeys = key, .ParentForm = parent}
                options.PerformOption()
            Next
            ' The children are compared in the order their keys were run, so each key must open
            ' exactly one form of the expected type.
            Assert.Equal({GetType(UtilityFormNa), GetType(UtilityFormOa), GetType(UtilityFormPa), GetType(UtilityFormYa), GetType(UtilityFormBa), GetType(UtilityFormKa), GetType(UtilityFormXa)}, parent.MdiChildren.Select(Function(child) child.GetType()).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AccountingOptionOpensItsScreenForTheSystemInTheDatabase()
        ' Seeds accounting system 8 with Clave VTA and Nombre Ventas, which the screen is expected
        ' to show.
        Using connection As New SqlConnection(NASA.PROCNASA.GLOBAL.CONFIG.SystemConnectionString), insert As New SqlCommand("INSERT INTO ACCOUNTINGSYSTEM (Id, Clave, Nombre, BookRelacionCuentaDepto) VALUES (@Id, @Clave, 'Ventas', 0)", connection)
            insert.Parameters.AddWithValue("@Id", 8)
            insert.Parameters.AddWithValue("@Clave", "VTA")
            connection.Open()
            insert.ExecuteNonQuery()
        End Using
        Dim shown As xEBD220010 = Nothing
        ' Tick only runs while PerformOption pumps messages, so the test relies on the screen
        ' being shown modally when no parent is set; the timer captures it and closes it.
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub() Application.OpenForms.OfType(Of xEBD220010)().ToList().ForEach(Sub(screen)
                                                                                                       shown = screen
                                                                                                       screen.Close()
                                                                                                   End Sub)
            closer.Start()
            Dim options As New MainMenuOptions With {.OptionKeys = "743548193"}
            options.ParameterList.Add("8")
            options.PerformOption()
        End Using
        ' SectionName comes out as the Clave and the system's Nombre as Ventas, showing the screen
        ' loaded system 8.
        Assert.Equal({"VTA", "Ventas"}, {shown.SectionName, shown.AccountingSystemInfo.Nombre})
        Using parent As New Form With {.IsMdiContainer = True}
            parent.Show()
            Dim inWindow As New MainMenuOptions With {.OptionKeys = "743548193", .ParentForm = parent}
            inWindow.ParameterList.Add("8")
            inWindow.PerformOption()
            ' Inside a parent the same option opens one MDI child that stays open.
            Assert.False(parent.MdiChildren.OfType(Of xEBD220010)().Single().IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub SalesFolderImportNeedsAFolderNameAndReportsAFailedCommand()
        Dim options As New MainMenuOptions With {.OptionKeys = "743548322"}
        ' Without a folder name no message box appears; with Ventas one appears, for the failed
        ' command.
        Assert.Equal(0, AnsweringMessageBoxes(AddressOf options.PerformOption))
        options.ParameterList.Add("Ventas")
        Assert.Equal(1, AnsweringMessageBoxes(AddressOf options.PerformOption))
    End Sub
End Class
