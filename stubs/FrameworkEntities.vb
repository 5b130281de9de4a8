' Stand-in for the maker's framework entity and business classes (LORVAVEX.MINETRA.CoreFoundation):
' plain classes with the members this program calls. Those that read the framework's tables do so
' through parameterized queries on the program's connection string.
Imports System.Data.SqlClient

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook
    Public Module FrameworkQuery
        Public Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            Dim table As New DataTable
            Using cmd As New SqlCommand(sql, New SqlConnection(NASA.PROCNASA.GLOBAL.CONFIG.SystemConnectionString))
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Using adapter As New SqlDataAdapter(cmd)
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        Public Function FirstRow(ByVal table As DataTable) As DataRow
            If table.Rows.Count = 0 Then Return Nothing
            Return table.Rows(0)
        End Function
    End Module

    Public Class CLS_CONFIGIMPORTEXCEL
        Public Class Fields
            Public Const CLAVE_PRIMARIA As String = "ConfigId"
        End Class

        ' The book the framework has open; the host sets it, and App.config's CurrentBookId stands for it here.
        Public Shared CurrentBookId As Integer = CInt(Val(System.Configuration.ConfigurationManager.AppSettings("CurrentBookId")))

        Public Shared Function getBookId() As Integer
            Return CurrentBookId
        End Function

        ' The rows whose column of that name in BOOK holds the value.
        Public Shared Function getRecordByKey(ByVal field As String, ByVal value As String) As DataTable
            Return Query("SELECT * FROM BOOK WHERE [" & field.Replace("]", "]]") & "] = @p0", value)
        End Function

        Public Shared Function getConfigTable2(ByVal templateId As Integer) As DataTable
            Return Query("SELECT * FROM CONFIGIMPORTEXCEL WHERE TemplateId = @p0", templateId)
        End Function
    End Class

    Public Class CLS_BLOQUE
        Public TAB_ENC As String = String.Empty
        Public CVE_DOC As Integer
        Public DES_BLOQ As String = String.Empty
        Public EXCEL As Boolean
        Public partialName1, partialName2, partialName3, partialName4, partialName5 As String
        Private _id As Integer

        ' Column lists of the block's header (template) and detail field rows.
        Public ReadOnly Property sqlCamposENC As String
            Get
                Return FieldList(True)
            End Get
        End Property

        Public ReadOnly Property sqlCamposDET As String
            Get
                Return FieldList(False)
            End Get
        End Property

        Private Function FieldList(ByVal template As Boolean) As String
            Return String.Join(", ", Query("SELECT Campo FROM CAMPOSPLANTILLA WHERE IDBLOQUE = @p0 AND Plantilla = @p1", _id, template).Rows.Cast(Of DataRow)().Select(Function(row) row(0).ToString()))
        End Function

        Public Sub New()
        End Sub

        Public Sub New(ByVal id As Integer)
            _id = id
            Dim row As DataRow = FirstRow(Query("SELECT * FROM BLOQUE WHERE IDBLOQUE = @p0", id))
            If row IsNot Nothing Then
                TAB_ENC = row("TAB_ENC").ToString()
                partialName1 = row("partialName1").ToString()
                partialName2 = row("partialName2").ToString()
                partialName3 = row("partialName3").ToString()
                partialName4 = row("partialName4").ToString()
                partialName5 = row("partialName5").ToString()
            End If
        End Sub

        ' Stores the block and returns its new IDBLOQUE.
        Public Function insert() As Integer
            _id = CInt(FirstRow(Query("INSERT INTO BLOQUE (CVE_DOC, DES_BLOQ, EXCEL, TAB_ENC, partialName1, partialName2, partialName3, partialName4, partialName5) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8); SELECT CAST(SCOPE_IDENTITY() AS INT)", CVE_DOC, DES_BLOQ, EXCEL, TAB_ENC, partialName1, partialName2, partialName3, partialName4, partialName5))(0))
            Return _id
        End Function

        ' The blocks with their code and description as the block lookups read them.
        Public Shared Function GetAllDescBloques() As DataTable
            Return Query("SELECT IDBLOQUE AS Codigo, DES_BLOQ AS DescBloque, * FROM BLOQUE")
        End Function

        Public Function GetAllTemplateFields() As DataTable
            Return Query("SELECT * FROM CAMPOSPLANTILLA WHERE IDBLOQUE = @p0", _id)
        End Function

        Public Function GetCamposPlantilla() As DataTable
            Return Query("SELECT * FROM CAMPOSPLANTILLA WHERE IDBLOQUE = @p0 AND Plantilla = 1", _id)
        End Function
    End Class

    Public Class CLS_PLANTILLA
        Public DESC_DOC As String = String.Empty

        ' Stores the template and returns its new ID.
        Public Function insert() As Integer
            Return CInt(FirstRow(Query("INSERT INTO PLANTILLA (DESC_DOC) VALUES (@p0); SELECT CAST(SCOPE_IDENTITY() AS INT)", DESC_DOC))(0))
        End Function
    End Class

    ' One input field of a template, placed on the template's screen.
    Public Class CLS_ControlBase
        Public TipoCampo As String = String.Empty
        Public ID_Plantilla As Integer
        Public Descripcion As String = String.Empty
        Public Location As System.Drawing.Point
        Public TabIndex As Integer
        Public Width As Integer
        Public Nombre As String = String.Empty
        Public Letra As String = String.Empty
        Public OrdenCalculo As Integer

        Public Sub Insert()
            Query("INSERT INTO CONTROLBASE (TipoCampo, ID_Plantilla, Descripcion, X, Y, TabIndex, Width, Nombre, Letra, OrdenCalculo) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)", TipoCampo, ID_Plantilla, Descripcion, Location.X, Location.Y, TabIndex, Width, Nombre, Letra, OrdenCalculo)
        End Sub
    End Class

    Public Class CAMPOSPLANTILLA
        Public Enum epTipoDeDatos
            nuTXT = 1
            nuNUM = 2
            nuFEC = 3
        End Enum
    End Class

    Public Class GlobalStrings
        Public Const MSG_FIELD_OBLIGATORY As String = "MSG_FIELD_OBLIGATORY"
        Public Const MSG_INCOMPLETE_BOOK_GENERAR_ERROR0 As String = "MSG_INCOMPLETE_BOOK_GENERAR_ERROR0"
        Public Const MSG_INCOMPLETE_BOOK_GENERAR_ERROR1 As String = "MSG_INCOMPLETE_BOOK_GENERAR_ERROR1"
        Public Const MSG_PROCESS_FINISHED As String = "MSG_PROCESS_FINISHED"
    End Class

    Public Class CLS_GridColumnEnable
        Inherits System.Windows.Forms.DataGridTextBoxColumn
        Public ReadOnly Column As Integer
        Public Editable As Boolean = True
        Public Sub New(ByVal column As Integer)
            Me.Column = column
        End Sub
        Protected Overloads Overrides Sub Edit(ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal bounds As System.Drawing.Rectangle, ByVal [readOnly] As Boolean, ByVal displayText As String, ByVal cellIsVisible As Boolean)
            MyBase.Edit(source, rowNum, bounds, [readOnly] OrElse Not Editable, displayText, cellIsVisible)
        End Sub
    End Class

    Public Class CLS_TAB_EST
        Public DESCRIP As String = String.Empty
        ' The help table the entry lists and the column of it that holds the value.
        Public TABLA As String = String.Empty
        Public CAMPO1 As String = String.Empty

        Public Sub New(ByVal id As Integer)
            Dim row As DataRow = FirstRow(Query("SELECT * FROM TAB_EST WHERE ID = @p0", id))
            If row IsNot Nothing Then
                DESCRIP = row("DESCRIP").ToString()
                TABLA = row("TABLA").ToString()
                CAMPO1 = row("CAMPO1").ToString()
            End If
        End Sub

        ' Lists the help table's rows and returns the one chosen, or Nothing.
        Public Function showSimpleHelp() As DataRow
            Return NASA.EVRERA.Funciones.ayudaF4x_(Query("SELECT * FROM [" & TABLA.Replace("]", "]]") & "]"), String.Empty, DESCRIP)
        End Function
    End Class

    Public Module ModFunciones
        Private ReadOnly ReservedNames As String() = {"ADD", "ALL", "AND", "AS", "ASC", "BY", "COLUMN", "CREATE", "DATE", "DELETE", "DESC", "DISTINCT", "DROP", "FROM", "GROUP", "INDEX", "INSERT", "INTO", "JOIN", "KEY", "NOT", "NULL", "OR", "ORDER", "SELECT", "SET", "TABLE", "UPDATE", "USER", "VALUES", "WHERE"}

        Public Function isReservedName(ByVal name As String) As Boolean
            Return Array.IndexOf(ReservedNames, name.ToUpperInvariant()) >= 0
        End Function
    End Module
End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects
    Public Class CLS_BookInfo
        Public Id As Integer
        Public Name As String = String.Empty
        Public TemplateId As Integer
        Public HeaderTableName As String = String.Empty
        Public PartialName1 As String = String.Empty
    End Class

    Public Class CLS_FileAttachInfo
        Public ProgramSec As String = String.Empty
        Public IdSec As Integer
        Public FileName As String = String.Empty
        Public ContentType As String = String.Empty
        Public AttachDate As Date
        Public FileData As Byte()
    End Class

    Public Class CLS_BookInfo_Item
        Public Id As Integer
        Public Name As String = String.Empty
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
    Public Class CLS_FileAttach
        Public ConnectionString As String

        ' Stores the attached file with the record it belongs to.
        Public Sub Save(ByVal info As EntityObjects.CLS_FileAttachInfo)
            Using cmd As New SqlCommand("INSERT INTO FILEATTACH (ProgramSec, IdSec, FileName, ContentType, AttachDate, FileData) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", New SqlConnection(ConnectionString))
                For Each value As Object In New Object() {info.ProgramSec, info.IdSec, info.FileName, info.ContentType, info.AttachDate, info.FileData}
                    cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, value)
                Next
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
                cmd.Connection.Close()
            End Using
        End Sub
    End Class

    Partial Public Class CLS_Book
        ' The Id of the book with that name, or 0 when there is none.
        Public Function GetId(ByVal key As String) As Integer
            Dim book As EntityObjects.CLS_BookInfo = GetBook(key)
            Return If(book Is Nothing, 0, book.Id)
        End Function

        Public Function GetBook(ByVal id As Integer) As EntityObjects.CLS_BookInfo
            Return ToBook(FirstRow(Query("SELECT * FROM BOOK WHERE Id = @p0", id)))
        End Function

        ' The book of that name, or of that Id given as text.
        Public Function GetBook(ByVal key As String) As EntityObjects.CLS_BookInfo
            Return ToBook(FirstRow(Query("SELECT * FROM BOOK WHERE Name = @p0 OR CAST(Id AS NVARCHAR(20)) = @p0", key)))
        End Function

        Private Shared Function ToBook(ByVal row As DataRow) As EntityObjects.CLS_BookInfo
            If row Is Nothing Then Return Nothing
            Return New EntityObjects.CLS_BookInfo With {.Id = CInt(row("Id")), .Name = row("Name").ToString(), .TemplateId = CInt(row("TemplateId")), .HeaderTableName = row("HeaderTableName").ToString(), .PartialName1 = row("PartialName1").ToString()}
        End Function
    End Class
End Namespace

Namespace LORVAVEX.PROCNASA
    ' The framework's help-topic helper: names the help page of the running program.
    Public Class p
        Public Shared Function h() As String
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        End Function
    End Class
End Namespace

Public Module FrameworkConstants
    Public Const NOMBRE_TABLA_PARRAFO As String = "PARRAFO"
End Module

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects
    Public Class CLS_BookInfo_Long
        Inherits CLS_BookInfo
    End Class

    Public Class CLS_AccountingSystemInfo
        Public Id As Integer
        Public Clave As String = String.Empty
        Public Nombre As String = String.Empty
        Public BookRelacionCuentaDepto As Integer
    End Class

    Public Class CLS_ProceduresDbInfo
        Public Id As Integer
        Public Name As String = String.Empty
    End Class

    Public Class CLS_ProgramParametersInfo
        Public Name As String = String.Empty
        Public Value As String = String.Empty
    End Class

    Public Class CLS_ReportInfo
        Public Name As String = String.Empty
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
    Partial Public Class CLS_Book
        Public Function GetBook_Long(ByVal key As String) As EntityObjects.CLS_BookInfo_Long
            Dim row As DataRow = FirstRow(Query("SELECT * FROM BOOK WHERE Name = @p0", key))
            If row Is Nothing Then Return Nothing
            Return New EntityObjects.CLS_BookInfo_Long With {.Id = CInt(row("Id")), .Name = row("Name").ToString(), .HeaderTableName = row("HeaderTableName").ToString()}
        End Function
    End Class

    Public Class CLS_AccountingSystemBAL
        Public Function GetEntityObjects(ByVal clave As String) As EntityObjects.CLS_AccountingSystemInfo
            Return ToInfo(FirstRow(Query("SELECT * FROM ACCOUNTINGSYSTEM WHERE Clave = @p0", clave)))
        End Function

        Public Function GetEntityObjects(ByVal id As Integer) As EntityObjects.CLS_AccountingSystemInfo
            Return ToInfo(FirstRow(Query("SELECT * FROM ACCOUNTINGSYSTEM WHERE Id = @p0", id)))
        End Function

        Private Shared Function ToInfo(ByVal row As DataRow) As EntityObjects.CLS_AccountingSystemInfo
            If row Is Nothing Then Return Nothing
            Return New EntityObjects.CLS_AccountingSystemInfo With {.Id = CInt(row("Id")), .Clave = row("Clave").ToString(), .Nombre = row("Nombre").ToString(), .BookRelacionCuentaDepto = CInt(row("BookRelacionCuentaDepto"))}
        End Function
    End Class

    Public Class CLS_ProceduresDbBAL
        Public Function GetEntityObjects(ByVal id As Integer) As EntityObjects.CLS_ProceduresDbInfo
            Dim row As DataRow = FirstRow(Query("SELECT * FROM PROCEDURESDB WHERE Id = @p0", id))
            If row Is Nothing Then Return Nothing
            Return New EntityObjects.CLS_ProceduresDbInfo With {.Id = id, .Name = row("Name").ToString()}
        End Function
    End Class

    Public Class CLS_ProgramParametersBAL
        Public Function GetEntityObjectsList(ByVal procedureId As Integer) As List(Of EntityObjects.CLS_ProgramParametersInfo)
            Dim list As New List(Of EntityObjects.CLS_ProgramParametersInfo)
            For Each row As DataRow In Query("SELECT * FROM PROGRAMPARAMETERS WHERE ProcedureId = @p0", procedureId).Rows
                list.Add(New EntityObjects.CLS_ProgramParametersInfo With {.Name = row("Name").ToString(), .Value = row("Value").ToString()})
            Next
            Return list
        End Function
    End Class

    Public Class CLS_CuentaContableBAL
        Private Function GetOrCreateReport(ByVal kind As String, ByVal name As String, ByVal ParamArray values As String()) As EntityObjects.CLS_ReportInfo
            If FirstRow(Query("SELECT * FROM REPORTS WHERE Name = @p0", name)) Is Nothing Then
                Query("INSERT INTO REPORTS (Name, Kind, Arguments) VALUES (@p0, @p1, @p2)", name, kind, String.Join("|", values))
            End If
            Return New EntityObjects.CLS_ReportInfo With {.Name = name}
        End Function

        Public Function GetOrCreateAuxiliarMensualDeptoReport(ByVal name As String, ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String) As EntityObjects.CLS_ReportInfo
            Return GetOrCreateReport("MensualDepto", name, a, b, c, d)
        End Function

        Public Function GetOrCreateAuxiliarAnualDeptoNivelReport(ByVal name As String, ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String) As EntityObjects.CLS_ReportInfo
            Return GetOrCreateReport("AnualDeptoNivel", name, a, b, c, d)
        End Function

        Public Function GetOrCreateAuxiliarMensualDeptoNivelReport(ByVal name As String, ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String) As EntityObjects.CLS_ReportInfo
            Return GetOrCreateReport("MensualDeptoNivel", name, a, b, c, d)
        End Function
    End Class

    Public Class CLS_VirtualBook
        Public Enum eSourceType
            VirtualBook = 1
        End Enum

        Public Shared Function CreateVirtualBook(ByVal source As eSourceType) As Integer
            Return CInt(FirstRow(Query("INSERT INTO VIRTUALBOOK (SourceType) VALUES (@p0); SELECT CAST(SCOPE_IDENTITY() AS INT)", CInt(source)))(0))
        End Function
    End Class

    Public Class CLS_Backup
        Public Sub ExecuteBackUp(ByVal backupDB As Boolean)
            If Not backupDB Then Return
            Dim builder As New SqlConnectionStringBuilder(NASA.PROCNASA.GLOBAL.CONFIG.SystemConnectionString)
            Dim file As String = IO.Path.Combine(System.Windows.Forms.Application.StartupPath, builder.InitialCatalog & ".bak")
            ' The backup replaces the one made before.
            IO.File.Delete(file)
            Query("BACKUP DATABASE [" & builder.InitialCatalog.Replace("]", "]]") & "] TO DISK = @p0", file)
        End Sub
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.CoreFoundation.Estuder.BusinessLayer
    Public Class CLS_ProductInfo
        Public EstuderVersion As String = String.Empty

        Public Function GetEntityObject() As CLS_ProductInfo
            Dim row As DataRow = LORVAVEX.MINETRA.CoreFoundation.eBook.FirstRow(LORVAVEX.MINETRA.CoreFoundation.eBook.Query("SELECT * FROM PRODUCT"))
            Return New CLS_ProductInfo With {.EstuderVersion = If(row Is Nothing, String.Empty, row("EstuderVersion").ToString())}
        End Function
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.WinForms.Chk_Net
    Public Class CLS_ChkNet
        ' Checks that every table of the database answers a read.
        Public Shared Sub ChkNetVerifyTables()
            For Each row As DataRow In LORVAVEX.MINETRA.CoreFoundation.eBook.Query("SELECT TABLE_SCHEMA, TABLE_NAME FROM INFORMATION_SCHEMA.TABLES").Rows
                LORVAVEX.MINETRA.CoreFoundation.eBook.Query("SELECT * FROM [" & row(0).ToString() & "].[" & row(1).ToString() & "] WHERE 1 = 0")
            Next
        End Sub
    End Class
End Namespace
