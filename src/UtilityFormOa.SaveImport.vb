' Validates the metadata column grid and writes the selected rows of the main grid into the
' database in batches. ValidateSheetNames checks that the metadata names are present, not reserved
' and not repeated. SaveImportIfValid is not here; SaveIfValid runs SaveImport only after
' ValidateInputs passes. Without a stored configuration (_hasConfig False), SaveImport first
' creates a template and its block fields; with one, it reuses the codes in _importConfig. It then
' builds one INSERT per selected row, with values formatted by column type, and runs them in
' chunks. After that it writes the main record, can attach the source file, and saves the import
' configuration. LoadWorkbookOnce uses _isReady so that its workbook check runs only on the first
' activation.
Imports System.IO
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.ModFunciones
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects
Imports LORVAVEX.PROCNASA.GLOBAL
Imports LORVAVEX.PROCNASA.DataAccess
Imports SpreadsheetGear

Partial Public NotInheritable Class UtilityFormOa
    Inherits Form

#Region "Definiciones"

    ' Control de Carga de Forma
    '
    ' Fuente de Datos que envian

    ' Tipo de Extraccion

    '
    Private Function ValidateSheetNames() As Boolean
        ' Each SecondaryGrid row whose column 1 reads "Metadatos" is a metadata definition, and
        ' column 2 holds its name; gB counts these rows, and at least one is required.
        Dim tbCol As Integer
        Dim wMetadato As String
        Dim bFB As Boolean
        Dim tbColMax As Integer

        '
        Dim CamposReservados() As String
        Dim tBC As Integer
        '
        Dim gB As Integer
        Dim tMT As String = String.Empty
        '
        Dim tbNumCols As Integer
        gB = 0
        Try
            Cursor = Cursors.WaitCursor

            tbColMax = CType(SecondaryGrid.DataSource.Count, Integer)
            For tbCol = 1 To tbColMax
                If CStr(SecondaryGrid.Item(tbCol - 1, 1)) = "Metadatos" Then
                    gB = gB + 1
                    ' Validando que los metadatos tengan el meta nombre
                    wMetadato = SecondaryGrid.Item(tbCol - 1, 2).ToString.Trim()
                    ' The name is trimmed and then has its spaces turned into underscores, and it
                    ' is written back into the grid. For example, " Fecha Alta " becomes
                    ' "Fecha_Alta", so the stored name is the one the later column list uses.
                    wMetadato = wMetadato.Replace(CChar(" "), CChar("_"))
                    SecondaryGrid.Item(tbCol - 1, 2) = wMetadato
                    If wMetadato.Trim.Length = 0 Then
                        SecondaryGrid.CurrentRowIndex = tbCol - 1
                        MessageBox.Show("Debe asignar el Metanombre.", "Module Attention.")
                        Return False
                    ElseIf isReservedName(wMetadato.Trim) Then
                        SecondaryGrid.CurrentRowIndex = tbCol - 1
                        MessageBox.Show("El nombre del metadato " & wMetadato.Trim & " está reservado para la aplicación, escoja un nombre distinto.", "Module Attention.")
                        Return False
                    Else
                        ' Every accepted name is followed by a comma. For example, "A,B,C," splits
                        ' into four elements, the last of them empty.
                        tMT = tMT & wMetadato.Trim & ","

                    End If

                End If
            Next
            If gB < 1 Then
                MessageBox.Show("No ha asignado los metadatos del libro.", "Module Attention.")
                Return False
            End If

            CamposReservados = tMT.Split(","c)

            ' Both loops stop at Length - 1 and index with a minus one, so only elements 0 to
            ' Length - 2 are compared and the trailing empty element is skipped. The comparison
            ' ignores case, so "Fecha" and "FECHA" count as repeated.
            For tbCol = 1 To CamposReservados.Length() - 1
                For tBC = tbCol + 1 To CamposReservados.Length() - 1
                    If CamposReservados(tbCol - 1).ToUpper = CamposReservados(tBC - 1).ToUpper Then
                        SecondaryGrid.CurrentRowIndex = tbCol - 1
                        MessageBox.Show("El nombre del metadato " & CamposReservados(tbCol - 1) & " Está repetido", "Module Attention.")

                        Return False
                    End If
                Next
            Next

            'Verificar que la tabla tenga archivo
            bFB = False

            ' If no MainGrid row is selected, or _currentRow is 0, every row is selected, so the
            ' import then takes the whole sheet.
            tbNumCols = CType(MainGrid.DataSource.Count, Integer)
            For tbCol = 1 To tbNumCols
                If MainGrid.IsSelected(tbCol - 1) Then
                    bFB = True
                    Exit For
                End If
            Next
            '
            If Not bFB Or _currentRow = 0 Then
                tbNumCols = CType(MainGrid.DataSource.Count, Integer)
                For tbCol = 1 To tbNumCols
                    MainGrid.Select(tbCol - 1)
                Next
            End If

            '
            ValidateSheetNames = ImportHelpers.RequestFilesFirst(MainGrid, SecondaryGrid)
            '

            If Not ValidateSheetNames Then
                ' The result of RequestFilesFirst becomes this function's return value. When it is
                ' False, the user is also told that there are no files to save.
                MessageBox.Show("No existen archivos para guardar!")
            End If

            ' Exit Function returns whatever has been assigned to ValidateSheetNames, which is the
            ' RequestFilesFirst result.
            Exit Function

        Catch Ex As Exception

            ' Any exception is reported and counts as a failed check, and the Finally block
            ' restores the cursor on every path.
            MessageBox.Show("Error verificando y salvando archivo(s). Error Reportado " & Ex.Message)
            Return False
        Finally
            Cursor = Cursors.Default
        End Try

    End Function

#End Region

#Region "Manejo de Eventos"

    ''' <summary>
    ''' Only ButtonPanel stays usable: it is enabled and brought to the front, and the status,
    ''' header, footer and first panels are disabled.
    ''' </summary>
    Private Sub EnableGridMode(sender As System.Object, e As System.EventArgs)
        ButtonPanel.Enabled = True
        SecondaryGrid.Focus()
        ButtonPanel.BringToFront()

        StatusPanel.Enabled = False
        HeaderPanel.Enabled = False
        FooterPanel.Enabled = False
        FirstPanel.Enabled = False

    End Sub

    ''' <summary>
    ''' ValidateInputs shows its own message for each failure, so nothing is shown here when it
    ''' returns False.
    ''' </summary>
    Private Sub SaveIfValid(sender As System.Object, e As System.EventArgs) Handles PrimaryButton.Click
        If ValidateInputs() = True Then SaveImport()
    End Sub

    Private Sub OnPlaceholderClick(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub UpdateStatusText(sender As System.Object, e As System.EventArgs)
        ' The "Libro..." hint appears only when _currentRow is exactly 1.
        If Me._currentRow = 1 Then
            Me.FirstLabel2.Text = "Libro..."
        Else
            Me.FirstLabel2.Text = String.Empty
        End If
    End Sub

    Private Sub ResetSearchText(sender As System.Object, e As System.EventArgs)
        Me.FirstLabel2.Text = String.Empty
    End Sub

    Private Sub ResetFilterText(sender As System.Object, e As System.EventArgs)
        Me.FirstLabel2.Text = String.Empty
    End Sub

    Private Sub SaveImport()
        Dim rowData As Integer
        ' vlBackup holds the block or process code that every later statement uses. It is either
        ' the return value of SaveBlockFields or _importConfig.bookCode.
        Dim vlBackup As Integer
        Dim nC As Integer
        ' vlMonth holds the comma-separated value list for the current row, not a month.
        Dim vlMonth As String
        Dim nIDDoc As Integer
        Dim selectedSQL As String
        Dim rowIni As Integer
        Dim ios As Integer

        Dim typeColumn() As String
        Dim fldsColumn() As Integer

        Dim swError As Boolean
        Dim maxCant As Integer
        Dim dateText As String
        Dim sepPos1 As Integer
        Dim flds As String
        Dim rowEnd As Integer
        ' brAlert turns 1 once any batch of row statements has been run, and skipAlert turns 1
        ' once the user chooses No, after which further batch errors are not prompted.
        Dim brAlert As Integer
        Dim skipAlert As Integer
        Dim selectedRows As String
        Dim sepPos2 As Integer
        Dim myFile As System.IO.FileInfo
        Dim plantilla As New CLS_PLANTILLA
        Dim inserSQL As String
        Dim vlYear As String
        Dim dateVal As Date
        Dim dayPart As String
        Dim monthPart As String
        Dim yearPart As String
        Dim answer As DialogResult
        Dim valField As String
        Dim IDField As Integer
        Dim numValue As Double
        Dim bloque As New CLS_BLOQUE
        Dim extraField As Integer

        Dim maxFields As Integer
        '
        inserSQL = String.Empty
        vlMonth = String.Empty
        selectedSQL = String.Empty
        nC = 0
        flds = String.Empty
        fldsColumn = Nothing
        typeColumn = Nothing
        ' 500 is only a starting value, because GetRowChunkSize replaces it before the row loop.
        maxCant = 500
        skipAlert = 0
        brAlert = 0
        selectedRows = String.Empty
        '
        Try

            ' A document title is required before anything is written.
            If FirstTextBox.Text.Trim.Length = 0 Then
                MessageBox.Show("Debe asignar un título al documento.", "Editar Metadatos")
                Exit Sub
            End If


            '================================================================================================================================
            ' Logica para la importacion definida
            '================================================================================================================================
            maxFields = CType(MainGrid.DataSource, DataView).Table.Columns.Count

            ' The selected indices are collected as text, such as "0,2,5,", and then selected
            ' again. Because the loop stops at Length - 1, the trailing empty element is skipped.
            For rowData = 1 To MainGrid.DataSource.Count
                If MainGrid.IsSelected(rowData - 1) Then
                    selectedRows = selectedRows & CType(rowData - 1, String) & ","
                End If
            Next
            Dim data() As String = selectedRows.Split(","c)
            For rowData = 1 To data.Length - 1
                MainGrid.Select(CType(data(rowData - 1), Integer))
            Next

            '

            Cursor = Cursors.WaitCursor

            ' Without a stored configuration, a new template row is inserted and its id becomes
            ' nIDDoc. The row loop later reads IDField, fldsColumn, flds and typeColumn, and in
            ' this branch SaveBlockFields is the only call that receives them.
            If Not _hasConfig Then
                ' Introducir la entidad para la proxima impresion
                plantilla.DESC_DOC = SecondInput.Text.Trim
                nIDDoc = plantilla.insert()
                ' An id of 0 or less stops the save before any block fields or rows are written.
                If nIDDoc <= 0 Then
                    MessageBox.Show("No se pudo generar Id de proceso.", "Module Attention.")
                    Exit Sub
                End If


                ' guarda las Columnas y sus configiruaciones
                vlBackup = Me.SaveBlockFields(bloque, nIDDoc, IDField, extraField, fldsColumn, flds, typeColumn)
                If vlBackup <= 0 Then
                    Exit Sub
                End If

            Else
                ' With a configuration, the template code is reused. FirstOption decides whether
                ' new block fields are created or the stored bookCode is used as vlBackup.
                nIDDoc = _importConfig.templateCode

                If FirstOption.Checked Then
                    vlBackup = Me.SaveBlockFields(bloque, nIDDoc, IDField, extraField, fldsColumn, flds, typeColumn)
                    If vlBackup <= 0 Then
                        Exit Sub
                    End If
                Else
                    vlBackup = _importConfig.bookCode

                End If
                ' Crear la definicion de columnas que guarda la informacion
                IDField = _importConfig.ColumnCode.Length
                fldsColumn = _importConfig.ColumnCode
                ReDim typeColumn(fldsColumn.Length() - 1)
                '
                nC = 0
                ' nC advances only for columns marked "Si", so the k-th included column fills
                ' typeColumn(k). The types map as Alfanumerico to 'A', Numerico to 'N', Fecha to
                ' 'D' and Moneda to 'C'. Any other type leaves the entry Nothing, and that column
                ' then adds no value in the row loop.
                For rowData = 0 To _importConfig.ColumnType.Length() - 1
                    If _importConfig.IncludeColumn(rowData) = "Si" Then
                        If _importConfig.ColumnType(rowData) = "Alfanumerico" Then
                            typeColumn(nC) = "'A'"
                        End If
                        If _importConfig.ColumnType(rowData) = "Numerico" Then
                            typeColumn(nC) = "'N'"
                        End If
                        ' Fecha
                        If _importConfig.ColumnType(rowData) = "Fecha" Then
                            typeColumn(nC) = "'D'"
                        End If
                        '
                        If _importConfig.ColumnType(rowData) = "Moneda" Then
                            typeColumn(nC) = "'C'"
                        End If
                        nC = nC + 1
                    End If
                Next
                '
                flds = String.Empty

                ' flds becomes the metadata names with a leading comma each, for example
                ' ",Autor,Fecha_Alta", in SecondaryGrid row order.
                For rowData = 1 To SecondaryGrid.DataSource.Count
                    If SecondaryGrid.Item(rowData - 1, 1).ToString.Trim() = "Metadatos" Then
                        valField = SecondaryGrid.Item(rowData - 1, 2).ToString.Trim()
                        flds = flds & "," & valField
                    End If
                Next

                'valida si tiene correlación de búsquedas y adecua consultas

                If OptionCheck.Checked Then
                    ' This statement runs only when OptionCheck is checked, and its tail comes
                    ' from a resource string. Its result in ios is overwritten by later
                    ' statements.
                    Dim sqlString As String = "Insert Into MINETRAT26 (IdPlantilla, campo, descripcion,busquedas) Values (" & vlBackup & StringResolver.Resolve(743542333)
                    SecondLabel2.Text = "Adecuando Busquedas..."
                    ios = SqlHelper.ExecuteNonQuery(sqlString, CONFIG.SystemConnectionString)
                    SecondLabel2.Text = String.Empty
                End If

            End If

            ' The chunk size is worked out from the total row count of the main grid.
            maxCant = Me.GetRowChunkSize(CType(MainGrid.DataSource.Count, Integer))

            'barra de progreso
            rowIni = 1
            ' inserSQL is the shared prefix of every row statement and carries vlBackup, flds and
            ' the user's initials. Each row appends its own value list and ");".
            inserSQL = StringResolver.Resolve(743513816) & vlBackup & StringResolver.Resolve(743513824) & flds & StringResolver.Resolve(743517383) & vlBackup & StringResolver.Resolve(743513439) & AppState.UserProfile.Iniciales & StringResolver.Resolve(743541106) & AppState.UserProfile.Iniciales & StringResolver.Resolve(743513442)
            selectedSQL = String.Empty

            ' For example, with maxCant 500, the status reads "Hasta 500" for 1200 rows and "Hasta
            ' 300" for 300 rows.
            SecondLabel2.Text = "Iniciando.....Carga " & rowIni & " Hasta " & IIf(rowIni + maxCant - 1 < MainGrid.DataSource.Count, rowIni + maxCant - 1, MainGrid.DataSource.Count)

            '
            For rowData = 1 To MainGrid.DataSource.Count
                ' DoEvents keeps the form repainting during a long loop, and it also lets other
                ' queued events run between rows.
                Application.DoEvents()
                If MainGrid.IsSelected(rowData - 1) Then
                    vlMonth = String.Empty
                    For nC = 1 To IDField

                        ' Alphanumeric and numeric columns are both added as quoted text after
                        ' CleanString, so a numeric column is not checked here.
                        If typeColumn(nC - 1) = "'A'" Or typeColumn(nC - 1) = "'N'" Then
                            vlMonth = vlMonth & ",'" & ImportHelpers.CleanString(MainGrid.Item(rowData - 1, fldsColumn(nC - 1)).ToString.Trim) & "'"
                        End If
                        ' Currency text goes in unquoted as a Double when IsNumeric accepts it.
                        ' Otherwise the column gets NULL.
                        If typeColumn(nC - 1) = "'C'" Then
                            vlYear = ImportHelpers.CleanString(MainGrid.Item(rowData - 1, fldsColumn(nC - 1)).ToString.Trim)
                            If IsNumeric(vlYear) Then
                                numValue = CDbl(vlYear)
                                vlMonth = vlMonth & "," & numValue
                            Else
                                vlMonth = vlMonth & ", NULL"
                            End If


                        End If
                        ' Date text is split at two separators into month, then day, then year.
                        ' For example, in a 10-character text with separators at positions 3 and
                        ' 6, the month is characters 1 to 2, the day is 4 to 5 and the year is 7
                        ' to 10. The day offset assumes a one-character separator.
                        If typeColumn(nC - 1) = "'D'" Then
                            swError = False
                            dateText = ImportHelpers.CleanString(MainGrid.Item(rowData - 1, fldsColumn(nC - 1)).ToString.Trim)
                            If dateText.Length > 0 Then
                                sepPos1 = InStr(dateText, StringResolver.Resolve(743542166))
                                If sepPos1 < 1 Then
                                    swError = True
                                Else
                                    monthPart = dateText.Substring(0, sepPos1 - 1)
                                    sepPos2 = InStr(sepPos1 + 1, dateText, StringResolver.Resolve(743542166))
                                    If sepPos2 < 1 Then
                                        swError = True
                                    Else
                                        dayPart = dateText.Substring(sepPos1, sepPos2 - sepPos1 - 1)
                                        yearPart = dateText.Substring(sepPos2)
                                        If Not IsNumeric(yearPart) Then
                                            swError = True
                                        End If
                                        If Not IsNumeric(monthPart) Then
                                            swError = True
                                        End If
                                        If Not IsNumeric(dayPart) Then
                                            swError = True
                                        End If
                                        ' The Date constructor throws on out-of-range parts, such
                                        ' as month 13 or day 31 in a 30-day month, and that
                                        ' failure is recorded as an error instead of ending the
                                        ' import.
                                        Try
                                            dateVal = New Date(CInt(yearPart), CInt(monthPart), CInt(dayPart))
                                        Catch ex As Exception
                                            swError = True
                                        End Try
                                        If IsNothing(dateVal) Then
                                            swError = True
                                        End If
                                    End If
                                End If
                                ' A valid date is added in the resolved format, while a malformed
                                ' or empty date adds the other resolved fragment.
                                If Not swError Then
                                    vlMonth = vlMonth & ",'" & Format(dateVal, StringResolver.Resolve(743513378)) & "'"
                                Else
                                    vlMonth = vlMonth & StringResolver.Resolve(743513393)
                                End If
                            Else
                                vlMonth = vlMonth & StringResolver.Resolve(743513393)
                            End If
                        End If
                        '
                    Next
                    ' Statements for all selected rows pile up in selectedSQL until a batch is
                    ' sent.
                    selectedSQL = selectedSQL & inserSQL & vlMonth & ");" & vbCrLf

                    ' rowData counts every grid row, selected or not, so a batch is sent only when
                    ' a selected row sits at a multiple of maxCant. A batch can therefore hold
                    ' fewer than maxCant statements.
                    If rowData Mod maxCant = 0 Then
                        rowEnd = rowData
                        SecondLabel2.Text = "Realizando Carga Desde " & rowIni & " Hasta " & rowEnd
                        SecondLabel2.Text = String.Empty
                        Try
                            ' An exception from the batch is mapped to -1, so the batch is handled
                            ' the same as a negative result.
                            ios = SqlHelper.ExecuteNonQuery(selectedSQL, CONFIG.SystemConnectionString)
                        Catch ex As Exception
                            ios = -1
                        End Try

                        '
                        brAlert = 1
                        ' Yes continues, No continues and suppresses later prompts, and Cancel
                        ' calls BackCancel with vlBackup and nIDDoc and closes the form.
                        If ios < 0 AndAlso skipAlert = 0 Then

                            answer = MessageBox.Show("Se generó un error al procesar las líneas desde " & rowIni & " hasta " & rowEnd & "." & vbCrLf &
                                               "Desea continuar?.", "Module Attention.", MessageBoxButtons.YesNoCancel)
                            If answer = DialogResult.No Then
                                skipAlert = 1
                            ElseIf answer = DialogResult.Cancel Then
                                ImportHelpers.BackCancel(vlBackup, nIDDoc, False)
                                Dispose()
                                Exit Sub
                            End If

                        End If


                        ' The batch buffer is cleared and rowIni moves to the row after this
                        ' batch, for example to 501 after a flush at row 500.
                        selectedSQL = String.Empty
                        rowIni = rowData + 1
                        SecondLabel2.Text = "Iniciando.....Carga " & rowIni & " Hasta " & IIf(rowIni + maxCant - 1 < MainGrid.DataSource.Count, rowIni + maxCant - 1, MainGrid.DataSource.Count)
                    End If
                    '
                End If

            Next
            ' Statements left over after the last full batch run here. This call has no inner Try,
            ' so an exception goes to the outer Catch, and rowEnd is reported as the full row
            ' count.
            If selectedSQL.Length > 0 Then
                rowEnd = CType(MainGrid.DataSource.Count, Integer)
                ios = SqlHelper.ExecuteNonQuery(selectedSQL, CONFIG.SystemConnectionString)
                brAlert = 1
                ' The leftover prompt offers only OK to continue or Cancel to call BackCancel and
                ' close.
                If ios < 0 AndAlso skipAlert = 0 AndAlso MessageBox.Show("Se generó un error al procesar las líneas desde " & rowIni & " hasta " & rowEnd & StringResolver.Resolve(743513316), "Module Attention.", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                    ImportHelpers.BackCancel(vlBackup, nIDDoc, False)
                    Dispose()
                    Exit Sub
                End If
            End If
            '
            '
            SecondLabel2.Text = "Generando Insert en Registro Principal"
            ' The main record is written with vlBackup and the total grid row count. A nonzero
            ' result is reported, but the method goes on.
            selectedSQL = StringResolver.Resolve(743531266) & vlBackup & StringResolver.Resolve(743517359) & MainGrid.DataSource.Count & StringResolver.Resolve(743519084) & vlBackup & StringResolver.Resolve(743542333)

            ios = SqlHelper.ExecuteNonQuery(selectedSQL, CONFIG.SystemConnectionString)
            If ios <> 0 Then
                MessageBox.Show("No fue posible realizar el insert del registro principal: " & vlBackup, "Module Attention.")
            End If
            '
            SecondLabel2.Text = String.Empty

            '
            If Not _hasConfig Or (_hasConfig And FirstOption.Checked) Then
                ' This statement runs only when a new template was created or FirstOption is
                ' checked, and it links vlBackup with nIDDoc.
                selectedSQL = StringResolver.Resolve(743531477) & vlBackup & "," & nIDDoc & StringResolver.Resolve(743531438) & vlBackup & StringResolver.Resolve(743531424) & vlBackup & StringResolver.Resolve(743541012)
                ios = SqlHelper.ExecuteNonQuery(selectedSQL, CONFIG.SystemConnectionString)
                If ios <> 0 Then
                    MessageBox.Show(StringResolver.Resolve(743531441), "Module Attention.")
                End If
            End If
            '
            If CheckBox.Checked Then
                ' When CheckBox is checked, the whole file named in ThirdTextBox is read into a
                ' byte array sized to its length. It is then saved as an attachment tagged "oa"
                ' under vlBackup.
                myFile = New System.IO.FileInfo(ThirdTextBox.Text)
                ' Opción Anexo de Datos************************************************************
                Dim m_CLS_FileAttachInfo_FileAttachInfo As New CLS_FileAttachInfo
                m_CLS_FileAttachInfo_FileAttachInfo.ProgramSec = "oa"
                m_CLS_FileAttachInfo_FileAttachInfo.IdSec = vlBackup
                Dim myFileStream As System.IO.FileStream = New System.IO.FileStream(myFile.FullName, FileMode.Open, FileAccess.Read)
                m_CLS_FileAttachInfo_FileAttachInfo.FileName = ThirdTextBox.Text
                m_CLS_FileAttachInfo_FileAttachInfo.ContentType = myFile.Extension
                m_CLS_FileAttachInfo_FileAttachInfo.IdSec = vlBackup
                m_CLS_FileAttachInfo_FileAttachInfo.ProgramSec = "oa"
                m_CLS_FileAttachInfo_FileAttachInfo.AttachDate = Now
                Dim BinData(CInt(myFile.Length) - 1) As Byte
                myFileStream.Read(BinData, 0, CInt(myFileStream.Length))
                myFileStream.Close()
                m_CLS_FileAttachInfo_FileAttachInfo.FileData = BinData
                Dim AttachBLL As New BusinessLayer.CLS_FileAttach
                AttachBLL.ConnectionString = AppState.ConnectionString
                AttachBLL.Save(m_CLS_FileAttachInfo_FileAttachInfo)

            End If


            ' ios here holds the result of the last statement run: the link statement when it ran,
            ' otherwise the main record insert. If it is nonzero, nothing further happens and the
            ' form stays open.
            If Not _hasConfig Then
                If ios = 0 Then
                    ' brAlert is nonzero whenever any row statements ran, and only then is the
                    ' user offered a cancel that calls BackCancel.
                    If brAlert <> 0 Then
                        If MessageBox.Show("Deséa cancelar la Generación de Impresión de Documentos?", "Module Attention.", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                            ImportHelpers.BackCancel(vlBackup, nIDDoc, False)
                            Me.Dispose()
                            Exit Sub
                        End If
                    End If

                    ' The configuration is saved before the success message, and then the form is
                    ' disposed.
                    SaveImportConfiguration(vlBackup, nIDDoc, fldsColumn)
                    MessageBox.Show("Se guardo el documento:" & FirstTextBox.Text.Trim & " con el Proceso No:" & vlBackup & " exitosamente.", "Module Attention.")
                    Me.Dispose()
                End If
            Else
                ' When rows were processed, the message comes before the configuration save. When
                ' none were, the configuration is saved first and then the document message is
                ' shown.
                If ios = 0 Then
                    If brAlert <> 0 Then
                        MessageBox.Show("Se procesaron registros exitosamente.", "Module Attention.")

                        SaveImportConfiguration(vlBackup, nIDDoc, fldsColumn)
                        Me.Dispose()

                        Exit Sub
                    Else
                        SaveImportConfiguration(vlBackup, nIDDoc, fldsColumn)
                        MessageBox.Show("Se guardo el documento:" & FirstTextBox.Text.Trim & StringResolver.Resolve(743530983), "Module Attention.")
                        Me.Dispose()
                    End If
                End If

            End If

        Catch Ex As Exception
            ' This handler calls no BackCancel, so statements already run are not undone here.
            MessageBox.Show("Error salvando importando la informacion. error reportado: " & Ex.Message & vbCrLf &
                            "Pila:" & Ex.StackTrace)
            Exit Sub

        Finally
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' F4 in the third box passes its event straight to BrowseImportFile.
    ''' </summary>
    Private Sub OnKeyDownF4(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ThirdTextBox.KeyDown
        If e.KeyCode = Keys.F4 Then
            BrowseImportFile(sender, e)
        End If
    End Sub

    Private Sub ShowHintLabel(sender As System.Object, e As System.EventArgs)
        Me.SeventhLabel.Text = "Haga Click para buscar el libro excel que Contiene los Archivos."
    End Sub

    Private Sub ClearHintLabel(sender As System.Object, e As System.EventArgs)
        Me.SeventhLabel.Text = String.Empty
    End Sub

    Private Sub ClearStatusLabel(sender As System.Object, e As System.EventArgs)
        Me.SeventhLabel.Text = String.Empty
    End Sub

    Private Sub ClearInfoLabel(sender As System.Object, e As System.EventArgs)
        Me.SeventhLabel.Text = String.Empty
    End Sub

    Private Sub ClearMessageLabel(sender As System.Object, e As System.EventArgs)
        Me.SeventhLabel.Text = String.Empty
    End Sub

    ''' <summary>
    ''' _isReady is cleared before the workbook check, so later activations skip it. If the
    ''' SpreadsheetGear workbook factory fails, a message is shown and the form is disposed.
    ''' </summary>
    Private Sub LoadWorkbookOnce(sender As Object, e As EventArgs) Handles Me.Activated

        If _isReady Then
            _isReady = False

            Cursor = Cursors.WaitCursor
            Try
                Factory.GetWorkbook()

            Catch ex As Exception

                MessageBox.Show("Debe Instalar Microsoft Excel", "Module Attention.")
                Me.Dispose()

            Finally
                Cursor = Cursors.Default

            End Try

            ThirdTextBox.Text = String.Empty
            Cursor = Cursors.Default

        End If

    End Sub

#End Region

End Class
