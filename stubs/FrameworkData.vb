' Stand-in for the maker's framework data access and globals (LORVAVEX.PROCNASA.DataAccess and
' GLOBAL, NASA.PROCNASA.DataAccess and GLOBAL, LORVAVEX.EVRERA, NASA.EVRERA): the calls run for real
' through System.Data.SqlClient against the connection string in the program's settings
' (SystemConnectionString in App.config, which points at this machine).
Imports System.Data.SqlClient

Namespace NASA.PROCNASA.DataAccess
    Public Class CLS_SQL_DATA
        Public ReadOnly ConnectionString As String
        Public DataAdapter As SqlDataAdapter

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub SetDataAdapter_(ByVal sql As String)
            DataAdapter = New SqlDataAdapter(sql, New SqlConnection(ConnectionString))
        End Sub
    End Class

    Public Class CLS_DATA
        Inherits CLS_SQL_DATA
        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub
    End Class

    Public Class SqlHelper
        Private Shared Function Command(ByVal sql As String, ByVal connectionString As String) As SqlCommand
            Return New SqlCommand(sql, New SqlConnection(connectionString))
        End Function

        Public Shared Function ExecuteScalar(ByVal sql As String, ByVal connectionString As String) As Object
            Using cmd As SqlCommand = Command(sql, connectionString)
                cmd.Connection.Open()
                Try
                    Return cmd.ExecuteScalar()
                Finally
                    cmd.Connection.Close()
                End Try
            End Using
        End Function

        Public Shared Function ExecuteNonQuery(ByVal sql As String, ByVal connectionString As String) As Integer
            Using cmd As SqlCommand = Command(sql, connectionString)
                cmd.Connection.Open()
                Try
                    Return cmd.ExecuteNonQuery()
                Finally
                    cmd.Connection.Close()
                End Try
            End Using
        End Function

        Public Shared Function ExecuteDatatable(ByVal sql As String, ByVal connectionString As String) As DataTable
            Dim table As New DataTable
            Using adapter As New SqlDataAdapter(Command(sql, connectionString))
                adapter.Fill(table)
            End Using
            Return table
        End Function

        Public Shared Function ExecuteStoredProcedure(ByVal name As String, ByVal parameters As Hashtable, ByVal connectionString As String, ByVal timeout As Integer) As Integer
            Using cmd As SqlCommand = Command(name, connectionString)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = timeout
                If parameters IsNot Nothing Then
                    For Each key As Object In parameters.Keys
                        cmd.Parameters.AddWithValue(CStr(key), parameters(key))
                    Next
                End If
                cmd.Connection.Open()
                Try
                    Return cmd.ExecuteNonQuery()
                Finally
                    cmd.Connection.Close()
                End Try
            End Using
        End Function
    End Class
End Namespace

Namespace NASA.PROCNASA.GLOBAL
    Public Class CONFIG
        Public Shared ReadOnly Property SystemConnectionString As String
            Get
                Return System.Configuration.ConfigurationManager.AppSettings("SystemConnectionString")
            End Get
        End Property
        Public Shared CONN_STRING_BOOK As String = SystemConnectionString
    End Class
End Namespace

Namespace LORVAVEX.PROCNASA.DataAccess
    Public Class CLS_SQL_DATA
        Inherits NASA.PROCNASA.DataAccess.CLS_DATA
        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub
    End Class

    Public Class CLS_DATA
        Inherits CLS_SQL_DATA
        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub
    End Class

    Public Class SqlHelper
        Inherits NASA.PROCNASA.DataAccess.SqlHelper
    End Class
End Namespace

Namespace LORVAVEX.EVRERA.DataAccess
    Public Class CLS_DATA
        Inherits LORVAVEX.PROCNASA.DataAccess.CLS_DATA
        Public Sub New(ByVal connectionString As String)
            MyBase.New(connectionString)
        End Sub
    End Class

    Public Class SqlHelper
        Inherits NASA.PROCNASA.DataAccess.SqlHelper
    End Class
End Namespace

Namespace LORVAVEX.PROCNASA.GLOBAL
    Public Class CONFIG
        Inherits NASA.PROCNASA.GLOBAL.CONFIG
    End Class

    Public Class CLS_User
        Public ID As Integer
        Public Login As String = Environment.UserName
        Public Iniciales As String = String.Empty
        Public Password As String = String.Empty
    End Class

    Public Class AppState
        Public Shared c As New LORVAVEX.PROCNASA.DataAccess.CLS_SQL_DATA(CONFIG.SystemConnectionString)
        Public Shared d As New CLS_User
        Public Shared ReadOnly Property UserProfile As CLS_User
            Get
                Return d
            End Get
        End Property
        Public Shared ReadOnly Property ConnectionString As String
            Get
                Return CONFIG.SystemConnectionString
            End Get
        End Property
    End Class

    Public Module Globals
        Public gUsuario As CLS_User = AppState.d
    End Module
End Namespace

Namespace LORVAVEX.EVRERA.GLOBAL
    Public Class CONFIG
        Inherits NASA.PROCNASA.GLOBAL.CONFIG
    End Class

    Public Class AppState
        Inherits LORVAVEX.PROCNASA.GLOBAL.AppState
    End Class

    ' The framework's help settings: the page address pattern ({0} the program, {1} the form) and the browser that opens it.
    Public Class LormeRaPropertiesStrings
        Public Const WebHelp As String = "help/{0}/{1}.html"
        Public Const WebBrowser As String = "xdg-open"
    End Class
End Namespace

Namespace NASA.EVRERA
    Public Class Funciones
        ' The framework's own decoding is hidden: the stand-in hands the value back unchanged.
        Public Shared Function Decodifica_(ByVal value As String) As String
            Return value
        End Function

        ' Makes sure a folder path ends with a separator, so a file name can follow it.
        Public Shared Function mod_path_(ByVal path As String) As String
            If path.EndsWith("\") OrElse path.EndsWith("/") Then Return path
            Return path & "\"
        End Function

        ' The framework's F4 lookup: shows the rows that hold the filter text in any column and
        ' returns the one chosen, or Nothing.
        Public Shared Function ayudaF4x_(ByVal rows As DataTable, ByVal filter As String, ByVal ParamArray captions As String()) As DataRow
            If rows Is Nothing Then Return Nothing
            Dim shown As DataTable = rows.Clone()
            For Each row As DataRow In rows.Rows
                If row.ItemArray.Any(Function(v) v.ToString().IndexOf(filter.Trim(), StringComparison.OrdinalIgnoreCase) >= 0) Then shown.ImportRow(row)
            Next
            If shown.Rows.Count = 0 Then Return Nothing
            Using dlg As New Form With {.Text = captions(0), .Width = 600, .Height = 400}
                Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = shown, .ReadOnly = True, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
                Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                dlg.Controls.Add(grid)
                dlg.Controls.Add(ok)
                dlg.AcceptButton = ok
                If dlg.ShowDialog() = DialogResult.OK AndAlso grid.CurrentRow IsNot Nothing Then
                    Return CType(grid.CurrentRow.DataBoundItem, DataRowView).Row
                End If
            End Using
            Return Nothing
        End Function
    End Class
End Namespace

Namespace LORVAVEX.PROCNASA
    Public Class Funciones
        Inherits NASA.EVRERA.Funciones
    End Class
End Namespace

Namespace LORVAVEX.EVRERA
    Public Class Funciones
        Inherits NASA.EVRERA.Funciones
    End Class
End Namespace
