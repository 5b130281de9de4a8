<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class ConfigGridControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grbBox As System.Windows.Forms.GroupBox
    Friend WithEvents oDGrid As System.Windows.Forms.DataGrid
    Friend WithEvents dvDatos As System.Data.DataView
    Friend WithEvents dtDatos As System.Data.DataTable
    Friend WithEvents dcoID As System.Data.DataColumn
    Friend WithEvents dcoNombre As System.Data.DataColumn
    Friend WithEvents dcoCritica As System.Data.DataColumn
    Friend WithEvents dcoSel As System.Data.DataColumn
    Friend WithEvents dsDatos As System.Data.DataSet
    Friend WithEvents dtsEstilolTabla As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dtsColumnaNombre As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dtsColumnaCritica As System.Windows.Forms.DataGridTextBoxColumn

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grbBox = New System.Windows.Forms.GroupBox()
        Me.oDGrid = New System.Windows.Forms.DataGrid()
        Me.dvDatos = New System.Data.DataView()
        Me.dtDatos = New System.Data.DataTable()
        Me.dcoID = New System.Data.DataColumn()
        Me.dcoNombre = New System.Data.DataColumn()
        Me.dcoCritica = New System.Data.DataColumn()
        Me.dcoSel = New System.Data.DataColumn()
        Me.dsDatos = New System.Data.DataSet()
        Me.dtsEstilolTabla = New System.Windows.Forms.DataGridTableStyle()
        Me.dtsColumnaNombre = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dtsColumnaCritica = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.grbBox.SuspendLayout()
        CType(Me.oDGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbBox
        '
        Me.grbBox.Controls.Add(Me.oDGrid)
        Me.grbBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbBox.Location = New System.Drawing.Point(0, 0)
        Me.grbBox.Name = "grbBox"
        Me.grbBox.Size = New System.Drawing.Size(576, 104)
        Me.grbBox.TabIndex = 0
        Me.grbBox.TabStop = False
        '
        'oDGrid
        '
        Me.oDGrid.AllowSorting = False
        Me.oDGrid.CaptionVisible = False
        Me.oDGrid.DataMember = ""
        Me.oDGrid.DataSource = Me.dvDatos
        Me.oDGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.oDGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.oDGrid.Location = New System.Drawing.Point(3, 16)
        Me.oDGrid.Name = "oDGrid"
        Me.oDGrid.Size = New System.Drawing.Size(570, 85)
        Me.oDGrid.TabIndex = 0
        Me.oDGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.dtsEstilolTabla})
        '
        'dvDatos
        '
        Me.dvDatos.AllowDelete = False
        Me.dvDatos.AllowNew = False
        Me.dvDatos.Table = Me.dtDatos
        '
        'dtDatos
        '
        Me.dtDatos.Columns.AddRange(New System.Data.DataColumn() {Me.dcoID, Me.dcoNombre, Me.dcoCritica, Me.dcoSel})
        Me.dtDatos.TableName = "Critica"
        '
        'dcoID
        '
        Me.dcoID.ColumnName = "ID"
        Me.dcoID.DataType = GetType(Integer)
        '
        'dcoNombre
        '
        Me.dcoNombre.ColumnName = "Nombre"
        '
        'dcoCritica
        '
        Me.dcoCritica.ColumnName = "Critica"
        Me.dcoCritica.DefaultValue = ""
        Me.dcoCritica.MaxLength = 100
        '
        'dcoSel
        '
        Me.dcoSel.ColumnName = "Sel"
        Me.dcoSel.DataType = GetType(Boolean)
        Me.dcoSel.DefaultValue = False
        '
        'dsDatos
        '
        Me.dsDatos.DataSetName = "Datos"
        Me.dsDatos.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsDatos.Tables.AddRange(New System.Data.DataTable() {Me.dtDatos})
        '
        'dtsEstilolTabla
        '
        Me.dtsEstilolTabla.AllowSorting = False
        Me.dtsEstilolTabla.DataGrid = Me.oDGrid
        Me.dtsEstilolTabla.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dtsColumnaNombre, Me.dtsColumnaCritica})
        Me.dtsEstilolTabla.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtsEstilolTabla.MappingName = "Critica"
        '
        'dtsColumnaNombre
        '
        Me.dtsColumnaNombre.Format = ""
        Me.dtsColumnaNombre.FormatInfo = Nothing
        Me.dtsColumnaNombre.HeaderText = "Informe"
        Me.dtsColumnaNombre.MappingName = "Nombre"
        Me.dtsColumnaNombre.NullText = ""
        Me.dtsColumnaNombre.ReadOnly = True
        Me.dtsColumnaNombre.Width = 150
        '
        'dtsColumnaCritica
        '
        Me.dtsColumnaCritica.Format = ""
        Me.dtsColumnaCritica.FormatInfo = Nothing
        Me.dtsColumnaCritica.HeaderText = "Crítica"
        Me.dtsColumnaCritica.MappingName = "Critica"
        Me.dtsColumnaCritica.NullText = ""
        Me.dtsColumnaCritica.Width = 150
        '
        'wSeleccionarCriticasInformes
        '
        Me.Controls.Add(Me.grbBox)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "wSeleccionarCriticasInformes"
        Me.Size = New System.Drawing.Size(576, 104)
        Me.grbBox.ResumeLayout(False)
        CType(Me.oDGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvDatos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDatos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
