' Holds the form's control fields, its import state and its construction and disposal; the
' controls are reached through Friend WithEvents fields, so code elsewhere in the assembly can use
' them and Handles clauses can attach to them. The state fields start from their initializers: two
' flags start True, the row counter and book code start at zero, four name parts and the filter
' text start empty, and the configuration object and string table are created with each instance.
' Every array, the import list, the workbook DataSet and the export name start as Nothing and must
' be assigned before use. Construction runs these initializers and then InitializeComponent, and
' disposal releases the component container before the base form.
Imports MinetraLogic
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports MinetraPresentation
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports SpreadsheetGear

Partial Public NotInheritable Class UtilityFormOa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for components that need disposing; Dispose only touches it when it is not
    ''' Nothing, so a form built without any such component still closes cleanly.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents fields rewire any Handles-based event handlers each time a new control is
    ''' assigned to the field, so reassigning a control moves its handlers with it.
    ''' </summary>
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _statusPanel As System.Windows.Forms.Panel
    Friend WithEvents _optionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _cancelButton2 As System.Windows.Forms.Button
    Friend WithEvents _closeButton As System.Windows.Forms.Button
    Friend WithEvents _sourceGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _targetGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _sourceLabel As System.Windows.Forms.Label
    Friend WithEvents _sourcePanel As System.Windows.Forms.Panel
    Friend WithEvents _targetPanel As System.Windows.Forms.Panel
    Friend WithEvents _targetLabel As System.Windows.Forms.Label
    Friend WithEvents _pathLabel As System.Windows.Forms.Label
    Friend WithEvents _headerPanel As System.Windows.Forms.Panel
    Friend WithEvents _columnsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _columnList As System.Windows.Forms.ListBox
    Friend WithEvents _previewGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _previewPanel As System.Windows.Forms.Panel
    Friend WithEvents _previewLabel As System.Windows.Forms.Label
    Friend WithEvents _countLabel As System.Windows.Forms.Label
    Friend WithEvents _filterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _sheetList As System.Windows.Forms.ListBox
    Friend WithEvents _browseButton As System.Windows.Forms.Button
    Friend WithEvents _importButton As System.Windows.Forms.Button
    Friend WithEvents _resetButton As System.Windows.Forms.Button
    Friend WithEvents _buttonPanel As System.Windows.Forms.Panel
    Friend WithEvents _mappingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _logGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _logPanel As System.Windows.Forms.Panel
    Friend WithEvents _logLabel As System.Windows.Forms.Label
    Friend WithEvents _errorLabel As System.Windows.Forms.Label
    Friend WithEvents _validationGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _summaryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _nextButton As System.Windows.Forms.Button
    Friend WithEvents _backButton As System.Windows.Forms.Button
    Friend WithEvents _finishButton As System.Windows.Forms.Button
    Friend WithEvents _footerPanel As System.Windows.Forms.Panel
    Friend WithEvents _detailGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _detailButton As System.Windows.Forms.Button
    Friend WithEvents _moreButton As System.Windows.Forms.Button
    Friend WithEvents _optionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _optionPanel As System.Windows.Forms.Panel
    Friend WithEvents _optionLabel As System.Windows.Forms.Label
    Friend WithEvents _hintLabel As System.Windows.Forms.Label
    Friend WithEvents _importGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _helpButton As System.Windows.Forms.Button
    ''' <summary>
    ''' DataGrid, ContextMenu and MenuItem are the older Windows Forms grid and menu types, not
    ''' DataGridView or ContextMenuStrip; the grid columns below are DataGridTextBoxColumn to match.
    ''' </summary>
    Friend WithEvents _sourceGrid As System.Windows.Forms.DataGrid
    Friend WithEvents _targetGrid As System.Windows.Forms.DataGrid
    Friend WithEvents _sourceMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents _sourceCopyItem As System.Windows.Forms.MenuItem
    Friend WithEvents _sourcePasteItem As System.Windows.Forms.MenuItem
    Friend WithEvents _sourceClearItem As System.Windows.Forms.MenuItem
    Friend WithEvents _sourceRefreshItem As System.Windows.Forms.MenuItem
    Friend WithEvents _targetMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents _targetCopyItem As System.Windows.Forms.MenuItem
    Friend WithEvents _targetPasteItem As System.Windows.Forms.MenuItem
    Friend WithEvents _searchBox As System.Windows.Forms.TextBox
    Friend WithEvents _hasHeaderCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _searchLabel As System.Windows.Forms.Label
    Friend WithEvents _filterLabel As System.Windows.Forms.Label
    Friend WithEvents _filterPanel As System.Windows.Forms.Panel
    Friend WithEvents _rangeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _firstButton As System.Windows.Forms.Button
    Friend WithEvents _previousButton As System.Windows.Forms.Button
    Friend WithEvents _lastButton As System.Windows.Forms.Button
    Friend WithEvents _sheetGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _sheetPanel As System.Windows.Forms.Panel
    Friend WithEvents _sheetLabel As System.Windows.Forms.Label
    Friend WithEvents _rowCountLabel As System.Windows.Forms.Label
    Friend WithEvents _dataGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _statusGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _progressLabel As System.Windows.Forms.Label
    Friend WithEvents _startRowBox As System.Windows.Forms.TextBox
    Friend WithEvents _endRowBox As System.Windows.Forms.TextBox
    Friend WithEvents _startRowLabel As System.Windows.Forms.Label
    Friend WithEvents _applyButton As System.Windows.Forms.Button
    Friend WithEvents _endRowLabel As System.Windows.Forms.Label
    Friend WithEvents _clearButton As System.Windows.Forms.Button
    Friend WithEvents _keyColumnBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameColumnBox As System.Windows.Forms.TextBox
    Friend WithEvents _valueColumnBox As System.Windows.Forms.TextBox
    Friend WithEvents _dateColumnBox As System.Windows.Forms.TextBox
    Friend WithEvents _notesColumnBox As System.Windows.Forms.TextBox
    Friend WithEvents _keyColumnLabel As System.Windows.Forms.Label
    Friend WithEvents _nameColumnLabel As System.Windows.Forms.Label
    Friend WithEvents _valueColumnLabel As System.Windows.Forms.Label
    Friend WithEvents _dateColumnLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts as Nothing; nothing in this part assigns it, so readers must check it or make sure it
    ''' is filled first.
    ''' </summary>
    Private _workbookData As System.Data.DataSet

#Region "PROPRIETA'"
    ''' <summary>
    ''' Parallel-looking arrays that start as Nothing; indexing either one before it is assigned
    ''' raises a NullReferenceException rather than returning an empty result.
    ''' </summary>
    Dim _columnIndexes As Integer()
    Dim _gridColumns As DataGridTextBoxColumn()
    ''' <summary>
    ''' Both flags start True rather than False, so any check on them passes until other code clears
    ''' them.
    ''' </summary>
    Dim _isReady As Boolean = True
    ''' <summary>
    ''' Created by the field initializer, which runs before the constructor body, so the
    ''' configuration object already exists when InitializeComponent runs.
    ''' </summary>
    Dim _importConfig As New CLS_EXCEL_IMPORT_CNF
    ''' <summary>
    ''' Unlike the configuration above, the list has no initializer and stays Nothing until
    ''' assigned.
    ''' </summary>
    Dim _importList As CLS_EXCEL_IMPORT_LIST
    Dim _hasConfig As Boolean = True
    Dim _sheetNames As String()
    ''' <summary>
    ''' Created empty with no columns; lookups against it find nothing until columns and rows are
    ''' added.
    ''' </summary>
    Dim StringResources As New DataTable
    ''' <summary>
    ''' These four and the filter text start as String.Empty rather than Nothing, so string methods
    ''' and concatenation on them cannot throw before they are set.
    ''' </summary>
    Dim _partialName1 As String = String.Empty
    Dim _partialName2 As String = String.Empty
    Dim _partialName3 As String = String.Empty
    Dim _partialName4 As String = String.Empty
    Dim _filterText As String = String.Empty
    ''' <summary>
    ''' Zero-based starting value for the current row.
    ''' </summary>
    Dim _currentRow As Integer = 0
    ''' <summary>
    ''' No initializer, so the book code defaults to 0 and the export name to Nothing until
    ''' assigned.
    ''' </summary>
    Dim _bookCode As Integer
    Dim _exportName As String
#End Region

    ''' <summary>
    ''' Does nothing beyond InitializeComponent, so every field not assigned there keeps its
    ''' initializer value when the form is first shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Called with disposing True from an explicit Dispose or Close, and with False from the
    ''' finalizer, where other managed objects may already be gone.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on an explicit dispose are managed members released; on the finalizer path the
        ' container is left alone because it may already have been finalized.
        If disposing Then
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        ' Always reached, on both paths, so the base Form releases its window handle and its child
        ' controls even when the container is Nothing; calling it last lets the container release
        ' its members first.
        MyBase.Dispose(disposing)
    End Sub
End Class
