' Validates a numeric document code, lets the user pick a block or template from F4 lookup
' dialogs, loads a worksheet into a data set, then records the column settings and creates field
' definitions for the block. ValidateAndPrepareImport runs on the search click. It checks the
' code, builds the import configuration according to the selected option, and brings the header
' panel forward while disabling the other panels. ShowSheetPanel then moves to the column grid.
' SaveImportConfiguration and SaveBlockFields both read the grid rows: include flag in column 1,
' name in column 2, type in column 3. The lookups store the selected IDs in the input boxes' Tag,
' which the validation and configuration code read later.
#Region "Imports"
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports LORVAVEX.EVRERA
Imports LORVAVEX.EVRERA.DataAccess
Imports LORVAVEX.EVRERA.GLOBAL
Imports SpreadsheetGear
Imports SpreadsheetGear.Data
#End Region
Partial Public NotInheritable Class UtilityFormOa
    Inherits System.Windows.Forms.Form
#Region "Eventos de Controles"
    ''' <summary>
    ''' Returns focus to the document-code box and brings the status panel back in front.
    ''' </summary>
    Private Sub FocusInputPanel(ByVal a As Object, ByVal e As EventArgs)
        Me.ThirdTextBox.Focus()
        Me.StatusPanel.BringToFront()
    End Sub

    Private Sub OnSearchClick(ByVal a As Object, ByVal e As EventArgs) Handles OkButton.Click
        Me.ValidateAndPrepareImport()
    End Sub

    ''' <summary>
    ''' Copies the book name, codes, source file, current time, selected sheet and column indexes
    ''' into _importConfig. It then builds three parallel arrays with one entry per grid row and
    ''' saves them. Each array is declared with upper bound count - 1, so index a1 - 1 covers every
    ''' row exactly once. Any exception is shown in a message box.
    ''' </summary>
    Private Sub SaveImportConfiguration(ByVal ePlantilla As Integer, ByVal eBlock As Integer, ByVal ArrColIndex As Integer())
        Try
            Dim imputId(Me.SecondaryGrid.DataSource.count - 1) As String
            Dim importDesc(Me.SecondaryGrid.DataSource.count - 1) As String
            Dim sType(Me.SecondaryGrid.DataSource.count - 1) As String
            Dim origTipo As String

            With Me._importConfig
                .BookName = Me.FirstTextBox.Text.Trim()
                .bookCode = ePlantilla
                .templateCode = eBlock
                .lastFileImported = Me.ThirdTextBox.Text.Trim()
                .lastImportDate = Now()
                ' With no sheet selected, SelectedIndex is -1, so the Items lookup throws and
                ' control goes to the catch.
                .WorkSheetName = Me.SheetList.Items(Me.SheetList.SelectedIndex).ToString
                .ColumnCode = ArrColIndex
            End With

            For a1 As Integer = 1 To Me.SecondaryGrid.DataSource.count

                '----------------------------------------------------------------------------------
                If Me.SecondaryGrid.Item(a1 - 1, 1).ToString() = "IMPUTABLE" Then
                    imputId(a1 - 1) = "S"
                Else
                    imputId(a1 - 1) = "N"
                End If
                '----------------------------------------------------------------------------------

                importDesc(a1 - 1) = Me.SecondaryGrid.Item(a1 - 1, 2).ToString.Trim

                origTipo = Me.SecondaryGrid.Item(a1 - 1, 3).ToString
                ' TEXTO maps to VARCHAR2, SELECCION to N and NUMERO to NUMBER; any other type,
                ' FECHA included, falls through to DATE.
                If origTipo = "TEXTO" Then
                    sType(a1 - 1) = "VARCHAR2"
                Else
                    If origTipo = "SELECCION" Then
                        sType(a1 - 1) = "N"
                    ElseIf origTipo = "NUMERO" Then
                        sType(a1 - 1) = "NUMBER"
                    Else
                        sType(a1 - 1) = "DATE"
                    End If
                End If

            Next

            ' saveConf runs only after every row has converted without error.
            With Me._importConfig
                .ColumnName = importDesc
                .ColumnType = sType
                .IncludeColumn = imputId
                .saveConf()
            End With

        Catch ex As Exception
            MessageBox.Show("Error al intentar Enviar a Excel la plantilla: " + ex.Message + "" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Picks a chunk size from a width: under 100 gives 2, 100 to 999 gives 100, and 1000 or more
    ''' gives 500. For example, 250 gives 100.
    ''' </summary>
    Private Function GetRowChunkSize(ByVal iColWidth As Integer) As Integer

        If iColWidth < 100 Then
            Return 2
        ElseIf iColWidth < 1000 Then
            Return 100
        Else
            Return 500
        End If

    End Function

    ''' <summary>
    ''' Escape disposes the form immediately, with no save step.
    ''' </summary>
    Private Sub CloseOnEscape(ByVal a As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            MyBase.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The column panel is brought forward only when BindColumnGrid reports success; the other
    ''' panels are disabled so only the grid and buttons respond.
    ''' </summary>
    Private Sub ShowSheetPanel(ByVal a As Object, ByVal e As EventArgs) Handles BrowseButton.Click

        If Me.BindColumnGrid(Me._workbookData) = True Then
            Me.ButtonPanel.Enabled = True
            Me.SecondaryGrid.Focus()
            Me.ButtonPanel.BringToFront()
            Me.StatusPanel.Enabled = False
            Me.HeaderPanel.Enabled = False
            Me.FooterPanel.Enabled = False
            Me.FirstPanel.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in order (code present, code numeric, code in the database, lookup selected)
    ''' and stops at the first failure. It then creates _importConfig and loads the workbook.
    ''' </summary>
    Private Sub ValidateAndPrepareImport()

        If Me.ThirdTextBox.Text.Trim().Length = 0 Then
            MessageBox.Show("Ingrese el N√∫mero de C√≥digo de documento   a cargar")
            Exit Sub
        End If

        Dim vCveDoc As Long

        ' IsNumericValue accepts any non-blank code; a non-numeric one reads as 0.
        If ImportHelpers.IsNumericValue(Me.ThirdTextBox, vCveDoc) = True Then
            If ImportHelpers.IsValidImportFile(Me.ThirdTextBox.Text.Trim()) = False Then
                MessageBox.Show("C√≥digo de documento no existe en Base de datos")
                Exit Sub
            End If

            ' Codes above 3,000,000 force the checkbox off and disable it. For example, 3000001
            ' disables it, while 3000000 leaves it enabled.
            If vCveDoc > 3000000 Then
                Me.CheckBox.Checked = False
                Me.CheckBox.Enabled = False
            Else
                Me.CheckBox.Enabled = True
            End If

            ' Only the enabled input is checked; UpdateControlStates decides which one that is.
            If Me.SecondInput.Enabled = True Then
                If Val(Me.SecondInput.Tag) = 0 Then
                    Me.SecondInput.Text = String.Empty
                    MessageBox.Show("Seleccione una Plantilla de la lista")
                    Me.SecondInput.Focus()
                    Exit Sub
                End If
            End If

            If Me.FirstInput.Enabled = True Then
                If Val(Me.FirstInput.Tag) = 0 Then
                    Me.FirstInput.Text = String.Empty
                    MessageBox.Show("Seleccione un Bloque  de la lista")
                    Me.FirstInput.Focus()
                    Exit Sub
                End If
            End If

            ' The first option builds the configuration from the template Tag alone; otherwise it
            ' uses the block Tag, the template Tag and the block text.
            If Me.FirstOption.Checked = True Then
                Me.HeaderPanel.Enabled = True
                Me.FooterPanel.Enabled = True
                Me._hasConfig = False
                Me.FirstTextBox.Text = String.Empty

                ' On this path the workbook is loaded here and again after the If, so the file is
                ' read twice.
                Call LoadWorkbookFile(Me._workbookData, Me.ThirdTextBox.Text.Trim())

                Me.SheetList.Focus()
                Me.HeaderPanel.BringToFront()
                Me.StatusPanel.Enabled = False
                Me.ButtonPanel.Enabled = False
                Me.FooterPanel.Enabled = False
                Me.FirstPanel.Enabled = False
                Me._importConfig = New CLS_EXCEL_IMPORT_CNF(CInt(Me.SecondInput.Tag))
                Me._hasConfig = True
            Else
                Me._importConfig = New CLS_EXCEL_IMPORT_CNF(CInt(Me.FirstInput.Tag), CInt(Me.SecondInput.Tag), Me.FirstInput.Text.Trim())
                Me._hasConfig = True
            End If

            ' Computed after either branch. For example, templateCode 7 gives "00007".
            Me._exportName = Format(Me._importConfig.templateCode, "00000")

            Me.HeaderPanel.Enabled = True
            Call LoadWorkbookFile(Me._workbookData, Me.ThirdTextBox.Text.Trim())

            Me.SheetList.Focus()
            Me.HeaderPanel.BringToFront()
            Me.StatusPanel.Enabled = False
            Me.ButtonPanel.Enabled = False
            Me.FooterPanel.Enabled = False
            Me.FirstPanel.Enabled = False
        End If
    End Sub

    Private Sub OnNoOpEvent(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub OnBrowseClick(ByVal sender As Object, ByVal e As EventArgs) Handles SeventhButton.Click
        Me.BrowseImportFile(sender, e)
    End Sub

    ''' <summary>
    ''' Concatenates _exportName with the eighth through fourth text boxes, each passed through
    ''' FixToFourChars, into the first text box.
    ''' </summary>
    Private Sub BuildCodeText(ByVal a As Object, ByVal e As EventArgs) Handles EighthTextBox.TextChanged, SeventhTextBox.TextChanged, SixthTextBox.TextChanged, FifthTextBox.TextChanged, FourthTextBox.TextChanged
        Me.FirstTextBox.Text = String.Concat(Me._exportName, Me.FixToFourChars(Me.EighthTextBox.Text.Trim()), Me.FixToFourChars(Me.SeventhTextBox.Text.Trim()), Me.FixToFourChars(Me.SixthTextBox.Text.Trim()), Me.FixToFourChars(Me.FifthTextBox.Text.Trim()), Me.FixToFourChars(Me.FourthTextBox.Text.Trim()))
    End Sub

    ''' <summary>
    ''' Inserts the block, then adds one control per IMPUTABLE row, then executes a combined SQL
    ''' text. It returns the new block ID, the non-positive insert result, or -1 on an exception.
    ''' The ByRef outputs return: grid row indexes and types of the included rows, their bracketed
    ''' names appended to Fl_names, the included-row count and the total row count.
    ''' </summary>
    Private Function SaveBlockFields(ByRef aControlBloque As CLS_BLOQUE, ByVal iBlocCode As Integer, ByRef xcalcColCount As Integer, ByRef vColCount As Integer, ByRef CalCodColumn As Integer(), ByRef Fl_names As String, ByRef DescripbColumn As String()) As Integer
        Dim calcColIndex As Integer
        ' Layout constants: fields start at (5,5), step 20 down, move 240 across after every tenth
        ' field, and are 112 wide.
        Dim valInicColX As Integer = 5
        Dim valInicColY As Integer = 5
        Dim valInicColYInput As Integer = 20
        Dim vValInicColX As Integer = 240
        Dim cuenta_col As Integer = 0
        Dim oCntrlReference As Integer = 0
        Dim jColumnInBloques As Integer = 10
        Dim dataTypeColumn As String = String.Empty
        Dim cntCalcColum As Integer = 0
        Dim vColx As Integer = 112
        Dim vDataTypeCod As String = String.Empty

        Try
            With aControlBloque
                .CVE_DOC = iBlocCode
                .DES_BLOQ = Me.FirstTextBox.Text.Trim
                .EXCEL = True
                .partialName1 = Me.FixToFourChars(Me.EighthTextBox.Text.Trim)
                .partialName2 = Me.FixToFourChars(Me.SeventhTextBox.Text.Trim)
                .partialName3 = Me.FixToFourChars(Me.SixthTextBox.Text.Trim)
                .partialName4 = Me.FixToFourChars(Me.FifthTextBox.Text.Trim)
                .partialName5 = Me.FixToFourChars(Me.FourthTextBox.Text.Trim)
            End With

            ' The insert result is used as the block ID; a value of zero or less stops before any
            ' field is inserted.
            Dim vResult As Integer = aControlBloque.insert()

            If vResult <= 0 Then
                MessageBox.Show("Se canceló el proceso por que no se completó la creación de la plantilla", "Información")
                Return vResult
            End If

            Dim vValX As Integer = valInicColX
            Dim vValY As Integer = valInicColY

            For a As Integer = 1 To Me.SecondaryGrid.DataSource.count

                If Me.SecondaryGrid.Item(a - 1, 1).ToString.Trim = "IMPUTABLE" Then

                    cuenta_col = cuenta_col + 1
                    Dim imputName As String = Me.SecondaryGrid.Item(a - 1, 2).ToString.Trim
                    Dim calcType As String = Me.SecondaryGrid.Item(a - 1, 3).ToString.Trim
                    Dim oControlbase As New CLS_ControlBase()
                    With oControlbase
                        .TipoCampo = calcType.Trim.ToUpper
                        .ID_Plantilla = iBlocCode
                        .Descripcion = imputName.Trim.ToLower
                        ' For example, field 1 sits at (5,5), field 2 at (5,25), field 10 at
                        ' (5,185) and field 11 at (245,5).
                        .Location = New Point(vValX, vValY)
                        ' TabIndex grows by 4 per field: 0, 4, 8 and so on.
                        .TabIndex = oCntrlReference
                        .Width = vColx
                        .Nombre = imputName
                        ' CALCULABLE fields get a letter derived by setChar from the previous
                        ' letter, and a calculation order numbered 0, 1, 2 in grid order.
                        If .TipoCampo.Trim = "CALCULABLE" Then
                            dataTypeColumn = ImportHelpers.setChar(dataTypeColumn)
                            .Letra = dataTypeColumn
                            .OrdenCalculo = cntCalcColum
                            cntCalcColum = cntCalcColum + 1
                        End If
                        .Insert()
                    End With

                    oCntrlReference = oCntrlReference + 4
                    If cuenta_col Mod jColumnInBloques = 0 Then
                        vValY = valInicColY
                        vValX = vValX + vValInicColX
                    Else
                        vValY = vValY + valInicColYInput
                    End If
                    oControlbase = Nothing
                End If
            Next

            'INSERTAR CAMPO DE CALCULO DE COLUMNA
            Dim sqlCodeBlocklCalc As String = "INSERT INTO  " + CStr(vResult) + "," + aControlBloque.sqlCamposENC

            For a1 As Integer = 1 To Me.SecondaryGrid.DataSource.count
                If Me.SecondaryGrid.Item(a1 - 1, 1).ToString.Trim = "IMPUTABLE" Then
                    ' Both arrays grow by one slot per included row, so the same index in each
                    ' describes the same row; CalCodColumn stores the zero-based grid row.
                    ReDim Preserve CalCodColumn(calcColIndex)
                    ReDim Preserve DescripbColumn(calcColIndex)
                    CalCodColumn(calcColIndex) = a1 - 1
                    Dim imputName As String = Me.SecondaryGrid.Item(a1 - 1, 2).ToString.Trim
                    Dim calcType As String = Me.SecondaryGrid.Item(a1 - 1, 3).ToString.Trim
                    DescripbColumn(calcColIndex) = calcType
                    ' If the type matches none of the five values, vDataTypeCod keeps the code
                    ' from the previous row.
                    If calcType = "TEXTO" Then
                        vDataTypeCod = "'S'"
                    End If
                    If calcType = "NUMERO" Or calcType = "CALCULABLE" Then
                        vDataTypeCod = "'N'"
                    End If
                    If calcType = "FECHA" Then
                        vDataTypeCod = "'D'"
                    End If
                    If calcType = "SELECCION" Then
                        vDataTypeCod = "'C'"
                    End If
                    ' Single quotes are doubled so a name containing an apostrophe stays inside
                    ' the SQL literal.
                    sqlCodeBlocklCalc = sqlCodeBlocklCalc + "'" + imputName.Replace("'", "''") + "'," + vDataTypeCod + ") "
                    ' Closing brackets are doubled so a name containing ] stays inside its
                    ' bracketed identifier.
                    Fl_names = Fl_names + ",[" + imputName.Replace("]", "]]") + "]"
                    calcColIndex = calcColIndex + 1

                End If
            Next

            sqlCodeBlocklCalc = sqlCodeBlocklCalc + ")"
            ' xcalcColCount counts only included rows, while vColCount counts every grid row.
            xcalcColCount = calcColIndex
            ' Se actualiza la cantidad total de columnas
            vColCount = Me.SecondaryGrid.DataSource.count

            sqlCodeBlocklCalc = sqlCodeBlocklCalc + " INSERT  INTO " + CStr(vResult) + "," + aControlBloque.sqlCamposDET + ")"

            ' Both statements are sent in one call; if it throws, the block and controls inserted
            ' earlier remain and the function returns -1.
            SqlHelper.ExecuteNonQuery(sqlCodeBlocklCalc, CONFIG.SystemConnectionString)
            Return vResult

        Catch ex As Exception
            MessageBox.Show("Error al intentar crear plantilla: " + ex.Message)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Refreshes enabled states and then moves focus to the block input.
    ''' </summary>
    Private Sub OnModeChanged(ByVal a As Object, ByVal e As EventArgs) Handles FirstOption.CheckedChanged, SecondOption.CheckedChanged
        Me.UpdateControlStates()
        Me.FirstInput.Focus()
    End Sub

    Private Sub OnCheckChanged(ByVal a As Object, ByVal e As EventArgs) Handles OptionCheck.CheckedChanged
        Me.UpdateControlStates()
    End Sub

    ''' <summary>
    ''' The first option enables the template input and status label and disables the block input
    ''' and option check; the other option reverses this. The status label is reset to "0" in both
    ''' cases.
    ''' </summary>
    Private Sub UpdateControlStates()
        If Me.FirstOption.Checked = True Then
            Me.OptionCheck.Enabled = False
        Else
            Me.OptionCheck.Enabled = True
        End If

        Me.SecondGroup.Enabled = True
        Me.StatusLabel.Text = "0"
        If Me.FirstOption.Checked = True Then
            Me.StatusLabel.Enabled = True
            Me.SecondInput.Enabled = True
            Me.SecondLabel.Enabled = False
            Me.FirstInput.Enabled = False
        Else
            Me.StatusLabel.Enabled = False
            Me.SecondInput.Enabled = False
            Me.SecondLabel.Enabled = True
            Me.FirstInput.Enabled = True
        End If
    End Sub

    Private Sub ShowHintOnEnter(ByVal a As Object, ByVal e As EventArgs)
        Me.SeventhLabel.Text = "[Ayuda]"
    End Sub

    Private Sub ClearHintOnLeave(ByVal a As Object, ByVal e As EventArgs)
        Me.SeventhLabel.Text = String.Empty
    End Sub

    Private Sub ShowAltHint(ByVal a As Object, ByVal e As EventArgs)
        Me.SeventhLabel.Text = "[Ayuda alterna]"
    End Sub

    Private Sub ClearAltHint(ByVal a As Object, ByVal e As EventArgs)
        Me.SeventhLabel.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Text is set late-bound on the sender, so the sender must expose a Text property.
    ''' </summary>
    Private Sub ClearSenderText(ByVal a As Object, ByVal e As EventArgs)
        a.Text = String.Empty
    End Sub

    Private Sub HandleBookLookupKey(ByVal a As Object, ByVal e As KeyEventArgs) Handles FirstInput.KeyDown
        If e.KeyCode = Keys.F4 Then
            Me.LookupBook()
        End If
    End Sub

    ''' <summary>
    ''' Opens the block lookup filtered by the current text. On a selection, the block text, block
    ''' ID and template ID are copied into the inputs, and the block's five name parts are loaded.
    ''' Cancelling leaves the inputs unchanged. Exceptions are shown in a message box, and the cursor
    ''' is always restored.
    ''' </summary>
    Private Sub LookupBook()
        Dim ResulValues As DataRow
        Dim ResulObject As CLS_BLOQUE
        Dim arrValue As New DataTable

        Try
            Me.Cursor = Cursors.WaitCursor
            ResulValues = Funciones.ayudaF4x_(CLS_EXCEL_IMPORT_LIST.getAllBookList,
                                     Me.FirstInput.Text, "Listado de bloques registrados",
                                     "Bloques",
                                     "Seleccione una o varias filas para solicitar informaci√≥n en esta plantilla",
                                     String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty)

            If ResulValues Is Nothing = False Then
                Me.FirstInput.Text = ResulValues.Item("CAMPOS").ToString().Trim
                Me.FirstInput.Tag = ResulValues.Item("ID").ToString().Trim
                Me.SecondInput.Tag = ResulValues.Item("ID1").ToString().Trim
                ResulObject = New CLS_BLOQUE(CInt(Me.FirstInput.Tag))

                Me._partialName1 = ResulObject.partialName1.Trim
                Me._partialName2 = ResulObject.partialName2.Trim
                Me._partialName3 = ResulObject.partialName3.Trim
                Me._partialName4 = ResulObject.partialName4.Trim
                Me._filterText = ResulObject.partialName5.Trim

            Else
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Mensaje eBook")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the template lookup. On a selection, the default value and template ID are stored, and
    ''' LoadBlockConfig is called with _bookCode. Exceptions are shown in a message box, and the
    ''' cursor is restored in Finally.
    ''' </summary>
    Private Sub LookupTemplate()
        Dim ResulValues As DataRow
        Dim arrValue As New DataTable

        Try
            Me.Cursor = Cursors.WaitCursor
            ResulValues = Funciones.ayudaF4x_(CLS_EXCEL_IMPORT_LIST.getAllCommonTemplatesList,
                                     Me.SecondInput.Text, "Listado de Plantillas",
                                     "Plantillas registradas",
                                     "Seleccione una o varias filas para solicitar informaci√≥n en esta plantilla",
                                     String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty)

            If ResulValues Is Nothing = False Then
                Me.SecondInput.Text = ResulValues.Item("DEFAULT_VALUE").ToString().Trim
                Me.SecondInput.Tag = ResulValues.Item("ID1").ToString().Trim
                Me.LoadBlockConfig(Me._bookCode, CInt(Me.SecondInput.Tag))
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Mensaje eBook")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub HandleTemplateLookupKey(ByVal sender As Object, ByVal e As KeyEventArgs) Handles SecondInput.KeyDown
        If e.KeyCode = Keys.F4 Then
            Me.LookupTemplate()
        End If
    End Sub

    Private Sub OnBookLookupClick(ByVal a As Object, ByVal e As EventArgs) Handles FourthButton.Click
        Me.LookupBook()
    End Sub

    Private Sub OnTemplateLookupClick(ByVal a As Object, ByVal e As EventArgs) Handles FifthButton.Click
        Me.LookupTemplate()
    End Sub
#End Region

#Region "Metodos y funciones Locales y Privadas"
    ''' <summary>
    ''' Reads the whole workbook as formatted text and keeps only the table at sheetIndex. An
    ''' out-of-range index shows an error and leaves StringResources unchanged.
    ''' </summary>
    Private Sub LoadWorkbookSheet(ByVal fileName As String, ByVal sheetIndex As Integer)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim workbook As IWorkbook = Factory.GetWorkbook(fileName)
            Dim sheets As ISheets = workbook.Sheets
            ' The FormattedText and AllText flags deliver every cell as text, so numbers and dates
            ' arrive as they are displayed.
            Dim dataSet As DataSet = workbook.GetDataSet(GetDataFlags.FormattedText Or GetDataFlags.AllText)

            Me.StringResources = dataSet.Tables(sheetIndex)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show("Error al cargar hoja de calculo" + ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
