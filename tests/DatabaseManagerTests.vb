' Tests DatabaseManager: loading the shipped CIS.INI, the error for a missing file, a server that
' cannot be reached, and an adapter that writes an edited row back.
Imports System.Data.SqlClient

Public Class DatabaseManagerTests
    <Fact>
    Public Sub ShippedIniConnectsToThisMachine()
        Dim manager As New DatabaseManager(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CIS.INI"))
        manager.LoadConfiguration()
        Assert.True(manager.GetIsLoaded(), manager.GetLastError())
        ' The shipped INI is expected to point at the local server, 127.0.0.1.
        Assert.Equal("127.0.0.1", manager.GetConnection().DataSource)
    End Sub

    <Fact>
    Public Sub ReportsMissingIniAndUnreachableServer()
        Dim missing As New DatabaseManager(Path.Combine(Path.GetTempPath(), "absent.ini"))
        missing.LoadConfiguration()
        Assert.False(missing.GetIsLoaded())
        Assert.Equal("Archivo Ini no existe", missing.GetLastError())

        Dim ini As String = Path.Combine(Path.GetTempPath(), "CIS.INI")
        ' The INI names port 1 on the loopback address, where the test expects nothing to answer,
        ' so loading fails while the connection still holds the configured data source.
        IO.File.WriteAllText(ini, "<INI><SIF_TABLA><Servidor>127.0.0.1,1</Servidor><Usuario>sa</Usuario><Clave></Clave><TimeOut>2</TimeOut></SIF_TABLA></INI>")
        Dim manager As New DatabaseManager(ini)
        manager.LoadConfiguration()
        Assert.Equal("127.0.0.1,1", manager.GetConnection().DataSource)
        Assert.False(manager.GetIsLoaded())
        Assert.NotEmpty(manager.GetLastError())
    End Sub

    <Fact>
    Public Sub AdapterWritesAChangedRowBack()
        Dim manager As New DatabaseManager(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CIS.INI"))
        manager.LoadConfiguration()
        ' The row is inserted directly on the manager's connection, which is opened and closed
        ' around this one command.
        Using insert As New SqlCommand("INSERT INTO BOOK (Id, Name, TemplateId, HeaderTableName, PartialName1) VALUES (41, 'Draft', 1, 'H', '')", manager.GetConnection())
            insert.Connection.Open()
            insert.ExecuteNonQuery()
            insert.Connection.Close()
        End Using
        manager.InitializeAdapter("SELECT Id, Name FROM BOOK WHERE Id = 41", manager.GetConnection())
        Assert.True(manager.GetIsLoaded(), manager.GetLastError())
        Dim books As New DataTable, reread As New DataTable
        manager.GetDataAdapter().Fill(books)
        books.Rows(0)("Name") = "Final"
        ' Update writes the edited Name back, and filling a fresh table shows the change reached
        ' the database, not only the first DataTable.
        manager.GetDataAdapter().Update(books)
        manager.GetDataAdapter().Fill(reread)
        Assert.Equal("Final", reread.Rows(0)("Name"))
    End Sub
End Class
