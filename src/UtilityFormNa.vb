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
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents SourceGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SourceList As System.Windows.Forms.ListBox
    Friend WithEvents TargetGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TargetPanel As System.Windows.Forms.Panel
    Friend WithEvents TargetFileLabel As System.Windows.Forms.Label
    Friend WithEvents TargetSheetLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnList As System.Windows.Forms.ListBox
    Friend WithEvents ColumnAddButton As System.Windows.Forms.Button
    Friend WithEvents ColumnRemoveButton As System.Windows.Forms.Button
    Friend WithEvents ColumnClearButton As System.Windows.Forms.Button
    Friend WithEvents MappingPanel As System.Windows.Forms.Panel
    Friend WithEvents MappingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PreviewGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PreviewPanel As System.Windows.Forms.Panel
    Friend WithEvents PreviewCountLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewStatusLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FilterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Both grids are the classic DataGrid. Its column styles are DataGridTextBoxColumn objects
    ''' like those held in _gridColumns, not DataGridView columns.
    ''' </summary>
    Friend WithEvents SourceGrid As System.Windows.Forms.DataGrid
    Friend WithEvents TargetGrid As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' The context menus use the classic ContextMenu and MenuItem types. Their Click events reach
    ''' handlers through the same WithEvents wiring as the other controls.
    ''' </summary>
    Friend WithEvents SourceContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents SourceCopyItem As System.Windows.Forms.MenuItem
    Friend WithEvents SourcePasteItem As System.Windows.Forms.MenuItem
    Friend WithEvents SourceDeleteItem As System.Windows.Forms.MenuItem
    Friend WithEvents SourceSelectAllItem As System.Windows.Forms.MenuItem
    Friend WithEvents TargetContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents TargetCopyItem As System.Windows.Forms.MenuItem
    Friend WithEvents TargetPasteItem As System.Windows.Forms.MenuItem
    Friend WithEvents StatusLabel2 As System.Windows.Forms.Label
    Friend WithEvents StatusPanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SaveButton2 As System.Windows.Forms.Button
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents InfoGroup As System.Windows.Forms.GroupBox
    Friend WithEvents RootPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel3 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents DetailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents EmailBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents HelpButton2 As System.Windows.Forms.Button
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents FilePathBox As System.Windows.Forms.TextBox
    Friend WithEvents ToolButton As System.Windows.Forms.Button
    Friend WithEvents FooterPanel2 As System.Windows.Forms.Panel
    Friend WithEvents AccountGroup As System.Windows.Forms.GroupBox
    Friend WithEvents BillingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HeaderPanel2 As System.Windows.Forms.Panel
    Friend WithEvents TitleLabel2 As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents ShippingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DeliveryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents HelpStructureBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents FieldNameBox5 As System.Windows.Forms.TextBox
    Friend WithEvents PaymentGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HelpStructureBox4 As System.Windows.Forms.TextBox
    Friend WithEvents PriceLabel As System.Windows.Forms.Label
    Friend WithEvents FieldNameBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TaxLabel As System.Windows.Forms.Label
    Friend WithEvents NotesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HelpStructureBox3 As System.Windows.Forms.TextBox
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents FieldNameBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HelpStructureBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ReminderLabel As System.Windows.Forms.Label
    Friend WithEvents FieldNameBox2 As System.Windows.Forms.TextBox
    Friend WithEvents LastNameLabel As System.Windows.Forms.Label
    Friend WithEvents ContactGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HelpStructureBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CountryLabel As System.Windows.Forms.Label
    Friend WithEvents FieldNameBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PostalLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents SaveButton3 As System.Windows.Forms.Button
    Friend WithEvents CancelButton3 As System.Windows.Forms.Button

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
