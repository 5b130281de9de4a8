' Builds SQL Server connections from an XML settings file and prepares a data adapter whose
' insert, update and delete commands are generated from a select statement. LoadConfiguration
' tests a connection and keeps it. InitializeAdapter builds the adapter on a caller's connection,
' while Connect reads the file and builds both. All three report through one shared success flag
' and message field instead of throwing.
Imports System.Data.SqlClient
Imports System.IO

Public NotInheritable Class DatabaseManager
    ''' <summary>
    ''' Reflects only the most recent setup call, since each of the three overwrites it.
    ''' </summary>
    Private _ConexionOk As Boolean
    Private _Mensaje As String
    Private _ArchivoIni As String
    Private _Conexion As SqlConnection
    Private _Adaptador As SqlDataAdapter
    Private _Comando As SqlCommandBuilder
    Private _ComandoSQL As SqlCommand = New SqlCommand

    Public Sub New(ByVal ArchivoIniFuente As String)
        _ArchivoIni = ArchivoIniFuente
    End Sub

    Public Sub New()
        ' Resolved once at construction, so later changes of working directory do not move the
        ' file.
        _ArchivoIni = Environment.CurrentDirectory & "\CIS.INI"
    End Sub

    Public Function GetConnection() As SqlConnection
        GetConnection = (_Conexion)
    End Function

    Public Function GetDataAdapter() As SqlDataAdapter
        GetDataAdapter = _Adaptador
    End Function

    Public Function GetIsLoaded() As Boolean
        GetIsLoaded = _ConexionOk
    End Function

    Public Function GetLastError() As String
        GetLastError = _Mensaje
    End Function

    Public Function GetCommand() As SqlCommand
        Return _ComandoSQL
    End Function

    Public Sub LoadConfiguration()

        Try
            _ConexionOk = False
            Dim archivo As New IO.FileInfo(_ArchivoIni)
            ' Reports a missing file through the message field before ReadXml could throw.
            If archivo.Exists = False Then
                _ConexionOk = False
                _Mensaje = "Archivo Ini no existe"
                Exit Sub
            End If

            Dim data As New DataSet("INI")
            data.ReadXml(_ArchivoIni)
            ' Values come from the first row of SIF_TABLA; the stored password passes through
            ' Decodifica_ first. A missing table, row or column throws into the catch.
            _Conexion = New SqlConnection("Data Source=" & data.Tables("SIF_TABLA").Rows(0).Item("Servidor") & ";Persist Security Info=True;User ID=" & data.Tables("SIF_TABLA").Rows(0).Item("Usuario") & ";Password=" & NASA.EVRERA.Funciones.Decodifica_(CStr(data.Tables("SIF_TABLA").Rows(0).Item("Clave"))) & ";Timeout=" & data.Tables("SIF_TABLA").Rows(0).Item("TimeOut"))
            _Conexion.Open()
            ' Opening only proves the settings work; the connection is kept closed.
            _Conexion.Close()
            _ConexionOk = True
        Catch ex As Exception
            _ConexionOk = False
            _Mensaje = ex.Message
        End Try

    End Sub

    Public Sub InitializeAdapter(ByVal Sql As String, ByVal Cn As SqlConnection)
        Try
            _Adaptador = New SqlDataAdapter(Sql, Cn)
            _Comando = New SqlCommandBuilder(_Adaptador)
            ' The builder needs the select to return a key column; otherwise these getters throw
            ' and the flag stays false.
            _Adaptador.UpdateCommand = _Comando.GetUpdateCommand()
            _Adaptador.InsertCommand = _Comando.GetInsertCommand()
            _Adaptador.DeleteCommand = _Comando.GetDeleteCommand()
            _ConexionOk = True
        Catch ex As Exception
            _ConexionOk = False
            _Mensaje = ex.Message
        End Try
    End Sub

    Public Sub Connect(ByVal Sql As String)
        Try
            _ConexionOk = False
            Dim archivo As New IO.FileInfo(_ArchivoIni)
            If archivo.Exists = False Then
                _ConexionOk = False
                _Mensaje = "Archivo Ini no existe"
                Exit Sub
            End If

            Dim data As New DataSet("INI")
            data.ReadXml(_ArchivoIni)
            ' Not opened or stored in _Conexion; the adapter opens and closes it itself when
            ' filling or updating.
            Dim cn = New SqlConnection("Data Source=" & data.Tables("SIF_TABLA").Rows(0).Item("Servidor") & ";Persist Security Info=True;User ID=" & data.Tables("SIF_TABLA").Rows(0).Item("Usuario") & ";Password=" & NASA.EVRERA.Funciones.Decodifica_(CStr(data.Tables("SIF_TABLA").Rows(0).Item("Clave"))) & ";Timeout=" & data.Tables("SIF_TABLA").Rows(0).Item("TimeOut"))

            _Adaptador = New SqlDataAdapter(Sql, cn)
            _Comando = New SqlCommandBuilder(_Adaptador)
            _Adaptador.UpdateCommand = _Comando.GetUpdateCommand()
            _Adaptador.InsertCommand = _Comando.GetInsertCommand()
            _Adaptador.DeleteCommand = _Comando.GetDeleteCommand()
            _ConexionOk = True
        Catch ex As Exception
            _ConexionOk = False
            _Mensaje = ex.Message

        End Try
    End Sub
End Class
