' Turns a menu option key into the action it names. PerformOption trims and upper-cases
' m_OptionKeys, matches it against keys from StringResolver, and calls one private handler per
' key. Most handlers build a form and pass it to ShowChildForm, which shows it as an MDI child
' when ParentForm is set and as a modal dialog when it is not. Some options first check the count
' of ParameterList or m_ParameterList, inherited from BaseMenuOptions, and may stop the
' application with End. Other handlers run stored procedures or SQL, create reports, run backups
' or start external programs, and an unknown key shows a message.
Imports System.Data.SqlClient
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.InternalBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks
Imports LORVAVEX.MINETRA.CoreFoundation.Estuder.BusinessLayer
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.WinForms.ABCP.Forms
Imports LORVAVEX.MINETRA.WinForms.Chk_Net
Imports LORVAVEX.MINETRA.WinForms.Common
Imports LORVAVEX.MINETRA.WinForms.Common.Classes
Imports LORVAVEX.MINETRA.WinForms.eBook
Imports LORVAVEX.MINETRA.WinForms.eBook.Forms
Imports LORVAVEX.MINETRA.WinForms.Estuder.Forms
Imports LORVAVEX.MINETRA.WinForms.Schedule.Forms
Imports LORVAVEX.PROCNASA.DataAccess
Imports LORVAVEX.PROCNASA.GLOBAL

''' <summary>
''' Sealed menu handler; the option key, the parameter lists and ParentForm all come from
''' BaseMenuOptions and must be set before PerformOption runs.
''' </summary>
Public NotInheritable Class MainMenuOptions
    Inherits BaseMenuOptions

#Region " Public Methods "
    ''' <summary>
    ''' Only the incoming key is trimmed and upper-cased, so a case matches only if its resolved
    ''' value is already upper-case with no outer spaces. The first matching Case wins, and every
    ''' other key falls to Case Else.
    ''' </summary>
    Public Overrides Sub PerformOption()
        Select Case m_OptionKeys.Trim().ToUpper()
            Case StringResolver.Resolve(743546907)
                ESC320010()
            Case StringResolver.Resolve(743546899)
                ParameterPassing()
            Case StringResolver.Resolve(743546921)
                IngresosIva()
            Case StringResolver.Resolve(743546943)
                ConsultaAsientos()
            Case StringResolver.Resolve(743546933)
                CerrarPeriodo()
            Case StringResolver.Resolve(743547083)
                ProyectarCuentasAntiguasEstudiantes()
            Case StringResolver.Resolve(743547073)
                ShowUtilityDialogZa()
            Case StringResolver.Resolve(743547094)
                ShowUtilityDialogQa()
            Case StringResolver.Resolve(743547115)
                EstadoResultados()
            Case StringResolver.Resolve(743547104)
                EC300013()
            Case StringResolver.Resolve(743547125)
                EBC570011()
            Case StringResolver.Resolve(743547019)
                StoredProceduresDesigner()
            Case StringResolver.Resolve(743547009)
                EBC730011()
            Case StringResolver.Resolve(743547031)
                EBC750010()
            Case StringResolver.Resolve(743547053)
                xEBC800010()
            Case StringResolver.Resolve(743547043)
                xEBC760010()
            Case StringResolver.Resolve(743547065)
                xEBC820010()
            Case StringResolver.Resolve(743548751)
                xCC850010()
            Case StringResolver.Resolve(743548740)
                EC700010()
            Case StringResolver.Resolve(743548762)
                ' The End after this call stops the whole application as soon as the external
                ' process has been started, so nothing after this option ever runs.
                EC390010()
                End
            Case StringResolver.Resolve(743548781)
                EC300012()
            Case StringResolver.Resolve(743548799)
                xEBC900010()
            Case StringResolver.Resolve(743548789)
                xEBC930010()
            Case StringResolver.Resolve(743548683)
                Balanza()
            Case StringResolver.Resolve(743548673)
                xEBC280012()
            Case StringResolver.Resolve(743548696)
                xEBC280012_TabularView()
            Case StringResolver.Resolve(743548719)
                xEBR140011()
            Case StringResolver.Resolve(743548710)
                xEBR160011()
            Case StringResolver.Resolve(743548733)
                xEBR200013()
            Case StringResolver.Resolve(743548723)
                xEBR380010()
            Case StringResolver.Resolve(743548873)
                EBC700011()
            Case StringResolver.Resolve(743548864)
                TriggersConsul()
            Case StringResolver.Resolve(743548886)
                CheckBiblio()
            Case StringResolver.Resolve(743548908)
                xEBP160011()
            Case StringResolver.Resolve(743548899)
                xEBP170010()
            Case StringResolver.Resolve(743548922)
                xEBR180012()
            Case StringResolver.Resolve(743548913)
                xEBR190013()
            Case StringResolver.Resolve(743548808)
                xEBR130010()
            Case StringResolver.Resolve(743548830)
                xEBR150010()
            Case StringResolver.Resolve(743548820)
                EBR160010()
            Case StringResolver.Resolve(743548843)
                xEBR170010()
            Case StringResolver.Resolve(743548834)
                EC550010()
            Case StringResolver.Resolve(743548857)
                VerifyNetTables()
            Case StringResolver.Resolve(743548848)
                EBC170011()
            Case StringResolver.Resolve(743548487)
                EBC130011()
            Case StringResolver.Resolve(743548510)
                EBC060011()
            Case StringResolver.Resolve(743548501)
                xEBC080012()
            Case StringResolver.Resolve(743548524)
                EBC200013()
            Case StringResolver.Resolve(743548515)
                ImportItemsFromAddendasXML()
            Case StringResolver.Resolve(743548538)
                ImportItemsFromCFDXML()
            Case StringResolver.Resolve(743548529)
                AsisBooks()
            Case StringResolver.Resolve(743548424)
                xESC100013()
            Case StringResolver.Resolve(743548416)
                xPWC270010()
            Case StringResolver.Resolve(743548440)
                xEBC790010()
            Case StringResolver.Resolve(743548462)
                EBS030011()
            Case StringResolver.Resolve(743548454)
                ' Loads a book by a fixed resolved name and discards the result; any effect comes
                ' from GetBook_Long itself.
                Dim book As New CLS_Book
                book.GetBook_Long(StringResolver.Resolve(743547935))
            Case StringResolver.Resolve(743548474)
                ' Needs exactly two parameters. With {"123","A"}, idFactura is "123" and serie is
                ' "A"; with any other count a message is shown and End stops the application, so
                ' ListaClientes never runs with Nothing values.
                Dim idFactura As String = Nothing
                Dim serie As String = Nothing
                If ParameterList.Count = 2 Then
                    idFactura = ParameterList(0).ToString()
                    serie = ParameterList(1).ToString()
                Else
                    MessageBox.Show(StringResolver.Resolve(743547940), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End
                End If
                ListaClientes(idFactura, serie)
            Case StringResolver.Resolve(743548466)
                ' Needs exactly one parameter. CInt turns text such as "42" into 42; text that is
                ' not numeric throws here, and PerformOption does not catch it.
                Dim clientId As Integer = 0
                If ParameterList.Count = 1 Then
                    clientId = CInt(ParameterList(0))
                Else
                    MessageBox.Show(StringResolver.Resolve(743548037), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End
                End If
                ClienteIntegrador(clientId)
            Case StringResolver.Resolve(743548637)
                ' Needs two parameters: the key is taken as is and the document number goes
                ' through CInt. Any other count shows a message and ends the application.
                Dim clave As String = String.Empty
                Dim numDoc As Integer = 0
                If ParameterList.Count = 2 Then
                    clave = ParameterList(0)
                    numDoc = CInt(ParameterList(1))
                Else
                    MessageBox.Show(StringResolver.Resolve(743548086), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End
                End If
                CapturaNotaDocumento(clave, numDoc)
            Case StringResolver.Resolve(743548647)
                EstadoDeResultadosOficial()
            Case StringResolver.Resolve(743548662)
                BalanzaDeComprobacionOficial()
            Case StringResolver.Resolve(743548549)
                xEBD100010()
            Case StringResolver.Resolve(743548563)
                xESC120011()
            Case StringResolver.Resolve(743548578)
                xPWC280010()
            Case StringResolver.Resolve(743548593)
                xPWC290010()
            Case StringResolver.Resolve(743548224)
                ESC140011()
            Case StringResolver.Resolve(743548271)
                ESC150011()
            Case StringResolver.Resolve(743548286)
                EBD140010()
            Case StringResolver.Resolve(743548173)
                EntityObjectDesigner()
            Case StringResolver.Resolve(743548188)
                ' The system key is optional. If the count is zero or greater than one,
                ' claveSistema stays empty and ReportDesign still runs and looks up the empty key.
                Dim claveSistema As String = String.Empty
                If ParameterList.Count = 1 Then
                    claveSistema = ParameterList(0).ToString().Trim()
                End If
                ReportDesign(claveSistema)
            Case StringResolver.Resolve(743548203)
                EBD510010()
            Case StringResolver.Resolve(743548193)
                EBD540011()
            Case StringResolver.Resolve(743548216)
                EBD190010()
            Case StringResolver.Resolve(743548355)
                ' Defaults to True. Only when exactly one parameter is given does the flag become
                ' the result of comparing that trimmed value with a resolved literal.
                Dim backupDB As Boolean = True
                If ParameterList.Count = 1 Then
                    backupDB = ParameterList(0).Trim() = StringResolver.Resolve(743549700)
                End If
                Backupfile(backupDB)
            Case StringResolver.Resolve(743548374)
                EspiritBooks()
            Case StringResolver.Resolve(743548387)
                xEBD260010()
            Case StringResolver.Resolve(743548402)
                xEBD330010()
            Case StringResolver.Resolve(743548289)
                xEBD350010()
            Case StringResolver.Resolve(743548304)
                xAsisCheckBiblio()
            Case StringResolver.Resolve(743548322)
                ' The first parameter is the directory name and the second, optional one is the
                ' series. With {"D1"} the series is empty. With no parameters nothing runs. With
                ' three or more, the series is also empty, because the check is for exactly two.
                Dim serieDir As String = String.Empty
                If ParameterList.Count = 2 Then
                    serieDir = ParameterList(1).ToString().Trim()
                End If
                If ParameterList.Count > 0 Then ImportDirVta(ParameterList(0).ToString().Trim(), serieDir)
            Case StringResolver.Resolve(743548341)
                DocumentosRFC()
            Case StringResolver.Resolve(743547972)
                xEBD480010()
            Case StringResolver.Resolve(743547987)
                DocumentMaint()
            Case StringResolver.Resolve(743548002)
                ShowUtilityFormAa()
            Case StringResolver.Resolve(743548025)
                ' Shown without a wrapper method, so it follows the same MDI-or-modal rule as the
                ' other forms.
                ShowChildForm(New xEBD600010())
            Case StringResolver.Resolve(743548016)
                xEBD650010()
            Case Else
                MessageBox.Show(StringResolver.Resolve(743549724))
        End Select
    End Sub
#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Runs one SQL text command on the system database. Errors go to a message box and are not
    ''' rethrown. cn starts as Nothing, so if the constructor fails, the Finally check skips Close.
    ''' Calling Close again on a connection that is already closed is allowed by SqlConnection.
    ''' </summary>
    Private Sub ImportDirVta(ByVal nombreDir As String, ByVal serie As String)
        Dim cn As SqlConnection
        Try
            cn = New SqlConnection(CONFIG.SystemConnectionString)

            ' Each single quote in both values is doubled, which is how a quote is written inside
            ' a T-SQL string literal, for example O'Hara becomes O''Hara. The statement text is
            ' the resolved pieces with the two values placed between them.
            Dim cmd As New SqlCommand(StringResolver.Resolve(743549909) + Replace(nombreDir, "'", "''") + StringResolver.Resolve(743549947) + Replace(serie, "'", "''"), cn)
            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Sub

    Private Sub AsisBooks()
        Dim path As String
        ' The path comes from a resolved format string with the application startup folder as
        ' argument {0}. The file is started only if it exists on disk; otherwise an information
        ' message is shown.
        path = String.Format(StringResolver.Resolve(743549939), Application.StartupPath)
        If IO.File.Exists(path) Then
            Process.Start(path)
        Else
            MessageBox.Show(StringResolver.Resolve(743549847), StringResolver.Resolve(743549508), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Shared by almost every handler. With no ParentForm the form opens modally and this call
    ''' blocks until it closes. With a parent it becomes a non-modal MDI child and control returns
    ''' at once, so code after ShowChildForm does not wait for the user.
    ''' </summary>
    Private Sub ShowChildForm(ByVal o_Form As Form)
        If ParentForm Is Nothing Then
            o_Form.ShowDialog()
        Else
            o_Form.MdiParent = ParentForm
            o_Form.Show()
        End If
    End Sub

    ''' <summary>
    ''' The first parameter is a procedure id. The procedure and its declared program parameters are
    ''' loaded by that id. If the procedure has parameters, a form collects their values; if not, it
    ''' runs right away. With an empty parameter list the option does nothing.
    ''' </summary>
    Private Sub EBD190010()
        If m_ParameterList.Count > 0 Then
            Dim proID As Integer = CType(m_ParameterList(0), Integer)

            Dim procedureBAL As New CLS_ProceduresDbBAL
            Dim paramsBal As New CLS_ProgramParametersBAL

            Dim procedureInfo As CLS_ProceduresDbInfo = procedureBAL.GetEntityObjects(proID)
            Dim params As List(Of CLS_ProgramParametersInfo) = paramsBal.GetEntityObjectsList(proID)

            ' pkValues stays Nothing, and that is the value set passed when the procedure declares
            ' no parameters.
            Dim pkValues As Hashtable = Nothing
            If params IsNot Nothing AndAlso params.Count > 0 Then
                Using newForm As New xEBD190010
                    newForm.ProcedureInfo = procedureInfo
                    newForm.ProgramParameters = params
                    newForm.ShowDialog()
                End Using
            Else
                ' procedureInfo is used without a Nothing check, so the id must match a stored
                ' procedure record. The success message appears only if the call returned without
                ' throwing.
                SqlHelper.ExecuteStoredProcedure(procedureInfo.Name, pkValues, CONFIG.SystemConnectionString, 0)
                MessageBox.Show(StringResolver.Resolve(743549522), StringResolver.Resolve(743549508), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    Private Sub EntityObjectDesigner()

        ShowChildForm(New xEBD200010())

    End Sub

    ''' <summary>
    ''' Looks up an accounting system by key and has three outcomes. If the system exists and
    ''' BookRelacionCuentaDepto is above zero, the designer opens. If that value is zero or less,
    ''' one message is shown, and a missing system gets another. Any exception is shown with a
    ''' resolved prefix.
    ''' </summary>
    Private Sub ReportDesign(ByVal clave As String)
        Dim entity As CLS_AccountingSystemInfo
        Try
            Dim bal As New CLS_AccountingSystemBAL
            entity = bal.GetEntityObjects(clave)
            If Not entity Is Nothing Then
                If entity.BookRelacionCuentaDepto > 0 Then
                    Dim newForm As New xEBD240010() With {.AccountingSystemInfo = entity}
                    newForm.ShowDialog()
                Else
                    MessageBox.Show(StringResolver.Resolve(743549451) & clave & StringResolver.Resolve(743549641), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show(StringResolver.Resolve(743549451) & clave & StringResolver.Resolve(743549690), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743549576) & ex.Message)
        End Try

    End Sub

    Private Sub EBD140010()
        ShowChildForm(New xEBD140010())
    End Sub

    Private Sub ESC150011()
        ShowChildForm(New xESC150011())
    End Sub

    Private Sub ESC140011()
        ShowChildForm(New xESC140011())
    End Sub

    Private Sub ESC320010()
        Using frm As New xESC320010()
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub ParameterPassing()
        ShowChildForm(New xEBD100010())
    End Sub

    Private Sub ListaClientes(ByVal idFactura As String, ByVal serie As String)
        ' The invoice id and series are set as properties before the form is shown, so they are
        ' available when it loads.
        Dim frm As New frmGrabaCampo
        frm.IdFactura = idFactura
        frm.Serie = serie
        ShowChildForm(frm)
    End Sub

    Private Sub ClienteIntegrador(ByVal clientId As Integer)
        Dim frm As xEBC850010
        Try
            ' Both properties are set before ShowDialog, and the form is disposed once the dialog
            ' closes. A failure anywhere in this block is reported in a message box rather than
            ' thrown.
            frm = New xEBC850010()
            frm.idConfigIntegrador = 1
            frm.ClientId = clientId
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743549623) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks its inputs first: an empty key and a zero document number each get their own message
    ''' and return early. It then looks up the header row for the key in a fixed book, finds the
    ''' book the row points to, and opens the note form on that book's header table.
    ''' </summary>
    Private Sub CapturaNotaDocumento(ByVal clave As String, ByVal numDoc As Integer)
        Dim dt As DataTable
        Dim book As CLS_Book
        Dim bookInfo As CLS_BookInfo
        Try
            If clave = String.Empty Then
                MessageBox.Show(StringResolver.Resolve(743549293), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If numDoc = 0 Then
                MessageBox.Show(StringResolver.Resolve(743549190), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            book = New CLS_Book
            bookInfo = book.GetBook(StringResolver.Resolve(743549216))
            If bookInfo IsNot Nothing Then
                ' The key has its quotes doubled before it goes into the query, and the table name
                ' comes from the fixed book's HeaderTableName.
                dt = SqlHelper.ExecuteDatatable(StringResolver.Resolve(743549389) & bookInfo.HeaderTableName & StringResolver.Resolve(743549395) & Replace(clave, "'", "''") & StringResolver.Resolve(743549437), CONFIG.CONN_STRING_BOOK)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim frm As xEBN180021
                    ' When several rows match the key, only the first one supplies the book id. A
                    ' missing or non-numeric value throws and ends in the Catch message.
                    Dim bookId As Integer = CInt(dt.Rows(0)(StringResolver.Resolve(743549349)))
                    Dim detailBook As CLS_BookInfo = book.GetBook(bookId)
                    frm = New xEBN180021(detailBook.HeaderTableName, numDoc)
                    frm.ShowDialog()
                    ' The note is saved only when the dialog returns OK, so Cancel writes nothing.
                    ' Num_Doc is set to the requested number just before SaveNote.
                    If frm IsNot Nothing AndAlso frm.DialogResult = DialogResult.OK Then
                        frm.Num_Doc = numDoc
                        frm.SaveNote()
                        frm = Nothing
                    End If
                Else
                    MessageBox.Show(StringResolver.Resolve(743549368) & clave & StringResolver.Resolve(743549017), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show(StringResolver.Resolve(743549050), String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743548971) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates or fetches three department report definitions. The first argument differs for each
    ''' and the last four are the same. There is no Try, so a failure in any call stops the rest and
    ''' propagates to the caller of PerformOption.
    ''' </summary>
    Private Sub EBS030011()
        Dim dataAccess As New CLS_CuentaContableBAL
        dataAccess.GetOrCreateAuxiliarMensualDeptoReport(StringResolver.Resolve(743549126), StringResolver.Resolve(743549158), StringResolver.Resolve(743549168), StringResolver.Resolve(743549076), StringResolver.Resolve(743549095))
        dataAccess.GetOrCreateAuxiliarAnualDeptoNivelReport(StringResolver.Resolve(743549113), StringResolver.Resolve(743549158), StringResolver.Resolve(743549168), StringResolver.Resolve(743549076), StringResolver.Resolve(743549095))
        dataAccess.GetOrCreateAuxiliarMensualDeptoNivelReport(StringResolver.Resolve(743550800), StringResolver.Resolve(743549158), StringResolver.Resolve(743549168), StringResolver.Resolve(743549076), StringResolver.Resolve(743549095))
        MessageBox.Show(StringResolver.Resolve(743550731), String.Empty)
    End Sub

    Private Sub IngresosIva()
        ShowChildForm(New xEBC120013())
    End Sub

    Private Sub Balanza()
        ShowChildForm(New xEBC970010())
    End Sub

    Private Sub ConsultaAsientos()
        ShowChildForm(New xEBC260010())
    End Sub

    Private Sub CerrarPeriodo()
        ' The object initializer hides the selection panel and enables variable filters before the
        ' form is shown.
        Dim xfrm As New xEBC440013 With {.ShowSelectionPanel = False, .AllowVariableFilters = True}
        ShowChildForm(xfrm)

    End Sub

    Private Sub ProyectarCuentasAntiguasEstudiantes()
        ShowChildForm(New xEBC590011())
    End Sub

    Private Sub ShowUtilityDialogZa()
        Using dlg As New UtilityDialogZa()
            dlg.ShowDialog()
        End Using
    End Sub

    Private Sub ShowUtilityDialogQa()
        Using dlg As New UtilityDialogQa()
            dlg.ShowDialog()
        End Using
    End Sub

    Private Sub EstadoResultados()
        ' A new virtual book is created first. The form opens only for a positive id; zero or a
        ' negative id ends the option silently. esVirtual is set before ShowDialog so the form
        ' sees it when it loads.
        Dim virtualBookId As Integer = CLS_VirtualBook.CreateVirtualBook(CLS_VirtualBook.eSourceType.VirtualBook)
        If virtualBookId > 0 Then
            Using newForm As New xEBC100013(virtualBookId)
                newForm.esVirtual = True
                newForm.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub EC300013()
        ShowChildForm(New EC300013())
    End Sub

    Private Sub xEBR200013()
        ShowChildForm(New UtilityFormWa())
    End Sub

    Private Sub xEBR380010()
        ' Same form as the xEBR200013 option, but marked dirty before it is shown.
        Dim frm As New UtilityFormWa
        frm.SetIsDirty(True)
        ShowChildForm(frm)
    End Sub

    Private Sub EBC570011()
        ShowChildForm(New xEBC570011())
    End Sub

    Private Sub xEBR180012()
        Dim frm As New UtilityFormPa
        ShowChildForm(frm)
    End Sub

    Private Sub xEBR190013()
        ShowChildForm(New UtilityFormYa())
    End Sub

    Private Sub xEBR130010()
        ShowChildForm(New UtilityFormNa())
    End Sub

    Private Sub xEBR150010()
        ShowChildForm(New UtilityFormOa())
    End Sub

    Private Sub EBR160010()
        ShowChildForm(New UtilityFormXa())
    End Sub

    Private Sub xEBR170010()
        ShowChildForm(New UtilityFormBa())
    End Sub

    Private Sub EC550010()
        ShowChildForm(New EC550010())
    End Sub

    Private Sub StoredProceduresDesigner()
        ShowChildForm(New xEBD160010())
    End Sub

    Private Sub EBC700011()
        ShowChildForm(New xEBC700011())
    End Sub

    Private Sub EBC730011()
        ShowChildForm(New xEBC730011())
    End Sub

    Private Sub EBC750010()
        ShowChildForm(New xEBC750010())
    End Sub

    Private Sub xEBC800010()
        ShowChildForm(New xEBC800010())
    End Sub

    Private Sub xEBC820010()
        ShowChildForm(New xEBC820010())
    End Sub

    Private Sub xCC850010()
        ' This option opens xEBC820020, not the form whose name matches the method.
        ShowChildForm(New xEBC820020())
    End Sub

    Private Sub EC700010()
        Dim frm As New xSCC120010

        ShowChildForm(frm)
    End Sub

    Private Sub EC390010()
        ' The existence check and the started file name come from different resolved strings. The
        ' working directory is the current directory, not the startup folder. The user's initials
        ' and password are formatted into the command-line arguments along with a third resolved
        ' value.
        If System.IO.File.Exists(String.Format(StringResolver.Resolve(743550749), Application.StartupPath)) Then
            Dim p As New Process()
            Dim psi As ProcessStartInfo = New ProcessStartInfo()
            psi.FileName = StringResolver.Resolve(743550757)
            psi.WorkingDirectory = Environment.CurrentDirectory
            psi.Arguments = String.Format(StringResolver.Resolve(743550769), gUsuario.Iniciales, gUsuario.Password, StringResolver.Resolve(743547748))
            p.StartInfo = psi
            p.Start()

        Else
            MessageBox.Show(StringResolver.Resolve(743550943), StringResolver.Resolve(743549508), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' User id and login are set before the dialog opens. Any exception is rethrown as a new
    ''' Exception that keeps only the original message, without its type or stack.
    ''' </summary>
    Private Sub EC300012()
        Try
            Dim frm As New xSCC130011()
            frm.UserId = gUsuario.ID
            frm.UserLogin = gUsuario.Login

            frm.ShowDialog()

        Catch ex As Exception
            Throw New Exception(String.Format(StringResolver.Resolve(743550863), ex.Message))
        End Try

    End Sub

    Private Sub TriggersConsul()
        Dim frm As New TriggersMinetra()
        ShowChildForm(frm)
    End Sub

    Private Sub CheckBiblio()
        Dim frmCheck As New xCheckBiblio
        ShowChildForm(frmCheck)
    End Sub

    Private Sub xEBC900010()
        Dim frm As New xEBC900010()
        ShowChildForm(frm)
    End Sub

    Private Sub xEBC930010()
        Dim frm As New xEBC930010()
        ShowChildForm(frm)
    End Sub

    Private Sub xEBC280012()
        Dim xfrm As New xEBC280012()
        ShowChildForm(xfrm)
    End Sub

    Private Sub xEBC280012_TabularView()
        ' Same form as the xEBC280012 option with UseTabularView set, so two keys share one form
        ' and differ only in this flag.
        Dim xfrm As New xEBC280012 With {.UseTabularView = True}
        ShowChildForm(xfrm)
    End Sub

    Private Sub xEBR140011()
        ShowChildForm(New xEBR140011)
    End Sub

    Private Sub xEBR160011()
        ShowChildForm(New xEBR160011)
    End Sub

    Private Sub xEBC790010()
        ShowChildForm(New xEBC790010)
    End Sub

    Private Sub xEBP160011()
        ShowChildForm(New xEBP160011)
    End Sub

    Private Sub xEBP170010()
        ShowChildForm(New xEBP170010)
    End Sub

    Private Sub xEBC760010()
        ShowChildForm(New xEBC760010)
    End Sub

    Private Sub EBC170011()
        ShowChildForm(New UtilityFormKa())
    End Sub

    Private Sub EstadoDeResultadosOficial()
        ' Opens the same form as the xEBR140011 option; the two keys lead to identical behaviour.
        ShowChildForm(New xEBR140011)
    End Sub

    Private Sub BalanzaDeComprobacionOficial()
        ' Opens the same form as the xEBR160011 option.
        ShowChildForm(New xEBR160011)
    End Sub

    Private Sub xEBD100010()
        ' Opens the same form as the ParameterPassing option.
        ShowChildForm(New xEBD100010)
    End Sub

    Private Sub xESC120011()
        ShowChildForm(New xESC120011)
    End Sub

    Private Sub xPWC280010()
        ShowChildForm(New xPWC280010)
    End Sub

    Private Sub xPWC290010()
        ShowChildForm(New xPWC290010)
    End Sub

    Private Sub xESC100013()
        ShowChildForm(New xESC100013)
    End Sub

    Private Sub xPWC270010()
        ShowChildForm(New xPWC270010)
    End Sub

    Private Sub EBC130011()
        ' This option only shows a message and does nothing else.
        MessageBox.Show(StringResolver.Resolve(743550869), StringResolver.Resolve(743550575))
    End Sub

    Private Sub EBC060011()
        ' Starts an external tool by its resolved name with no arguments; starting the tool is
        ' left to AppHelpers.LaunchExternalTool.
        AppHelpers.LaunchExternalTool(StringResolver.Resolve(743550563), String.Empty)
    End Sub

    Private Sub xEBC080012()
        AppHelpers.LaunchExternalTool(StringResolver.Resolve(743550478), String.Empty)
    End Sub

    Private Sub EBC200013()
        AppHelpers.LaunchExternalTool(StringResolver.Resolve(743550481), String.Empty)
    End Sub

    Private Sub ImportItemsFromAddendasXML()
        ' The argument is resolved from the same id that PerformOption uses for the xEBC280012
        ' option key.
        AppHelpers.LaunchExternalTool(StringResolver.Resolve(743550520), StringResolver.Resolve(743548673))
    End Sub

    Private Sub ImportItemsFromCFDXML()
        ' The current user's login and password are formatted into the tool's arguments.
        AppHelpers.LaunchExternalTool(StringResolver.Resolve(743550664), String.Format(StringResolver.Resolve(743550672), gUsuario.Login, gUsuario.Password))
    End Sub

    ''' <summary>
    ''' The only public handler besides PerformOption. Nothing runs unless the user answers Yes.
    ''' Tables are verified first and old error files deleted after; if verification throws,
    ''' deletion is skipped and the error is shown.
    ''' </summary>
    Public Sub VerifyNetTables()
        Try
            If MessageBox.Show(StringResolver.Resolve(743550695), StringResolver.Resolve(743550244), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                CLS_ChkNet.ChkNetVerifyTables()
                Me.DeleteOldBpErrorFiles()
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format(StringResolver.Resolve(743550261), ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text after the first '=' and before any second one. "key=value" gives "value",
    ''' "a=b=c" gives "b", and "abc" gives an empty string. A Nothing node throws in Split, shows a
    ''' message, and returns empty.
    ''' </summary>
    Private Function GetChildNodeValue(ByVal node As String) As String
        Dim ret As String = String.Empty
        Try
            Dim vals As String() = node.Split("="c)
            If vals.Length >= 2 Then
                ret = vals(1)
            Else
                ret = String.Empty
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format(StringResolver.Resolve(743550423), ex.Message))
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' The first parameter is an accounting system id. The form gets the system, its key as section
    ''' name and its name in the title. This option differs from EBD510010 only in the resolved
    ''' TipoDeProceso value. info is used without a Nothing check, so the id must exist.
    ''' </summary>
    Private Sub EBD540011()
        If m_ParameterList.Count > 0 Then
            Dim frm As New xEBD220010()
            Dim systemId As Integer = CInt(m_ParameterList(0))
            Dim bal As New CLS_AccountingSystemBAL
            Dim info As CLS_AccountingSystemInfo = bal.GetEntityObjects(systemId)
            frm.AccountingSystemInfo = info
            frm.ProgramName = StringResolver.Resolve(743550463)
            frm.SectionName = info.Clave
            frm.TipoDeProceso = StringResolver.Resolve(743550449)
            frm.Text = String.Format(StringResolver.Resolve(743550340), info.Nombre)
            ShowChildForm(frm)
        End If

    End Sub

    ''' <summary>
    ''' Same setup as EBD540011 apart from the process type, so the two options open one form in two
    ''' modes.
    ''' </summary>
    Private Sub EBD510010()
        If m_ParameterList.Count > 0 Then
            Dim frm As New xEBD220010()
            Dim systemId As Integer = CInt(m_ParameterList(0))
            Dim bal As New CLS_AccountingSystemBAL
            Dim info As CLS_AccountingSystemInfo = bal.GetEntityObjects(systemId)
            frm.AccountingSystemInfo = info
            frm.ProgramName = StringResolver.Resolve(743550463)
            frm.SectionName = info.Clave
            frm.TipoDeProceso = StringResolver.Resolve(743550380)
            frm.Text = String.Format(StringResolver.Resolve(743550340), info.Nombre)
            ShowChildForm(frm)
        End If
    End Sub

    ''' <summary>
    ''' The flag chosen in PerformOption, True unless one parameter says otherwise, is passed
    ''' straight to the backup routine.
    ''' </summary>
    Private Sub Backupfile(ByVal backupDB As Boolean)
        Dim backup As New CLS_Backup
        backup.ExecuteBackUp(backupDB)
    End Sub

    Private Sub EspiritBooks()
        Try
            ' Using disposes the modal form when it closes, and failures while building or showing
            ' it become a message with a resolved prefix.
            Using xfrm As New frmEspiritBooks
                xfrm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743550397) & ex.Message)
        End Try
    End Sub

    Private Sub xEBD260010()
        Try
            ' Same modal-with-Using pattern as EspiritBooks, with its own message prefix.
            Using xfrm As New xEBD260010
                xfrm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743550017) & ex.Message)
        End Try
    End Sub

    Private Sub xEBD350010()
        Try
            ' Modal and disposed on close. Its error prefix uses the same resolver id as
            ' xAsisCheckBiblio.
            Using xfrm As New xEBD350010
                xfrm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743550049) & ex.Message)
        End Try
    End Sub

    Private Sub xEBD330010()
        Try
            Using xfrm As New xEBD330010
                xfrm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743549972) & ex.Message)
        End Try
    End Sub

    Private Sub xEBD650010()
        Try
            Using xfrm As New xEBD650010
                xfrm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743550011) & ex.Message)
        End Try
    End Sub

    Private Sub xAsisCheckBiblio()
        Try
            ' Shown modally without Using, unlike the nearby handlers; errors are reported with
            ' the same prefix as xEBD350010.
            Dim xfrm As New xAsisCheckBiblio
            xfrm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743550049) & ex.Message)
        End Try
    End Sub

    Private Sub DocumentosRFC()
        Try
            ' In MDI mode Show returns right away, so this Try only catches failures in creating
            ' or first showing the form.
            ShowChildForm(New xEBD450010)
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743550189) + ex.Message)
        End Try
    End Sub

    Private Sub xEBD480010()
        Try
            ' Modal and disposed on close; shares its error prefix with DocumentosRFC and
            ' DocumentMaint.
            Using xfrm As New xEBD480010
                xfrm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743550189) & ex.Message)
        End Try
    End Sub

    Private Sub ShowUtilityFormAa()
        ' Modal dialog disposed by Using; there is no error handling, so exceptions go to the
        ' caller.
        Using frm As New UtilityFormAa()
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Runs after table verification. Deletion is attempted only when the product's EstuderVersion
    ''' is below a resolved threshold and a resolved directory exists. The files listed come from a
    ''' path built on the current directory with a resolved search pattern. Any exception stops the
    ''' loop silently, and files already deleted stay deleted.
    ''' </summary>
    Private Sub DeleteOldBpErrorFiles()
        Dim files() As String
        Try
            Dim productoEst As New CLS_ProductInfo
            If productoEst.GetEntityObject().EstuderVersion < StringResolver.Resolve(743550085) Then
                If IO.Directory.Exists(StringResolver.Resolve(743550103)) Then
                    files = IO.Directory.GetFiles(String.Format(StringResolver.Resolve(743550124), Environment.CurrentDirectory), StringResolver.Resolve(743550140))
                    For Each filename As String In files
                        IO.File.Delete(filename)
                    Next
                End If
            End If
        Catch

        End Try
    End Sub

    Private Sub DocumentMaint()
        Try
            ' The Try covers creating and showing the form; in MDI mode later errors inside the
            ' form are not caught here.
            ShowChildForm(New xEBW100010())
        Catch ex As Exception
            MessageBox.Show(StringResolver.Resolve(743550189) + ex.Message)
        End Try
    End Sub

#End Region
End Class
