' Stand-in for the maker's framework screens that the menu opens: plain forms that carry the
' values the menu hands them.
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects

Namespace LORVAVEX.MINETRA.WinForms.eBook.Forms
    Public Class FrameworkScreen
        Inherits System.Windows.Forms.Form
        Public Sub New()
            Text = [GetType]().Name
        End Sub
    End Class

    Public Class xEBC120013 : Inherits FrameworkScreen : End Class
    Public Class xEBC260010 : Inherits FrameworkScreen : End Class
    Public Class xEBC570011 : Inherits FrameworkScreen : End Class
    Public Class xEBC590011 : Inherits FrameworkScreen : End Class
    Public Class xEBC700011 : Inherits FrameworkScreen : End Class
    Public Class xEBC730011 : Inherits FrameworkScreen : End Class
    Public Class xEBC750010 : Inherits FrameworkScreen : End Class
    Public Class xEBC760010 : Inherits FrameworkScreen : End Class
    Public Class xEBC790010 : Inherits FrameworkScreen : End Class
    Public Class xEBC800010 : Inherits FrameworkScreen : End Class
    Public Class xEBC820010 : Inherits FrameworkScreen : End Class
    Public Class xEBC820020 : Inherits FrameworkScreen : End Class
    Public Class xEBC900010 : Inherits FrameworkScreen : End Class
    Public Class xEBC930010 : Inherits FrameworkScreen : End Class
    Public Class xEBC970010 : Inherits FrameworkScreen : End Class
    Public Class xEBD100010 : Inherits FrameworkScreen : End Class
    Public Class xEBD140010 : Inherits FrameworkScreen : End Class
    Public Class xEBD160010 : Inherits FrameworkScreen : End Class
    Public Class xEBD200010 : Inherits FrameworkScreen : End Class
    Public Class xEBD260010 : Inherits FrameworkScreen : End Class
    Public Class xEBD330010 : Inherits FrameworkScreen : End Class
    Public Class xEBD350010 : Inherits FrameworkScreen : End Class
    Public Class xEBD450010 : Inherits FrameworkScreen : End Class
    Public Class xEBD480010 : Inherits FrameworkScreen : End Class
    Public Class xEBD600010 : Inherits FrameworkScreen : End Class
    Public Class xEBD650010 : Inherits FrameworkScreen : End Class
    Public Class xEBP160011 : Inherits FrameworkScreen : End Class
    Public Class xEBP170010 : Inherits FrameworkScreen : End Class
    Public Class xEBR140011 : Inherits FrameworkScreen : End Class
    Public Class xEBW100010 : Inherits FrameworkScreen : End Class
    Public Class xESC100013 : Inherits FrameworkScreen : End Class
    Public Class xESC120011 : Inherits FrameworkScreen : End Class
    Public Class xESC140011 : Inherits FrameworkScreen : End Class
    Public Class xESC150011 : Inherits FrameworkScreen : End Class
    Public Class xESC320010 : Inherits FrameworkScreen : End Class
    Public Class xPWC270010 : Inherits FrameworkScreen : End Class
    Public Class xPWC280010 : Inherits FrameworkScreen : End Class
    Public Class xPWC290010 : Inherits FrameworkScreen : End Class
    Public Class xSCC120010 : Inherits FrameworkScreen : End Class
    Public Class EC300013 : Inherits FrameworkScreen : End Class
    Public Class EC550010 : Inherits FrameworkScreen : End Class
    Public Class TriggersMinetra : Inherits FrameworkScreen : End Class
    Public Class xCheckBiblio : Inherits FrameworkScreen : End Class
    Public Class xAsisCheckBiblio : Inherits FrameworkScreen : End Class
    Public Class frmEspiritBooks : Inherits FrameworkScreen : End Class

    Public Class xEBR160011 : Inherits FrameworkScreen : End Class

    Public Class xEBC440013 : Inherits FrameworkScreen
        Public ShowSelectionPanel As Boolean = True
        Public AllowVariableFilters As Boolean
    End Class

    Public Class xEBC280012 : Inherits FrameworkScreen
        Public UseTabularView As Boolean
    End Class

    Public Class xEBC100013 : Inherits FrameworkScreen
        Public ReadOnly VirtualBookId As Integer
        Public esVirtual As Boolean
        Public Sub New(ByVal virtualBookId As Integer)
            Me.VirtualBookId = virtualBookId
        End Sub
    End Class

    Public Class xEBD190010 : Inherits FrameworkScreen
        Public ProcedureInfo As CLS_ProceduresDbInfo
        Public ProgramParameters As List(Of CLS_ProgramParametersInfo)
    End Class

    Public Class xEBD240010 : Inherits FrameworkScreen
        Public AccountingSystemInfo As CLS_AccountingSystemInfo
    End Class

    Public Class xEBD220010 : Inherits FrameworkScreen
        Public AccountingSystemInfo As CLS_AccountingSystemInfo
        Public ProgramName, SectionName, TipoDeProceso As String
    End Class

    Public Class xEBC850010 : Inherits FrameworkScreen
        Public idConfigIntegrador As Integer
        Public ClientId As Integer
    End Class

    Public Class xSCC130011 : Inherits FrameworkScreen
        Public UserId As Integer
        Public UserLogin As String
    End Class

    Public Class frmGrabaCampo : Inherits FrameworkScreen
        Public IdFactura As String
        Public Serie As String
    End Class

    Public Class xEBN180021 : Inherits FrameworkScreen
        Public ReadOnly HeaderTableName As String
        Public Num_Doc As Integer
        Public Note As String = String.Empty
        Public Sub New(ByVal headerTableName As String, ByVal numDoc As Integer)
            Me.HeaderTableName = headerTableName
            Num_Doc = numDoc
        End Sub
        Public Sub SaveNote()
            NASA.PROCNASA.DataAccess.SqlHelper.ExecuteStoredProcedure("SaveNote", New Hashtable From {{"@Table", HeaderTableName}, {"@NumDoc", Num_Doc}, {"@Note", Note}}, NASA.PROCNASA.GLOBAL.CONFIG.CONN_STRING_BOOK, 0)
        End Sub
    End Class
End Namespace
