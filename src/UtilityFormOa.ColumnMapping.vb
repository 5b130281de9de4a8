' Drives a step-by-step import screen in which each step enables one of five panels, brings it to
' the front and disables the other four. A chosen file path is checked, then the file is read into
' _workbookData and its sheet names fill the sheet list. For one file extension the file is loaded
' through SpreadsheetGear; for any other, ImportHelpers builds a single table. BindColumnGrid
' shows the selected table in the main grid and builds a five-column mapping table in the
' secondary grid, overlaid with the saved settings when _hasConfig is True. Key, text and leave
' handlers copy editor values back into the mapping grid's current cell through late-bound
' property access.
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports SpreadsheetGear

Partial NotInheritable Class UtilityFormOa
    Inherits System.Windows.Forms.Form

#Region "   EVENTHANDLERS   "

    ''' <summary>
    ''' Checks the path text box before moving on; a blank or whitespace-only entry stops here with
    ''' a message.
    ''' </summary>
    Private Sub ValidateFileInput(ByVal mp_objSender As System.Object, ByVal mp_objEventArgs As System.EventArgs)

        Dim lint_CURR_ROLE As Long


        If ThirdTextBox.Text.Trim.Length = 0 Then

            MessageBox.Show(StringResolver.Resolve(743509524))

            Exit Sub

        End If

        ' Only when IsNumericValue accepts the box (any non-blank text) does the name check run and
        ' the step advance; a blank box ends the handler silently and the panels stay as they are.
        If ImportHelpers.IsNumericValue(ThirdTextBox, lint_CURR_ROLE) Then

            If ImportHelpers.IsValidImportFile(ThirdTextBox.Text.Trim) = False Then

                MessageBox.Show(StringResolver.Resolve(743509719))

                Exit Sub

            End If

            ' The first panel is brought forward and the other four are disabled, so only that
            ' panel accepts input.
            Me.FirstPanel.BringToFront()

            Me.StatusPanel.Enabled = False
            Me.HeaderPanel.Enabled = False
            Me.ButtonPanel.Enabled = False
            Me.FooterPanel.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Advances to the column-mapping step, but only if BindColumnGrid succeeds. On failure the
    ''' user has already seen its error message and the current panel stays active. _workbookData
    ''' must already hold the loaded tables.
    ''' </summary>
    Private Sub ShowColumnMapping(ByVal mp_objSender As System.Object, ByVal mp_objEventArgs As System.EventArgs) Handles DetailButton.Click

        If Me.BindColumnGrid(_workbookData) Then

            Me.SecondaryGrid.Focus()
            Me.ButtonPanel.Enabled = True
            Me.ButtonPanel.BringToFront()

            Me.StatusPanel.Enabled = False
            Me.HeaderPanel.Enabled = False
            Me.FirstPanel.Enabled = False
            Me.FooterPanel.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Advances to the book-details step once ValidateSheetNames returns True, filling the footer
    ''' fields from saved settings when they exist.
    ''' </summary>
    Private Sub ShowBookDetails(ByVal mp_objSender As System.Object, ByVal mp_objEventArgs As System.EventArgs) Handles NextButton.Click


        If Me.ValidateSheetNames() Then

            If Me._hasConfig = True Then

                ' The saved book name is shown and locked. In the first-option branch below, the
                ' same text box is cleared again, leaving it empty but still disabled.
                Me.FirstTextBox.Text = Me._importConfig.BookName
                Me.FirstTextBox.Enabled = False
                Me.FirstLabel.Enabled = False

                ' A checked first option re-enables the group and blanks every field. Otherwise
                ' the saved partial names and filter text are restored, and the group is locked so
                ' they cannot be edited.
                If Me.FirstOption.Checked = True Then

                    Me.FirstGroup.Text = StringResolver.Resolve(743513919)
                    Me.FirstGroup.Enabled = True
                    Me.FirstTextBox.Text = String.Empty
                    Me.EighthTextBox.Text = String.Empty
                    Me.SeventhTextBox.Text = String.Empty
                    Me.SixthTextBox.Text = String.Empty
                    Me.FifthTextBox.Text = String.Empty
                    Me.FourthTextBox.Text = String.Empty
                Else

                    Me.FirstGroup.Text = StringResolver.Resolve(743514054)
                    Me.FirstGroup.Enabled = False
                    Me.EighthTextBox.Text = Me._partialName1
                    Me.SeventhTextBox.Text = Me._partialName2
                    Me.SixthTextBox.Text = _partialName3
                    Me.FifthTextBox.Text = _partialName4
                    Me.FourthTextBox.Text = _filterText

                End If

            Else

                ' With no saved settings the group is open for entry, while the first text box
                ' stays empty and disabled.
                Me.FirstGroup.Text = StringResolver.Resolve(743513919)
                Me.FirstGroup.Enabled = True
                Me.FirstTextBox.Text = String.Empty
                Me.FirstTextBox.Enabled = False
                Me.FirstLabel.Enabled = False

            End If

            Me.FooterPanel.Enabled = True
            Me.FirstTextBox.Focus()
            Me.FooterPanel.BringToFront()

            Me.StatusPanel.Enabled = False
            Me.HeaderPanel.Enabled = False
            Me.FirstPanel.Enabled = False
            Me.ButtonPanel.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Wired to the form's KeyDown event. It asks ImportHelpers for a path and puts it in the path
    ''' text box; an empty result only returns focus to that box.
    ''' </summary>
    Private Sub BrowseImportFile(ByVal mp_objSender As System.Object, ByVal mp_objEventArgs As System.EventArgs) Handles Me.KeyDown

        Dim lstr_OBJ_PROPERTIES As String = ImportHelpers.openFileImport(String.Empty, String.Empty)
        Dim lint_LEN As Integer = lstr_OBJ_PROPERTIES.Length

        If lint_LEN = 0 Then

            Me.ThirdTextBox.Focus()
            Exit Sub

        End If

        ' Setting Text from code is not cut short by MaxLength, which limits only typing, so an
        ' over-long path stays in the box and the message below merely warns about it.
        Me.ThirdTextBox.Text = lstr_OBJ_PROPERTIES
        '-----------------------------------------------------------------------------------------
        '   DISPLAY MESSAGE IN CASE THAT MAX ALLOWED LEN OF TEXT IS SMALLER THAN SELECTED SOURCE
        '-----------------------------------------------------------------------------------------
        If Me.ThirdTextBox.MaxLength < lint_LEN Then

            MessageBox.Show(StringResolver.Resolve(743509334), StringResolver.Resolve(743550575), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Else

            ' The name check runs only when the length fits; a rejected path is cleared before the
            ' message is shown, so the box never keeps an invalid name.
            If ImportHelpers.IsValidImportFile(Me.ThirdTextBox.Text.Trim) = False Then

                Me.ThirdTextBox.Text = String.Empty
                MessageBox.Show(StringResolver.Resolve(743509679))

            End If

        End If

    End Sub

#Region "   PRIVATE OVERLOADED FUNCTIONS "

    ''' <summary>
    ''' Fills the sheet list and the DataSet for the given file. The list is cleared first, so
    ''' entries from an earlier file never mix with the new ones. Any failure is reported in a
    ''' message box rather than thrown.
    ''' </summary>
    Private Overloads Sub LoadWorkbookFile(ByRef ap_OBJ_DATASET As DataSet, ByVal ap_STR_EXCEL_FILE As String)

        Dim lint_CNT_SHEETS      As Integer
        Dim lobj_EXCEL_BOOK      As IWorkbook
        Dim lobj_EXCEL_SHEETS    As ISheets
        Dim lint_SHEET_COUNTER   As Integer
        Dim lstr_SHEET_NAME      As String
        Dim lint_SHEET_INDEX     As Integer
        Dim lfoundSheet          As Boolean = False

        '----------------------------------------------------------------------
        'CLEAN WORKSHEET COMBO LIST
        '----------------------------------------------------------------------
        Me.SheetList.Items.Clear()

        Try

            Me.Cursor = Cursors.WaitCursor

            ' The upper-cased extension is compared with one resolved value; only that kind of
            ' file goes through SpreadsheetGear, and everything else takes the single-table path
            ' below.
            If (UCase(System.IO.Path.GetExtension(ap_STR_EXCEL_FILE)) = StringResolver.Resolve(743542606)) Then

                lobj_EXCEL_BOOK = Factory.GetWorkbook(ap_STR_EXCEL_FILE)
                lobj_EXCEL_SHEETS = lobj_EXCEL_BOOK.Sheets
                ' Every sheet's data is pulled into the DataSet here, before the names are listed,
                ' so each list position lines up with a table position.
                ap_OBJ_DATASET = lobj_EXCEL_BOOK.GetDataSet(CType(7, SpreadsheetGear.Data.GetDataFlags))

                lint_CNT_SHEETS = lobj_EXCEL_SHEETS.Count
                ReDim Me._columnIndexes(lint_CNT_SHEETS)

                For lint_SHEET_COUNTER = 1 To lint_CNT_SHEETS

                    ' Sheet names are trimmed before both listing and matching, so a saved name
                    ' with trailing spaces in the workbook still matches.
                    lstr_SHEET_NAME = lobj_EXCEL_SHEETS(lint_SHEET_COUNTER - 1).Name.Trim
                    lint_SHEET_INDEX = Me.SheetList.Items.Add(lstr_SHEET_NAME)

                    ' If several sheets share the saved name after trimming, the last one wins,
                    ' because each match overwrites SelectedIndex.
                    If (Me._hasConfig = True) AndAlso (lstr_SHEET_NAME = Me._importConfig.WorkSheetName) Then

                        Me.SheetList.SelectedIndex = lint_SHEET_INDEX
                        lfoundSheet = True

                    End If

                Next

            Else

                ' Non-spreadsheet files always count as one sheet, so the block below always runs
                ' for them.
                lint_CNT_SHEETS = 1

                'FILL COMBO OBJECT
                lint_SHEET_INDEX = Me.SheetList.Items.Add(StringResolver.Resolve(743509285))

                If (Me._hasConfig = True) AndAlso (StringResolver.Resolve(743509285) = Me._importConfig.WorkSheetName) Then
                    Me.SheetList.SelectedIndex = lint_SHEET_INDEX

                    lfoundSheet = True

                End If

                ap_OBJ_DATASET = New DataSet
                ' The table is built from the file's base name and its directory, passed as
                ' separate arguments.
                ap_OBJ_DATASET.Tables.Add(ImportHelpers.ReadTextTable(System.IO.Path.GetFileNameWithoutExtension(ap_STR_EXCEL_FILE), System.IO.Path.GetDirectoryName(ap_STR_EXCEL_FILE)))

            End If

            ' With no saved settings, or when the saved sheet was not found, the first entry is
            ' selected. A workbook whose Sheets collection is empty skips this block and leaves
            ' nothing selected.
            If lint_CNT_SHEETS > 0 Then

                If Me._hasConfig = False Then
                    'SET COMBO TO FIRST POSITION
                    Me.SheetList.SelectedIndex = 0
                Else
                    If lfoundSheet = False Then
                        Me.SheetList.SelectedIndex = 0
                    End If
                End If

            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743509303) & ex.Message)

        Finally

            ' The cursor is reset in Finally as well, so an exception never leaves the wait cursor
            ' showing.
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Shows the selected table in the main grid and builds the mapping table shown in the
    ''' secondary grid. It returns True on success; on any exception, including no sheet being
    ''' selected (SelectedIndex of -1), it shows a message and returns False.
    ''' </summary>
    Private Overloads Function BindColumnGrid(ByRef ap_OBJ_DATASET As DataSet) As Boolean

        Dim lint_SHEET_INDEX                        As Integer
        Dim lint_CNT_DSTABLE_NAMES                  As Integer
        Dim lobj_DSCOLUMN                           As DataColumn
        Dim ldtable_REF_DSTABLE_STRUCTURE           As DataTable = New DataTable
        Dim ldrow                                   As DataRow
        Dim ldtable_COL_NAMES                       As DataTable = New DataTable
        Dim ldtstyle_MASTER_COL_NAMES_GRID          As DataGridTableStyle
        Dim lstr_FLD_VALUE                          As String
        Dim lintSelIdx                              As Integer

        Try

            lintSelIdx = Me.SheetList.SelectedIndex

            Me.Cursor = Cursors.WaitCursor
            ldtable_REF_DSTABLE_STRUCTURE = ap_OBJ_DATASET.Tables(lintSelIdx)

            lint_CNT_DSTABLE_NAMES = ldtable_REF_DSTABLE_STRUCTURE.Columns.Count

            ' Renames the source table's columns in place to
            ' ImportHelpers.GetColumnName(1..n). The renamed table stays in the caller's
            ' DataSet, so later calls see these names instead of the original headers.
            For lint_SHEET_INDEX = 1 To lint_CNT_DSTABLE_NAMES
                ldtable_REF_DSTABLE_STRUCTURE.Columns(lint_SHEET_INDEX - 1).ColumnName = ImportHelpers.GetColumnName(lint_SHEET_INDEX)
            Next

            '----------------------------------------------------------------------
            'EXTERNAL SOURCE OF GRID
            '----------------------------------------------------------------------
            Me.MainGrid.DataSource = ldtable_REF_DSTABLE_STRUCTURE.DefaultView


            ' Five string columns are built in grid order: key, include flag, name, type and a
            ' last column that starts empty. Only the key column is read-only at the data level.
            lobj_DSCOLUMN = New DataColumn(StringResolver.Resolve(743509493))
            lobj_DSCOLUMN.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            lobj_DSCOLUMN.ReadOnly = True
            ldtable_COL_NAMES.Columns.Add(lobj_DSCOLUMN)

            lobj_DSCOLUMN = New DataColumn(StringResolver.Resolve(743542130))
            lobj_DSCOLUMN.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            lobj_DSCOLUMN.ReadOnly = False
            ldtable_COL_NAMES.Columns.Add(lobj_DSCOLUMN)

            lobj_DSCOLUMN = New DataColumn(StringResolver.Resolve(743509383))
            lobj_DSCOLUMN.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            lobj_DSCOLUMN.ReadOnly = False
            ldtable_COL_NAMES.Columns.Add(lobj_DSCOLUMN)

            lobj_DSCOLUMN = New DataColumn(StringResolver.Resolve(743509396))
            lobj_DSCOLUMN.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            lobj_DSCOLUMN.ReadOnly = False
            ldtable_COL_NAMES.Columns.Add(lobj_DSCOLUMN)

            lobj_DSCOLUMN = New DataColumn(StringResolver.Resolve(743514083))
            lobj_DSCOLUMN.DataType = System.Type.GetType(StringResolver.Resolve(743560980))
            lobj_DSCOLUMN.ReadOnly = False
            ldtable_COL_NAMES.Columns.Add(lobj_DSCOLUMN)

            ldtable_COL_NAMES.TableName = StringResolver.Resolve(743509417)

            ' One mapping row per source column. Because the columns were just renamed, the name
            ' cell starts with the same value as the key cell. Every row begins with the default
            ' type value and the include value, which reuses the include column's own header
            ' string.
            For lint_SHEET_INDEX = 1 To ldtable_REF_DSTABLE_STRUCTURE.Columns.Count

                ldrow = ldtable_COL_NAMES.NewRow()
                ldrow(StringResolver.Resolve(743509493)) = ImportHelpers.GetColumnName(lint_SHEET_INDEX)
                ldrow(StringResolver.Resolve(743509383)) = ldtable_REF_DSTABLE_STRUCTURE.Columns(lint_SHEET_INDEX - 1).ColumnName.Trim
                ldrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743516224)
                ldrow(StringResolver.Resolve(743542130)) = StringResolver.Resolve(743542130)
                ldrow(StringResolver.Resolve(743514083)) = String.Empty

                ldtable_COL_NAMES.Rows.Add(ldrow)

            Next lint_SHEET_INDEX

            ' Saved settings overwrite rows by position up to the smaller of the two counts. For
            ' example, 8 saved entries on a 5-column sheet update rows 1 to 5, while 3 saved
            ' entries leave rows 4 and 5 at their defaults.
            If Me._hasConfig = True Then

                Dim lint_COLUMN As Integer = Me._importConfig.IncludeColumn.Length

                For lint_SHEET_INDEX = 1 To lint_COLUMN

                    If lint_SHEET_INDEX <= ldtable_REF_DSTABLE_STRUCTURE.Columns.Count Then

                        ldrow = ldtable_COL_NAMES.Rows(lint_SHEET_INDEX - 1)

                        ' Only an exact match with one resolved value counts as included; any
                        ' other saved value sets the second flag value.
                        If Me._importConfig.IncludeColumn(lint_SHEET_INDEX - 1) = StringResolver.Resolve(743541680) Then
                            ldrow(StringResolver.Resolve(743542130)) = StringResolver.Resolve(743542130)
                        Else
                            ldrow(StringResolver.Resolve(743542130)) = StringResolver.Resolve(743507037)
                        End If

                        ldrow(StringResolver.Resolve(743509383)) = Me._importConfig.ColumnName(lint_SHEET_INDEX - 1)
                        lstr_FLD_VALUE = Me._importConfig.ColumnType(lint_SHEET_INDEX - 1)

                        ' Maps each saved type code to the value shown in the grid. An unknown
                        ' code matches no Case, so the row keeps its default type.
                        Select Case lstr_FLD_VALUE

                            Case StringResolver.Resolve(743522090)
                                ldrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743542143)

                            Case StringResolver.Resolve(743521578)
                                ldrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743516224)

                            Case StringResolver.Resolve(743509435)
                                ldrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743555282)

                            Case StringResolver.Resolve(743548424)
                                ldrow(StringResolver.Resolve(743509396)) = StringResolver.Resolve(743542020)

                        End Select

                    End If

                Next lint_SHEET_INDEX

            End If

            ' Blocking new and deleted rows keeps the mapping row count equal to the source column
            ' count, which the positional matching with saved settings relies on.
            ldtable_COL_NAMES.DefaultView.AllowNew = False
            ldtable_COL_NAMES.DefaultView.AllowDelete = False
            '
            Me.SecondaryGrid.AllowSorting = False
            '
            ldtstyle_MASTER_COL_NAMES_GRID = New DataGridTableStyle
            ldtstyle_MASTER_COL_NAMES_GRID.GridColumnStyles.Clear()
            ' A DataGrid applies a table style only when MappingName equals the bound table's
            ' name, so this must match the TableName set above.
            ldtstyle_MASTER_COL_NAMES_GRID.MappingName = ldtable_COL_NAMES.TableName.Trim
            ldtstyle_MASTER_COL_NAMES_GRID.AllowSorting = False
            Me.SecondaryGrid.TableStyles.Clear()
            Me.SecondaryGrid.TableStyles.Add(ldtstyle_MASTER_COL_NAMES_GRID)

            ' The validation group is enabled only on a fresh mapping; with saved settings it is
            ' left as it was.
            If Me._hasConfig = False Then

                Me.ValidationGroup.Enabled = True

            End If

            ldtstyle_MASTER_COL_NAMES_GRID.GridColumnStyles.Clear()
            ReDim Me._gridColumns(ldtable_COL_NAMES.Columns.Count)

            ' Each mapping column gets its own style. The include and type cells are read-only
            ' text boxes with their own context menus, so they cannot be typed into. Only the name
            ' column, 200 wide and limited to 50 characters, can be edited.
            For lint_SHEET_INDEX = 0 To ldtable_COL_NAMES.Columns.Count - 1

                If lint_SHEET_INDEX = 0 Then

                    Me._gridColumns(lint_SHEET_INDEX) = New DataGridTextBoxColumn()
                    Me._gridColumns(lint_SHEET_INDEX).HeaderText = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName
                    Me._gridColumns(lint_SHEET_INDEX).MappingName = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName

                    Me._gridColumns(lint_SHEET_INDEX).NullText = String.Empty
                    Me._gridColumns(lint_SHEET_INDEX).ReadOnly = True
                    Me._gridColumns(lint_SHEET_INDEX).Width = 70
                    Me._gridColumns(lint_SHEET_INDEX).TextBox.MaxLength = 4
                    ldtstyle_MASTER_COL_NAMES_GRID.GridColumnStyles.Add(Me._gridColumns(lint_SHEET_INDEX))

                End If

                If lint_SHEET_INDEX = 1 Then

                    Me._gridColumns(lint_SHEET_INDEX) = New DataGridTextBoxColumn()
                    Me._gridColumns(lint_SHEET_INDEX).HeaderText = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName
                    Me._gridColumns(lint_SHEET_INDEX).MappingName = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName

                    Me._gridColumns(lint_SHEET_INDEX).NullText = String.Empty
                    Me._gridColumns(lint_SHEET_INDEX).ReadOnly = True
                    Me._gridColumns(lint_SHEET_INDEX).Width = 100
                    Me._gridColumns(lint_SHEET_INDEX).TextBox.MaxLength = 20
                    Me._gridColumns(lint_SHEET_INDEX).TextBox.ContextMenu = Me.SecondContextMenu
                    ldtstyle_MASTER_COL_NAMES_GRID.GridColumnStyles.Add(Me._gridColumns(lint_SHEET_INDEX))
                    AddHandler Me._gridColumns(lint_SHEET_INDEX).TextBox.KeyDown, AddressOf HandleColumnKeys
                    AddHandler Me._gridColumns(lint_SHEET_INDEX).TextBox.Leave, AddressOf RefreshDefaultView

                End If

                If lint_SHEET_INDEX = 2 Then

                    Me._gridColumns(lint_SHEET_INDEX) = New DataGridTextBoxColumn()
                    Me._gridColumns(lint_SHEET_INDEX).HeaderText = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName
                    Me._gridColumns(lint_SHEET_INDEX).MappingName = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName

                    Me._gridColumns(lint_SHEET_INDEX).NullText = String.Empty
                    Me._gridColumns(lint_SHEET_INDEX).Width = 200
                    Me._gridColumns(lint_SHEET_INDEX).TextBox.MaxLength = 50
                    ldtstyle_MASTER_COL_NAMES_GRID.GridColumnStyles.Add(Me._gridColumns(lint_SHEET_INDEX))

                End If

                If lint_SHEET_INDEX = 3 Then

                    Me._gridColumns(lint_SHEET_INDEX) = New DataGridTextBoxColumn()
                    Me._gridColumns(lint_SHEET_INDEX).HeaderText = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName
                    Me._gridColumns(lint_SHEET_INDEX).MappingName = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName

                    Me._gridColumns(lint_SHEET_INDEX).NullText = String.Empty
                    Me._gridColumns(lint_SHEET_INDEX).ReadOnly = True
                    Me._gridColumns(lint_SHEET_INDEX).Width = 100
                    Me._gridColumns(lint_SHEET_INDEX).TextBox.MaxLength = 20
                    Me._gridColumns(lint_SHEET_INDEX).TextBox.ContextMenu = Me.FirstContextMenu
                    ldtstyle_MASTER_COL_NAMES_GRID.GridColumnStyles.Add(Me._gridColumns(lint_SHEET_INDEX))
                    AddHandler Me._gridColumns(lint_SHEET_INDEX).TextBox.KeyDown, AddressOf HandleTypeKeys
                    AddHandler Me._gridColumns(lint_SHEET_INDEX).TextBox.Leave, AddressOf RefreshDefaultView

                End If

                If lint_SHEET_INDEX = 4 Then

                    Me._gridColumns(lint_SHEET_INDEX) = New DataGridTextBoxColumn()
                    Me._gridColumns(lint_SHEET_INDEX).HeaderText = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName
                    Me._gridColumns(lint_SHEET_INDEX).MappingName = ldtable_COL_NAMES.Columns(lint_SHEET_INDEX).ColumnName

                    Me._gridColumns(lint_SHEET_INDEX).NullText = String.Empty
                    Me._gridColumns(lint_SHEET_INDEX).ReadOnly = True
                    Me._gridColumns(lint_SHEET_INDEX).Width = 100
                    Me._gridColumns(lint_SHEET_INDEX).TextBox.MaxLength = 20
                    ldtstyle_MASTER_COL_NAMES_GRID.GridColumnStyles.Add(Me._gridColumns(lint_SHEET_INDEX))

                End If

            Next lint_SHEET_INDEX
            '----------------------------------------------------------------------
            'EXTERNAL SOURCE OF GRID
            '----------------------------------------------------------------------
            Me.SecondaryGrid.DataSource = ldtable_COL_NAMES.DefaultView

            Me.Cursor = Cursors.Default

            Return True

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743509427) & ex.Message)

            Return False

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Function

#End Region

#Region "  PRIVATE SUBS  "

    ''' <summary>
    ''' Sets both inputs' Tag to empty and checks the book code before any panel is enabled. An
    ''' invalid code shows a message, disposes the form and ends the handler early.
    ''' </summary>
    Private Sub OnFormLoad(ByVal mp_objSender As System.Object, ByVal mp_objEventArgs As System.EventArgs) Handles MyBase.Load

        Me.SecondInput.Tag = String.Empty
        Me.FirstInput.Tag = String.Empty

        Me._bookCode = CLS_CONFIGIMPORTEXCEL.getBookId()
        If Me._bookCode <= 0 Then

            MessageBox.Show(StringResolver.Resolve(743509094), StringResolver.Resolve(743550575))
            MyBase.Dispose()
            Exit Sub

        End If

        Me.StatusPanel.Enabled = False
        Me.HeaderPanel.Enabled = False
        Me.ButtonPanel.Enabled = False
        Me.FooterPanel.Enabled = False
        Me.FirstPanel.Enabled = True
        Me.FirstPanel.BringToFront()

        ' Runs only for a valid book code, after the first panel is made the active step.
        Me.UpdateControlStates()

    End Sub
    ''' <summary>
    ''' Returns the screen to the first step, using the same panel states as a fresh load but
    ''' without rechecking the book code.
    ''' </summary>
    Private Sub ShowConfirmPanel(ByVal mp_objSender As System.Object, ByVal mp_objEventArgs As System.EventArgs) Handles ImportButton.Click

        Me.StatusPanel.Enabled = False
        Me.HeaderPanel.Enabled = False
        Me.ButtonPanel.Enabled = False
        Me.FooterPanel.Enabled = False
        Me.FirstPanel.Enabled = True
        Me.FirstPanel.BringToFront()


    End Sub

    ''' <summary>
    ''' Moves to the sheet-selection step and gives the sheet list focus.
    ''' </summary>
    Private Sub ShowSheetList(ByVal mp_objSender As System.Object, ByVal mp_objEventArgs As System.EventArgs) Handles BackButton.Click

        Me.HeaderPanel.Enabled = True
        Me.SheetList.Focus()
        Me.HeaderPanel.BringToFront()

        Me.StatusPanel.Enabled = False
        Me.ButtonPanel.Enabled = False
        Me.FooterPanel.Enabled = False
        Me.FirstPanel.Enabled = False

    End Sub

#End Region

    ''' <summary>
    ''' Works on the secondary grid's current cell, not on its argument, and returns the next type
    ''' value in a fixed cycle. A cell holding the default type gives the value the C key sets;
    ''' pressing again gives the F-key value, then the N-key value, then the default again. Any
    ''' other content returns a separate resolved value.
    ''' </summary>
    Private Function CycleCellState(ByVal mp_mapping_column As DataGridCell) As String

        Dim lobj_datagrid As DataGrid = Me.SecondaryGrid
        Dim llng_current_row As Integer = Me.SecondaryGrid.CurrentRowIndex

        Dim lobj_datagrid_cell As DataGridCell = Me.SecondaryGrid.CurrentCell

        Dim lstr_current_row_index As String = lobj_datagrid(llng_current_row, lobj_datagrid_cell.ColumnNumber).ToString()

        Select Case lstr_current_row_index

            Case StringResolver.Resolve(743516224)

                Return StringResolver.Resolve(743555282)

            Case StringResolver.Resolve(743555282)

                Return StringResolver.Resolve(743542020)

            Case StringResolver.Resolve(743542143)

                Return StringResolver.Resolve(743516224)

            Case StringResolver.Resolve(743542020)

                Return StringResolver.Resolve(743542143)

            Case Else

                Return StringResolver.Resolve(743509035)

        End Select

    End Function
    ''' <summary>
    ''' Toggles the current cell between the two include-flag values; any other content gives an
    ''' empty string.
    ''' </summary>
    Private Function CycleCellFlag(ByVal mp_mapping_column As DataGridCell) As String

        Dim lobj_datagrid As DataGrid = Me.SecondaryGrid
        Dim llng_current_row As Integer = Me.SecondaryGrid.CurrentRowIndex

        Dim lobj_datagrid_cell As DataGridCell = Me.SecondaryGrid.CurrentCell

        Dim lstr_current_row_index As String = lobj_datagrid(llng_current_row, lobj_datagrid_cell.ColumnNumber).ToString()

        Select Case lstr_current_row_index

            Case StringResolver.Resolve(743542130)

                Return StringResolver.Resolve(743507037)

            Case StringResolver.Resolve(743507037)

                Return StringResolver.Resolve(743542130)

            Case Else

                Return String.Empty

        End Select

    End Function

    ''' <summary>
    ''' Reads a property from the sender by late binding, writes it into the current cell of the
    ''' mapping grid, and mirrors it into the text box of that column's style. The sender must
    ''' expose a property with the resolved name.
    ''' </summary>
    Private Sub ApplyTypeMenuItem(ByVal mp_objSender As Object, ByVal mp_objEventArgs As System.EventArgs) Handles FirstMenuItem.Click, SecondMenuItem.Click, ThirdMenuItem.Click, FourthMenuItem.Click

        Me.SecondaryGrid(Me.SecondaryGrid.CurrentRowIndex, Me.SecondaryGrid.CurrentCell.ColumnNumber) = CallByName(mp_objSender, StringResolver.Resolve(743556504), CallType.Get)
        Me._gridColumns(Me.SecondaryGrid.CurrentCell.ColumnNumber).TextBox.Text = CStr(CallByName(mp_objSender, StringResolver.Resolve(743556504), CallType.Get))


    End Sub

    ''' <summary>
    ''' Does the same copy as ApplyTypeMenuItem for the include-flag menu's items.
    ''' </summary>
    Private Sub ApplyFlagMenuItem(ByVal mp_objSender As Object, ByVal mp_objEventArgs As System.EventArgs) Handles FifthMenuItem.Click, SixthMenuItem.Click

        Me.SecondaryGrid(Me.SecondaryGrid.CurrentRowIndex, Me.SecondaryGrid.CurrentCell.ColumnNumber) = CallByName(mp_objSender, StringResolver.Resolve(743556504), CallType.Get)
        Me._gridColumns(Me.SecondaryGrid.CurrentCell.ColumnNumber).TextBox.Text = CStr(CallByName(mp_objSender, StringResolver.Resolve(743556504), CallType.Get))


    End Sub

    ''' <summary>
    ''' Sets the sender's property by late binding: the C, F, N and T keys each pick one type value,
    ''' and Space advances it through CycleCellState.
    ''' </summary>
    Private Sub HandleTypeKeys(ByVal mp_objSender As Object, ByVal mp_objEventArgs As System.Windows.Forms.KeyEventArgs)

        If mp_objEventArgs.KeyCode = Keys.C Then
            CallByName(mp_objSender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743555282))
        End If

        If mp_objEventArgs.KeyCode = Keys.F Then
            CallByName(mp_objSender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743542020))
        End If

        If mp_objEventArgs.KeyCode = Keys.N Then
            CallByName(mp_objSender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743542143))
        End If

        If mp_objEventArgs.KeyCode = Keys.T Then
            CallByName(mp_objSender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743516224))
        End If

        If mp_objEventArgs.KeyCode = Keys.Space Then
            CallByName(mp_objSender, StringResolver.Resolve(743555118), CallType.Let, Me.CycleCellState(SecondaryGrid.CurrentCell))
        End If
        '
        Me.SecondaryGrid.Item(Me.SecondaryGrid.CurrentRowIndex, Me.SecondaryGrid.CurrentCell.ColumnNumber) = CallByName(mp_objSender, StringResolver.Resolve(743556504), CallType.Get)

    End Sub

    Private Sub HandleColumnKeys(ByVal mp_objSender As Object, ByVal mp_objEventArgs As System.Windows.Forms.KeyEventArgs)

        If mp_objEventArgs.KeyCode = Keys.I Then
            CallByName(mp_objSender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743542130))
        End If

        If mp_objEventArgs.KeyCode = Keys.N Then
            CallByName(mp_objSender, StringResolver.Resolve(743555118), CallType.Let, StringResolver.Resolve(743507037))
        End If

        If mp_objEventArgs.KeyCode = Keys.Space Then
            CallByName(mp_objSender, StringResolver.Resolve(743555118), CallType.Let, Me.CycleCellFlag(SecondaryGrid.CurrentCell))
        End If
        Me.SecondaryGrid.Item(Me.SecondaryGrid.CurrentRowIndex, Me.SecondaryGrid.CurrentCell.ColumnNumber) = CallByName(mp_objSender, StringResolver.Resolve(743556504), CallType.Get)

    End Sub

    ''' <summary>
    ''' Calls a method on the sender by late binding; the sender must expose a method with the
    ''' resolved name.
    ''' </summary>
    Private Sub RefreshDefaultView(ByVal mp_objSender As Object, ByVal mp_objEventArgs As System.EventArgs)

        CallByName(mp_objSender, StringResolver.Resolve(743509025), CallType.Method)

    End Sub

#End Region


End Class
