#Region "Imports"

Imports System.IO
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports SpreadsheetGear

#End Region

Partial Public NotInheritable Class UtilityFormNa
    Inherits System.Windows.Forms.Form

#Region "Implements Controls"

    ''' <summary>
    ''' A blank path stops here with a message; the numeric test below runs only for non-blank text.
    ''' </summary>
    Private Sub ValidateFileInput(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        If FilePathBox.Text.Trim.Length = 0 Then
            System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509524))
            Exit Sub

        End If
        Dim lnResult As Long

        ' The file check and the panel switch happen only when ImportHelpers.IsNumericValue
        ' accepts the box, which it does for any non-blank text.
        If (ImportHelpers.IsNumericValue(FilePathBox, lnResult)) Then
            If Not (ImportHelpers.IsValidImportFile(FilePathBox.Text.Trim)) Then
                System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509719))
                Exit Sub
            End If
            ' Reads the file into the sheet list and brings the sheet list forward.
            LoadWorkbook(_importDataSet, FilePathBox.Text.Trim)
            ReturnToSheetList(sender, e)
            Exit Sub
        End If

    End Sub

    Private Sub ShowColumnMapping(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnAddButton.Click, ResetButton.Click

        ' The mapping panel comes forward only on success. On failure BuildPreviewGrid has already
        ' shown its own error, and the panels stay as they were.
        If BuildPreviewGrid(_importDataSet) Then

            TargetGrid.Focus()
            MappingPanel.Enabled = True
            MappingPanel.BringToFront()
            FooterPanel.Enabled = False
            StatusPanel.Enabled = False
            FooterPanel2.Enabled = False
        End If
    End Sub

    Private Sub ShowFieldSettings(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportButton.Click

        ' ValidateRows may rewrite names in the mapping grid and select source rows before it
        ' returns True. Only then does the form move to the second footer panel.
        If ValidateRows() Then

            FooterPanel2.Enabled = True
            FooterPanel2.BringToFront()
            FooterPanel.Enabled = False
            StatusPanel.Enabled = False
            MappingPanel.Enabled = False
            FieldNameBox1.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Wired to the form's KeyDown, so any key pressed on the form opens the file prompt. An empty
    ''' returned path puts focus back in the file path box and leaves its text unchanged.
    ''' </summary>
    Private Sub BrowseImportFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.KeyDown, CancelButton2.Click

        Dim lsFileImport As String = ImportHelpers.openFileImport(String.Empty, String.Empty)
        Dim lnCount As Int32 = lsFileImport.Length
        If lnCount = 0 Then
            FilePathBox.Focus()
            Exit Sub
        End If
        ' The path is written to the box before the length test. A path longer than MaxLength
        ' therefore stays in the box, and only the information message below is shown.
        FilePathBox.Text = lsFileImport

        Dim lnMaxLength As Int32 = FilePathBox.MaxLength
        If lnMaxLength >= lnCount Then
            ' An unusable file clears the box, so a later ValidateFileInput fails its blank check.
            If Not (ImportHelpers.IsValidImportFile(FilePathBox.Text.Trim)) Then
                FilePathBox.Text = String.Empty
                System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509679))
                Exit Sub
            End If

        Else
            System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509334), StringResolver.Resolve(743550575), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End If

    End Sub

#End Region

#Region "Controls "

    ''' <summary>
    ''' Fills the sheet list and the ByRef DataSet from either a workbook or a text file. Errors are
    ''' reported in a message box rather than thrown, so on failure the caller's DataSet may be left
    ''' unassigned.
    ''' </summary>
    Private Sub LoadWorkbook(ByRef ds_WorkSheet As System.Data.DataSet, ByVal sFileName As String)
        Dim lnTotal As Int32
        Dim lo_book As IWorkbook
        Dim lo_sheets As ISheets
        Dim valor As Integer
        Dim cont As Integer
        Dim lbSelected As Boolean = False


        ColumnList.Items.Clear()
        Try
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The extension is upper-cased before it is compared, so the test ignores letter case.
            ' Any other extension takes the text-file branch.
            If UCase(System.IO.Path.GetExtension(sFileName)) = StringResolver.Resolve(743542606) Then
                lo_book = Factory.GetWorkbook(sFileName)
                lo_sheets = lo_book.Sheets
                'Hojas excel
                ds_WorkSheet = lo_book.GetDataSet(CType(7, SpreadsheetGear.Data.GetDataFlags))
                lnTotal = lo_sheets.Count
                ReDim _columnIndexes(lnTotal)
                valor = lnTotal
                ' The loop counts from 1, so sheets are indexed with i - 1. Names are trimmed
                ' before they are listed and before they are compared with the saved sheet name,
                ' so they must match exactly after trimming.
                For i As Integer = 1 To valor
                    Dim sWorkName As String = lo_sheets(i - 1).Name.Trim
                    cont = ColumnList.Items.Add(sWorkName)
                    If _isConfigured Then
                        If sWorkName = _importConfig.WorkSheetName Then
                            ColumnList.SelectedIndex = cont
                            lbSelected = True
                        End If
                    End If
                Next
            Else
                ' A text file is presented as a single list entry with a fixed resolved name. That
                ' entry is matched against the saved sheet name in the same way as a workbook
                ' sheet.
                lnTotal = 1
                cont = ColumnList.Items.Add(StringResolver.Resolve(743509285))
                If _isConfigured Then
                    If StringResolver.Resolve(743509285) = _importConfig.WorkSheetName Then
                        ColumnList.SelectedIndex = cont
                        lbSelected = True
                    End If
                End If
                ds_WorkSheet = New System.Data.DataSet
                Dim lsFilename As String = System.IO.Path.GetFileNameWithoutExtension(sFileName)
                Dim lsDirectory As String = System.IO.Path.GetDirectoryName(sFileName)
                ' ReadTextTable receives the file name without its extension and the directory as
                ' separate arguments. Its single table becomes table 0, matching list index 0.
                Dim ldt_table As System.Data.DataTable = ImportHelpers.ReadTextTable(lsFilename, lsDirectory)
                ds_WorkSheet.Tables.Add(ldt_table)

            End If

            ' If there is no configuration, or the saved sheet name matched nothing, the first
            ' entry is selected. A workbook with zero sheets leaves nothing selected.
            If lnTotal > 0 Then
                If Not (_isConfigured) Then
                    ColumnList.SelectedIndex = 0
                ElseIf Not (lbSelected) Then
                    ColumnList.SelectedIndex = 0
                End If

            End If
            Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509303) + ex.Message)
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Renames the chosen table's columns and binds it to the source grid. It then builds a
    ''' four-column mapping table with one row per source column, lays saved settings over it and
    ''' styles the target grid. It returns False after showing the error if any step throws.
    ''' </summary>
    Private Function BuildPreviewGrid(ByRef DS_DetailTable As System.Data.DataSet) As Boolean
        Dim nPosi As Integer
        Dim DC_Columna As DataColumn
        Dim DT_Table As System.Data.DataTable = New System.Data.DataTable
        Dim DT_TABLASS As System.Data.DataTable = New System.Data.DataTable
        Dim DR_Fila As DataRow
        Dim lsTipoColumna As String
        Dim nCantidad As Int32


        Try
            Dim lnSelect As Int32 = ColumnList.SelectedIndex
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' A SelectedIndex of -1, or one beyond the table count, throws here and ends in the
            ' catch block.
            DT_Table = DS_DetailTable.Tables(lnSelect)
            nCantidad = DT_Table.Columns.Count
            For nPosi = 1 To nCantidad
                ' Every source column is renamed to ImportHelpers.GetColumnName of its 1-based
                ' position. The name default on each mapping row therefore comes from this
                ' generated name, not the file's header.
                DT_Table.Columns.Item(nPosi - 1).ColumnName = ImportHelpers.GetColumnName(nPosi)
            Next

            SourceGrid.DataSource = DT_Table.DefaultView
            ' The mapping table's column order is 0 position label, 1 include flag, 2 target name,
            ' 3 type. ValidateRows and the column styles below address columns by these numbers.
            DC_Columna = New DataColumn(StringResolver.Resolve(743509493))
            DC_Columna.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            DC_Columna.ReadOnly = True
            DT_TABLASS.Columns.Add(DC_Columna)


            DC_Columna = New DataColumn(StringResolver.Resolve(743542130))
            DC_Columna.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            DC_Columna.ReadOnly = False
            DT_TABLASS.Columns.Add(DC_Columna)

            DC_Columna = New DataColumn(StringResolver.Resolve(743509383))
            DC_Columna.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            DC_Columna.ReadOnly = False
            DT_TABLASS.Columns.Add(DC_Columna)

            DC_Columna = New DataColumn(StringResolver.Resolve(743509396))
            DC_Columna.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            DC_Columna.ReadOnly = False
            DT_TABLASS.Columns.Add(DC_Columna)

            DT_TABLASS.TableName = StringResolver.Resolve(743509417)
            Dim nTableColum As Integer

            nTableColum = DT_Table.Columns.Count
            For nPosi = 1 To nTableColum

                ' Builds one mapping row per source column, so row n - 1 describes source column
                ' n. By default every column is included, named after its generated name and given
                ' the type value that the T key sets.
                DR_Fila = DT_TABLASS.NewRow
                DR_Fila(StringResolver.Resolve(743509493)) = ImportHelpers.GetColumnName(nPosi)
                DR_Fila(StringResolver.Resolve(743509383)) = DT_Table.Columns(nPosi - 1).ColumnName.Trim
                DR_Fila(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743516224)
                ' The include column's own name doubles as its "included" marker value.
                ' ValidateRows and CycleColumnValue compare against this same resolved string.
                DR_Fila(StringResolver.Resolve(743542130)) = StringResolver.Resolve(743542130)
                DT_TABLASS.Rows.Add(DR_Fila)

            Next

            Dim natableConfi As Integer
            ' Saved entries apply by position. Entries beyond the source column count are skipped,
            ' and source columns beyond the saved entries keep their defaults.
            If _isConfigured Then
                natableConfi = _importConfig.IncludeColumn.Length

                For nPosi = 1 To natableConfi
                    If nPosi <= DT_Table.Columns.Count Then
                        Dim DTrow As System.Data.DataRow
                        DTrow = DT_TABLASS.Rows(nPosi - 1)
                        ' Only the one resolved value counts as included; any other saved value
                        ' marks the column as excluded.
                        If _importConfig.IncludeColumn(nPosi - 1) = StringResolver.Resolve(743541680) Then
                            DTrow(StringResolver.Resolve(743542130)) = StringResolver.Resolve(743542130)
                        Else
                            DTrow(StringResolver.Resolve(743542130)) = StringResolver.Resolve(743507037)

                        End If
                        DTrow(StringResolver.Resolve(743509383)) = _importConfig.ColumnName(nPosi - 1)


                        lsTipoColumna = _importConfig.ColumnType(nPosi - 1)
                        ' Maps each saved type code to the value shown in the grid. A code
                        ' matching none of the four cases leaves the default type in place.
                        Select Case lsTipoColumna
                            Case StringResolver.Resolve(743522090)
                                DTrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743542143)
                            Case StringResolver.Resolve(743521578)
                                DTrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743516224)
                            Case StringResolver.Resolve(743509435)
                                DTrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743555282)
                            Case StringResolver.Resolve(743548424)
                                DTrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743542020)
                        End Select
                    End If
                Next

            End If

            ' Rows can be neither added nor deleted, which keeps exactly one mapping row per
            ' source column for the positional loops in ValidateRows.
            DT_TABLASS.DefaultView.AllowNew = False
            DT_TABLASS.DefaultView.AllowDelete = False
            TargetGrid.AllowSorting = False
            Dim DS_TablaM As System.Windows.Forms.DataGridTableStyle = New System.Windows.Forms.DataGridTableStyle
            DS_TablaM.GridColumnStyles.Clear()
            ' The table style applies only when its MappingName equals the bound table's name,
            ' which is why DT_TABLASS.TableName was set earlier.
            DS_TablaM.MappingName = DT_TABLASS.TableName.Trim
            DS_TablaM.AllowSorting = False
            TargetGrid.TableStyles.Clear()
            TargetGrid.TableStyles.Add(DS_TablaM)

            If _isConfigured Then
                OptionsGroup.Enabled = False
            Else
                OptionsGroup.Enabled = True
            End If

            DS_TablaM.GridColumnStyles.Clear()
            ' The bound is the column count, so four columns give five slots. The last slot is
            ' never filled.
            ReDim _gridColumns(DT_TABLASS.Columns.Count)


            For nPosi = 0 To (DT_TABLASS.Columns.Count - 1)

                ' Column 0 is a read-only position label.
                If (nPosi = 0) Then
                    _gridColumns(nPosi) = New System.Windows.Forms.DataGridTextBoxColumn
                    _gridColumns(nPosi).HeaderText = DT_TABLASS.Columns(nPosi).ColumnName
                    _gridColumns(nPosi).MappingName = DT_TABLASS.Columns(nPosi).ColumnName
                    _gridColumns(nPosi).NullText = String.Empty
                    _gridColumns(nPosi).ReadOnly = True
                    _gridColumns(nPosi).Width = 70
                    _gridColumns(nPosi).TextBox.MaxLength = 4
                    DS_TablaM.GridColumnStyles.Add(_gridColumns(nPosi))

                End If

                ' The include column is read-only to normal typing. HandleColumnKeys changes its
                ' value by setting the editor's text and copying it back into the cell.
                If (nPosi = 1) Then
                    _gridColumns(nPosi) = New System.Windows.Forms.DataGridTextBoxColumn
                    _gridColumns(nPosi).HeaderText = DT_TABLASS.Columns(nPosi).ColumnName
                    _gridColumns(nPosi).MappingName = DT_TABLASS.Columns(nPosi).ColumnName
                    _gridColumns(nPosi).NullText = String.Empty
                    _gridColumns(nPosi).ReadOnly = True
                    _gridColumns(nPosi).Width = 100
                    _gridColumns(nPosi).TextBox.MaxLength = 20
                    _gridColumns(nPosi).TextBox.ContextMenu = TargetContextMenu
                    DS_TablaM.GridColumnStyles.Add(_gridColumns(nPosi))
                    AddHandler _gridColumns(nPosi).TextBox.KeyDown, AddressOf HandleColumnKeys
                    AddHandler _gridColumns(nPosi).TextBox.Leave, AddressOf ForwardFocus

                End If

                ' The target-name column is the only freely editable one, limited to 50
                ' characters.
                If (nPosi = 2) Then
                    _gridColumns(nPosi) = New System.Windows.Forms.DataGridTextBoxColumn
                    _gridColumns(nPosi).HeaderText = DT_TABLASS.Columns(nPosi).ColumnName
                    _gridColumns(nPosi).MappingName = DT_TABLASS.Columns(nPosi).ColumnName
                    _gridColumns(nPosi).NullText = String.Empty
                    _gridColumns(nPosi).Width = 200
                    _gridColumns(nPosi).TextBox.MaxLength = 50
                    DS_TablaM.GridColumnStyles.Add(_gridColumns(nPosi))
                End If

                ' The type column is read-only in the same way; HandleTypeKeys sets its values
                ' by key.
                If (nPosi = 3) Then
                    _gridColumns(nPosi) = New System.Windows.Forms.DataGridTextBoxColumn
                    _gridColumns(nPosi).HeaderText = DT_TABLASS.Columns(nPosi).ColumnName
                    _gridColumns(nPosi).MappingName = DT_TABLASS.Columns(nPosi).ColumnName
                    _gridColumns(nPosi).NullText = String.Empty
                    _gridColumns(nPosi).ReadOnly = True
                    _gridColumns(nPosi).Width = 100
                    _gridColumns(nPosi).TextBox.MaxLength = 20
                    _gridColumns(nPosi).TextBox.ContextMenu = SourceContextMenu
                    DS_TablaM.GridColumnStyles.Add(_gridColumns(nPosi))

                    ' Fresh column objects are created on every call, so these handlers attach to
                    ' new TextBoxes each time the preview is built.
                    AddHandler _gridColumns(nPosi).TextBox.KeyDown, AddressOf HandleTypeKeys
                    AddHandler _gridColumns(nPosi).TextBox.Leave, AddressOf ForwardFocus
                End If


            Next

            ' The grid is bound after the styles are registered, so the custom widths and
            ' read-only settings apply from the first paint.
            TargetGrid.DataSource = DT_TABLASS.DefaultView
            Cursor = System.Windows.Forms.Cursors.Default
            Return True
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509427) + ex.Message)
            Return False
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Function

#End Region

#Region "Events Control"

    ''' <summary>
    ''' On load the form closes itself when CLS_CONFIGIMPORTEXCEL.getBookId() is zero or less.
    ''' Otherwise it starts with only the status panel enabled and in front.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EmailBox.Tag = String.Empty
        If (CLS_CONFIGIMPORTEXCEL.getBookId() <= 0) Then
            System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509094), StringResolver.Resolve(743550575))
            MyBase.Dispose()
            Exit Sub
        End If
        FooterPanel.Enabled = False
        MappingPanel.Enabled = False
        FooterPanel2.Enabled = False
        StatusPanel.Enabled = True
        StatusPanel.BringToFront()

    End Sub

    ''' <summary>
    ''' Puts the panels back into the same state OnFormLoad sets on load.
    ''' </summary>
    Private Sub ResetPanels(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnRemoveButton.Click
        FooterPanel.Enabled = False
        MappingPanel.Enabled = False
        FooterPanel2.Enabled = False
        StatusPanel.Enabled = True
        StatusPanel.BringToFront()

    End Sub

    ''' <summary>
    ''' Returns to the sheet list. The mapping and second footer panels are disabled, but their grid
    ''' contents are kept.
    ''' </summary>
    Private Sub ReturnToSheetList(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        FooterPanel.Enabled = True
        ColumnList.Focus()
        FooterPanel.BringToFront()
        MappingPanel.Enabled = False
        FooterPanel2.Enabled = False
        StatusPanel.Enabled = False

    End Sub
#End Region

#Region "New Function para la 5.1"

    ''' <summary>
    ''' The pdgCell argument is ignored; the value comes from the grid's current cell. It steps
    ''' through the four type values in a ring: the T value goes to the C value, then the F value,
    ''' then the N value, then back to the T value. Anything else returns a fallback string.
    ''' </summary>
    Private Function CycleCellValue(ByVal pdgCell As System.Windows.Forms.DataGridCell) As String
        Dim gc As System.Windows.Forms.DataGridCell
        gc = Me.TargetGrid.CurrentCell
        Dim loValue As Object = Me.TargetGrid.Item(Me.TargetGrid.CurrentRowIndex, gc.ColumnNumber)
        Select Case loValue.ToString
            Case StringResolver.Resolve(743516224)
                Return StringResolver.Resolve(743555282)
            Case StringResolver.Resolve(743555282)
                Return StringResolver.Resolve(743542020)
            Case StringResolver.Resolve(743542143)
                Return StringResolver.Resolve(743516224)
            Case StringResolver.Resolve(743542020)
                Return StringResolver.Resolve(743542143)
        End Select
        Return StringResolver.Resolve(743509035)

    End Function

    ''' <summary>
    ''' Toggles between the included and excluded markers. Any other value yields an empty string,
    ''' which HandleColumnKeys then writes into the cell.
    ''' </summary>
    Private Function CycleColumnValue(ByVal pdgCell As System.Windows.Forms.DataGridCell) As String
        Dim gc As System.Windows.Forms.DataGridCell
        gc = Me.TargetGrid.CurrentCell
        Dim loValue As Object = Me.TargetGrid.Item(Me.TargetGrid.CurrentRowIndex, gc.ColumnNumber)

        Select Case loValue.ToString
            Case StringResolver.Resolve(743542130)
                Return StringResolver.Resolve(743507037)
            Case StringResolver.Resolve(743507037)
                Return StringResolver.Resolve(743542130)
        End Select

        Return String.Empty

    End Function

    ''' <summary>
    ''' Copies a property of the sender, read by late binding, into both the current grid cell and
    ''' the editing TextBox of that column's style. This keeps the bound row and the visible editor
    ''' equal. RefreshCellEditor below does exactly the same.
    ''' </summary>
    Private Sub RefreshCurrentCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles SourceCopyItem.Click, SourcePasteItem.Click, SourceDeleteItem.Click, SourceSelectAllItem.Click
        Me.TargetGrid.Item(Me.TargetGrid.CurrentRowIndex, Me.TargetGrid.CurrentCell.ColumnNumber) = CallByName(sender, StringResolver.Resolve(743556504), CallType.Get)
        _gridColumns(Me.TargetGrid.CurrentCell.ColumnNumber).TextBox.Text = CStr(CallByName(sender, StringResolver.Resolve(743556504), CallType.Get))
    End Sub

    Private Sub RefreshCellEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles TargetCopyItem.Click, TargetPasteItem.Click
        Me.TargetGrid.Item(Me.TargetGrid.CurrentRowIndex, Me.TargetGrid.CurrentCell.ColumnNumber) = CallByName(sender, StringResolver.Resolve(743556504), CallType.Get)
        _gridColumns(Me.TargetGrid.CurrentCell.ColumnNumber).TextBox.Text = CStr(CallByName(sender, StringResolver.Resolve(743556504), CallType.Get))
    End Sub

    ''' <summary>
    ''' Each key writes a type value into the editor's property by late binding, and Space advances
    ''' it one step through CycleCellValue. The last line then runs for every key, handled or not,
    ''' and copies the editor's property into the bound cell even though the column is read-only.
    ''' </summary>
    Private Sub HandleTypeKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.C Then
            CallByName(sender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743555282))
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F Then
            CallByName(sender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743542020))
        End If
        If e.KeyCode = System.Windows.Forms.Keys.N Then
            CallByName(sender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743542143))
        End If
        If e.KeyCode = System.Windows.Forms.Keys.T Then
            CallByName(sender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743516224))
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Space Then
            CallByName(sender, StringResolver.Resolve(743555118), CallType.Let, CycleCellValue(TargetGrid.CurrentCell))
        End If
        TargetGrid.Item(TargetGrid.CurrentRowIndex, TargetGrid.CurrentCell.ColumnNumber) = CallByName(sender, StringResolver.Resolve(743556504), CallType.Get)
    End Sub

    Private Sub HandleColumnKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.I Then
            CallByName(sender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743542130))
        End If
        If e.KeyCode = System.Windows.Forms.Keys.N Then
            CallByName(sender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743507037))
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Space Then
            CallByName(sender, StringResolver.Resolve(743555118), CallType.Let, CycleColumnValue(TargetGrid.CurrentCell))
        End If
        TargetGrid.Item(TargetGrid.CurrentRowIndex, TargetGrid.CurrentCell.ColumnNumber) = CallByName(sender, StringResolver.Resolve(743556504), CallType.Get)
    End Sub

    ''' <summary>
    ''' On Leave, calls a method named by a resolved string on the leaving TextBox through late
    ''' binding.
    ''' </summary>
    Private Sub ForwardFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        CallByName(sender, StringResolver.Resolve(743509025), CallType.Method)
    End Sub

    ''' <summary>
    ''' Checks the included mapping rows and normalizes their names in place. It then makes sure at
    ''' least one source row is selected. On a failed check it moves the grid to a row, shows a
    ''' message and returns False.
    ''' </summary>
    Private Function ValidateRows() As Boolean
        Dim lnPosi As Integer
        Dim lsNombre As String
        Dim lnTotal As Integer
        Dim lsNombres() As String
        Dim lnPosj As Integer
        Dim lnIncluidas As Integer = 0
        Dim lsLista As String = String.Empty
        Try
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The row count is read by name from the bound view through late binding. It equals
            ' the number of source columns, because rows cannot be added or deleted.
            lnTotal = CInt(CallByName(TargetGrid.DataSource, StringResolver.Resolve(743509046), CallType.Get))
            For lnPosi = 1 To lnTotal
                If CStr(TargetGrid.Item(lnPosi - 1, 1)) = StringResolver.Resolve(743542130) Then
                    lnIncluidas = lnIncluidas + 1
                    ' Names are trimmed and their inner spaces become underscores, and the result
                    ' is written back to the grid. For example, " Net Amount " is stored as
                    ' "Net_Amount" even if a later check fails.
                    lsNombre = TargetGrid.Item(lnPosi - 1, 2).ToString.Trim
                    lsNombre = lsNombre.Replace(" "c, "_"c)
                    TargetGrid.Item(lnPosi - 1, 2) = lsNombre
                    If lsNombre.Trim.Length = 0 Then
                        TargetGrid.CurrentRowIndex = lnPosi - 1
                        System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509194), StringResolver.Resolve(743550575))
                        Return False
                    End If
                    ' Reserved words are checked by ModFunciones.isReservedName after trimming.
                    ' Excluded rows are never checked.
                    If ModFunciones.isReservedName(lsNombre.Trim) Then
                        TargetGrid.CurrentRowIndex = lnPosi - 1
                        System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509233) + lsNombre.Trim + StringResolver.Resolve(743509137), StringResolver.Resolve(743550575))
                        Return False
                    End If
                    ' Collects the names of included rows only, each followed by a resolved
                    ' separator, for the duplicate check below.
                    lsLista = lsLista + lsNombre.Trim + StringResolver.Resolve(743552342)
                End If
            Next

            If lnIncluidas < 1 Then
                System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743510856), StringResolver.Resolve(743550575))
                Return False
            End If

            ' The collected list is split on commas. The loops compare every pair of indexes from
            ' 0 to Length - 2, so the final split element takes no part. The match ignores case,
            ' so "Total" and "TOTAL" count as a duplicate.
            lsNombres = lsLista.Split(New Char() {","c})
            Dim lbSeleccion As Boolean
            For lnPosi = 1 To lsNombres.Length - 1
                For lnPosj = lnPosi + 1 To lsNombres.Length - 1
                    If lsNombres(lnPosi - 1).ToUpper = lsNombres(lnPosj - 1).ToUpper Then
                        TargetGrid.CurrentRowIndex = lnPosi - 1
                        System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743509233) + lsNombres(lnPosi - 1) + StringResolver.Resolve(743510908), StringResolver.Resolve(743550575))
                        Return False
                    End If
                Next
            Next

            lbSeleccion = False
            ' Stops at the first selected source row. Only whether any row is selected matters,
            ' not which one.
            For lnPosi = 1 To CInt(CallByName(SourceGrid.DataSource, StringResolver.Resolve(743509046), CallType.Get))
                If SourceGrid.IsSelected(lnPosi - 1) Then
                    lbSeleccion = True
                    Exit For
                End If
            Next

            ' Or evaluates both sides. All source rows are selected when none were selected or
            ' when _autoSelect is zero; otherwise the user's selection is kept.
            If Not lbSeleccion Or _autoSelect = 0 Then
                For lnPosi = 1 To CInt(CallByName(SourceGrid.DataSource, StringResolver.Resolve(743509046), CallType.Get))
                    SourceGrid.Select(lnPosi - 1)
                Next
            End If

            Return True
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(StringResolver.Resolve(743510802) + ex.Message)
            Return False
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Function

#End Region

End Class
