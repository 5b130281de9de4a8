Imports LORVAVEX.MINETRA.CoreFoundation.eBook

Partial Public NotInheritable Class UtilityFormNa
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handlers in the class can attach with Handles clauses. Each control
    ''' stays Nothing until InitializeComponent runs in the constructor, so no handler or helper may
    ''' touch these controls before that call. Friend scope also lets other code in the same
    ''' assembly reach them.
    ''' </summary>
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _headerPanel As System.Windows.Forms.Panel
    Friend WithEvents _footerPanel As System.Windows.Forms.Panel
    Friend WithEvents _sourceGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _sourceList As System.Windows.Forms.ListBox
    Friend WithEvents _targetGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _targetPanel As System.Windows.Forms.Panel
    Friend WithEvents _targetFileLabel As System.Windows.Forms.Label
    Friend WithEvents _targetSheetLabel As System.Windows.Forms.Label
    Friend WithEvents _columnGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _columnList As System.Windows.Forms.ListBox
    Friend WithEvents _columnAddButton As System.Windows.Forms.Button
    Friend WithEvents _columnRemoveButton As System.Windows.Forms.Button
    Friend WithEvents _columnClearButton As System.Windows.Forms.Button
    Friend WithEvents _mappingPanel As System.Windows.Forms.Panel
    Friend WithEvents _mappingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _previewGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _previewPanel As System.Windows.Forms.Panel
    Friend WithEvents _previewCountLabel As System.Windows.Forms.Label
    Friend WithEvents _previewStatusLabel As System.Windows.Forms.Label
    Friend WithEvents _optionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _filterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _importButton As System.Windows.Forms.Button
    Friend WithEvents _cancelButton2 As System.Windows.Forms.Button
    Friend WithEvents _closeButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Both grids are the classic DataGrid. Its column styles are DataGridTextBoxColumn objects
    ''' like those held in _gridColumns, not DataGridView columns.
    ''' </summary>
    Friend WithEvents _sourceGrid As System.Windows.Forms.DataGrid
    Friend WithEvents _targetGrid As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' The context menus use the classic ContextMenu and MenuItem types. Their Click events reach
    ''' handlers through the same WithEvents wiring as the other controls.
    ''' </summary>
    Friend WithEvents _sourceContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents _sourceCopyItem As System.Windows.Forms.MenuItem
    Friend WithEvents _sourcePasteItem As System.Windows.Forms.MenuItem
    Friend WithEvents _sourceDeleteItem As System.Windows.Forms.MenuItem
    Friend WithEvents _sourceSelectAllItem As System.Windows.Forms.MenuItem
    Friend WithEvents _targetContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents _targetCopyItem As System.Windows.Forms.MenuItem
    Friend WithEvents _targetPasteItem As System.Windows.Forms.MenuItem
    Friend WithEvents _statusLabel2 As System.Windows.Forms.Label
    Friend WithEvents _statusPanel As System.Windows.Forms.Panel
    Friend WithEvents _buttonGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _saveButton2 As System.Windows.Forms.Button
    Friend WithEvents _refreshButton As System.Windows.Forms.Button
    Friend WithEvents _helpButton As System.Windows.Forms.Button
    Friend WithEvents _infoGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _resultPanel As System.Windows.Forms.Panel
    Friend WithEvents _resultTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _infoLabel As System.Windows.Forms.Label
    Friend WithEvents _resultGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _detailGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _detailLabel As System.Windows.Forms.Label
    Friend WithEvents _detailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _detailApplyButton As System.Windows.Forms.Button
    Friend WithEvents _addressLabel As System.Windows.Forms.Label
    Friend WithEvents _addressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _addressBrowseButton As System.Windows.Forms.Button
    Friend WithEvents _fieldPanel As System.Windows.Forms.Panel
    Friend WithEvents _fieldGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _fieldDetailGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _fieldDetailPanel As System.Windows.Forms.Panel
    Friend WithEvents _fieldNameLabel As System.Windows.Forms.Label
    Friend WithEvents _fieldTypeLabel As System.Windows.Forms.Label
    Friend WithEvents _configGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _configDetailGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _configLabel As System.Windows.Forms.Label
    Friend WithEvents _configTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _configValueLabel As System.Windows.Forms.Label
    Friend WithEvents _configValueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _configOptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _optionFirstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _optionFirstLabel As System.Windows.Forms.Label
    Friend WithEvents _optionSecondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _optionSecondLabel As System.Windows.Forms.Label
    Friend WithEvents _optionThirdGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _optionThirdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _optionThirdLabel As System.Windows.Forms.Label
    Friend WithEvents _optionFourthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _optionFourthLabel As System.Windows.Forms.Label
    Friend WithEvents _optionFifthGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _optionFifthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _optionFifthLabel As System.Windows.Forms.Label
    Friend WithEvents _optionSixthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _optionSixthLabel As System.Windows.Forms.Label
    Friend WithEvents _optionSeventhGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _optionSeventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _optionSeventhLabel As System.Windows.Forms.Label
    Friend WithEvents _optionEighthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _optionEighthLabel As System.Windows.Forms.Label
    Friend WithEvents _trailingLabel As System.Windows.Forms.Label
    Friend WithEvents _exportButton As System.Windows.Forms.Button
    Friend WithEvents _printButton As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds the imported tables and stays Nothing until assigned, so any reader must check it
    ''' before use.
    ''' </summary>
    Private _importDataSet As DataSet
    ''' <summary>
    ''' Starts as Nothing, not as an empty array. Length, index access and For Each all throw until
    ''' the array is assigned.
    ''' </summary>
    Private _columnIndexes() As Integer
    ''' <summary>
    ''' Column styles for the DataGrid controls, which follow the same rule as _columnIndexes:
    ''' Nothing until assigned.
    ''' </summary>
    Private _gridColumns() As DataGridTextBoxColumn
    ''' <summary>
    ''' Starts True. VB runs field initializers after MyBase.New and before the rest of New, so this
    ''' flag and _isConfigured are already True when InitializeComponent raises its first events.
    ''' </summary>
    Private _initialized As Boolean = True
    ''' <summary>
    ''' Created eagerly, so it is never Nothing once the form is constructed. _importList, by
    ''' contrast, stays Nothing until it is assigned.
    ''' </summary>
    Private _importConfig As CLS_EXCEL_IMPORT_CNF = New CLS_EXCEL_IMPORT_CNF
    Private _importList As CLS_EXCEL_IMPORT_LIST
    Private _isConfigured As Boolean = True
    ''' <summary>
    ''' Nothing until the sheet names are filled in. Nothing and an empty array are separate cases
    ''' for any code that reads this field.
    ''' </summary>
    Private _sheetNames() As String

    ''' <summary>
    ''' Starts as an empty DataTable with no columns and no rows. Code can therefore read
    ''' Rows.Count, which gives zero, before any preview is loaded.
    ''' </summary>
    Private _previewTable As DataTable = New DataTable
    Private _autoSelect As Integer = 0

    ''' <summary>
    ''' The order matters: MyBase.New sets up the Form, then the field initializers above run, then
    ''' InitializeComponent creates and wires the controls. Any work moved ahead of
    ''' InitializeComponent would meet controls that are still Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub


    'Reemplazo de Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call. On the finalizer path it is False,
        ' and managed objects are left alone because they may already have been finalized.
        If disposing Then
            ' _components stays Nothing when InitializeComponent creates no container, and this
            ' check avoids a NullReferenceException in that case.
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        ' Called on both paths, so the base Form always releases its window handle and, when
        ' disposing, disposes its child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
