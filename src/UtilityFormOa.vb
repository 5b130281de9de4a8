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
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents StatusPanel As System.Windows.Forms.Panel
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents SourceGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TargetGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SourceLabel As System.Windows.Forms.Label
    Friend WithEvents SourcePanel As System.Windows.Forms.Panel
    Friend WithEvents TargetPanel As System.Windows.Forms.Panel
    Friend WithEvents TargetLabel As System.Windows.Forms.Label
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents ColumnsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ColumnList As System.Windows.Forms.ListBox
    Friend WithEvents PreviewGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PreviewPanel As System.Windows.Forms.Panel
    Friend WithEvents PreviewLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents FilterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SheetList As System.Windows.Forms.ListBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents MappingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LogGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LogPanel As System.Windows.Forms.Panel
    Friend WithEvents LogLabel As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents ValidationGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SummaryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents FinishButton As System.Windows.Forms.Button
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents DetailGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DetailButton As System.Windows.Forms.Button
    Friend WithEvents MoreButton As System.Windows.Forms.Button
    Friend WithEvents OptionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OptionPanel As System.Windows.Forms.Panel
    Friend WithEvents OptionLabel As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents MainGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SixthButton As System.Windows.Forms.Button
    ''' <summary>
    ''' DataGrid, ContextMenu and MenuItem are the older Windows Forms grid and menu types, not
    ''' DataGridView or ContextMenuStrip; the grid columns below are DataGridTextBoxColumn to match.
    ''' </summary>
    Friend WithEvents MainGrid As System.Windows.Forms.DataGrid
    Friend WithEvents SecondaryGrid As System.Windows.Forms.DataGrid
    Friend WithEvents FirstContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents FirstMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SecondMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ThirdMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents FourthMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SecondContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents FifthMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SixthMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StatusLabel2 As System.Windows.Forms.Label
    Friend WithEvents SixthLabel As System.Windows.Forms.Label
    Friend WithEvents FirstPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ResetButton2 As System.Windows.Forms.Button
    Friend WithEvents PrimaryButton As System.Windows.Forms.Button
    Friend WithEvents ThirdButton As System.Windows.Forms.Button
    Friend WithEvents SecondGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SecondPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstLabel2 As System.Windows.Forms.Label
    Friend WithEvents SecondLabel2 As System.Windows.Forms.Label
    Friend WithEvents ThirdGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FourthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents EighthLabel As System.Windows.Forms.Label
    Friend WithEvents FourthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FifthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NinthLabel As System.Windows.Forms.Label
    Friend WithEvents FourthButton As System.Windows.Forms.Button
    Friend WithEvents TenthLabel As System.Windows.Forms.Label
    Friend WithEvents FifthButton As System.Windows.Forms.Button
    Friend WithEvents SixthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EighthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstInput As System.Windows.Forms.TextBox
    Friend WithEvents EleventhLabel As System.Windows.Forms.Label
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SeventhLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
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
