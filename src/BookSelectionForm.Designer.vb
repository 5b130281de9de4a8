Option Strict On
Option Explicit On

Partial Public NotInheritable Class BookSelectionForm
    Inherits LORVAVEX.PROCNASA.Forms.Generic.FRM_EBook_Grl1

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents ColId As System.Data.DataColumn
    Friend WithEvents ColCodigo As System.Data.DataColumn
    Friend WithEvents DataGridTableStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents colTextoCodigo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents DataView1 As System.Data.DataView
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents ColNombre As System.Data.DataColumn
    Friend WithEvents ColCheck As System.Data.DataColumn
    Friend WithEvents colTextoNombre As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents ColOrden As System.Data.DataColumn
    Friend WithEvents SubirItem As System.Windows.Forms.Button
    Friend WithEvents BajarItem As System.Windows.Forms.Button
#End Region

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BookSelectionForm))

        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGrid = New System.Windows.Forms.DataGrid
        Me.DataView1 = New System.Data.DataView
        Me.DataTable1 = New System.Data.DataTable
        Me.ColId = New System.Data.DataColumn
        Me.ColCodigo = New System.Data.DataColumn
        Me.ColNombre = New System.Data.DataColumn
        Me.ColCheck = New System.Data.DataColumn
        Me.DataGridTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.colTextoCodigo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colTextoNombre = New System.Windows.Forms.DataGridTextBoxColumn
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.DataSet1 = New System.Data.DataSet
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.ColOrden = New System.Data.DataColumn
        Me.SubirItem = New System.Windows.Forms.Button
        Me.BajarItem = New System.Windows.Forms.Button
        Me.pnlPantalla.SuspendLayout()
        CType(Me.StbpnlMensaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBotones.SuspendLayout()
        Me.grpAreaTrabajo.SuspendLayout()
        CType(Me.StbpnlEstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.Name = Chr(76) + Chr(98) + Chr(108) + Chr(84) + Chr(105) + Chr(116) + Chr(117) + Chr(108) + Chr(111)
        Me.lblTitulo.Text = Chr(70) + Chr(111) + Chr(114) + Chr(109) + Chr(117) + Chr(108) + Chr(97) + Chr(114) + Chr(105) + Chr(111) + Chr(32) + Chr(100) + Chr(101) + Chr(32) + Chr(107) + Chr(105) + Chr(108) + Chr(111) + Chr(99) + Chr(97) + Chr(108) + Chr(105) + Chr(122) + Chr(97) + Chr(99) + Chr(105) + Chr(243) + Chr(110) + Chr(32)
        '
        'btnCancelar
        '
        Me.btnCancelar.Name = Chr(98) + Chr(116) + Chr(110) + Chr(67) + Chr(97) + Chr(110) + Chr(99) + Chr(101) + Chr(108) + Chr(97) + Chr(114)
        '
        'StaBar
        '
        Me.StaBar.Name = Chr(83) + Chr(116) + Chr(97) + Chr(66) + Chr(97) + Chr(114)
        '
        'pnlPantalla
        '
        Me.pnlPantalla.Name = Chr(112) + Chr(110) + Chr(108) + Chr(80) + Chr(97) + Chr(110) + Chr(116) + Chr(97) + Chr(108) + Chr(108) + Chr(97)
        '
        'grpBotones
        '
        Me.grpBotones.Controls.Add(Me.btnAceptar)
        Me.grpBotones.Name = Chr(103) + Chr(114) + Chr(112) + Chr(66) + Chr(111) + Chr(116) + Chr(111) + Chr(110) + Chr(101) + Chr(115)
        Me.grpBotones.Controls.SetChildIndex(Me.btnAceptar, 0)
        Me.grpBotones.Controls.SetChildIndex(Me.btnCancelar, 0)
        '
        'grpAreaTrabajo
        '
        Me.grpAreaTrabajo.Controls.Add(Me.SubirItem)
        Me.grpAreaTrabajo.Controls.Add(Me.BajarItem)
        Me.grpAreaTrabajo.Controls.Add(Me.Panel1)
        Me.grpAreaTrabajo.Controls.Add(Me.GroupBox1)
        Me.grpAreaTrabajo.Name = Chr(103) + Chr(114) + Chr(112) + Chr(65) + Chr(114) + Chr(101) + Chr(97) + Chr(84) + Chr(114) + Chr(97) + Chr(98) + Chr(97) + Chr(106) + Chr(111)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGrid)
        Me.GroupBox1.Location = New System.Drawing.Point(32, 104)
        Me.GroupBox1.Name = Chr(71) + Chr(114) + Chr(111) + Chr(117) + Chr(112) + Chr(66) + Chr(111) + Chr(120) + Chr(49)
        Me.GroupBox1.Size = New System.Drawing.Size(672, 288)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = Chr(82) + Chr(101) + Chr(103) + Chr(105) + Chr(115) + Chr(116) + Chr(114) + Chr(111) + Chr(115) + Chr(32) + Chr(114) + Chr(101) + Chr(108) + Chr(97) + Chr(99) + Chr(105) + Chr(111) + Chr(110) + Chr(97) + Chr(100) + Chr(111) + Chr(115)
        '
        'DataGrid
        '
        Me.DataGrid.AllowSorting = False
        Me.DataGrid.CaptionVisible = False
        Me.DataGrid.DataMember = ""
        Me.DataGrid.DataSource = Me.DataView1
        Me.DataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid.Location = New System.Drawing.Point(3, 16)
        Me.DataGrid.Name = Chr(68) + Chr(97) + Chr(116) + Chr(97) + Chr(71) + Chr(114) + Chr(105) + Chr(100)
        Me.DataGrid.Size = New System.Drawing.Size(666, 269)
        Me.DataGrid.TabIndex = 1
        Me.DataGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle})
        '
        'DataView1
        '
        Me.DataView1.AllowDelete = False
        Me.DataView1.AllowNew = False
        Me.DataView1.Sort = Chr(79) + Chr(114) + Chr(100) + Chr(101) + Chr(110)
        Me.DataView1.Table = Me.DataTable1
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.ColId, Me.ColCodigo, Me.ColNombre, Me.ColCheck, Me.ColOrden})
        Me.DataTable1.TableName = Chr(68) + Chr(97) + Chr(116) + Chr(97) + Chr(84) + Chr(97) + Chr(98) + Chr(108) + Chr(101) + Chr(49)
        '
        'ColId
        '
        Me.ColId.ColumnName = Chr(73) + Chr(100)
        Me.ColId.DataType = GetType(Integer)
        '
        'ColCodigo
        '
        Me.ColCodigo.ColumnName = Chr(67) + Chr(111) + Chr(100) + Chr(105) + Chr(103) + Chr(111)
        '
        'ColNombre
        '
        Me.ColNombre.ColumnName = Chr(78) + Chr(111) + Chr(109) + Chr(98) + Chr(114) + Chr(101)
        Me.ColNombre.DefaultValue = ""
        Me.ColNombre.MaxLength = 100
        '
        'ColCheck
        '
        Me.ColCheck.ColumnName = Chr(67) + Chr(104) + Chr(101) + Chr(99) + Chr(107)
        Me.ColCheck.DataType = GetType(Boolean)
        Me.ColCheck.DefaultValue = False
        '
        'DataGridTableStyle
        '
        Me.DataGridTableStyle.AllowSorting = False
        Me.DataGridTableStyle.DataGrid = Me.DataGrid
        Me.DataGridTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.colTextoCodigo, Me.colTextoNombre})
        Me.DataGridTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle.MappingName = Chr(68) + Chr(97) + Chr(116) + Chr(97) + Chr(84) + Chr(97) + Chr(98) + Chr(108) + Chr(101) + Chr(49)
        '
        'colTextoCodigo
        '
        Me.colTextoCodigo.Format = ""
        Me.colTextoCodigo.FormatInfo = Nothing
        Me.colTextoCodigo.HeaderText = Chr(67) + Chr(111) + Chr(100) + Chr(105) + Chr(103) + Chr(111)
        Me.colTextoCodigo.MappingName = Chr(67) + Chr(111) + Chr(100) + Chr(105) + Chr(103) + Chr(111)
        Me.colTextoCodigo.NullText = ""
        Me.colTextoCodigo.ReadOnly = True
        Me.colTextoCodigo.Width = 150
        '
        'colTextoNombre
        '
        Me.colTextoNombre.Format = ""
        Me.colTextoNombre.FormatInfo = Nothing
        Me.colTextoNombre.HeaderText = Chr(78) + Chr(111) + Chr(109) + Chr(98) + Chr(114) + Chr(101)
        Me.colTextoNombre.MappingName = Chr(78) + Chr(111) + Chr(109) + Chr(98) + Chr(114) + Chr(101)
        Me.colTextoNombre.Width = 150
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Font = New System.Drawing.Font(Chr(77) + Chr(105) + Chr(99) + Chr(114) + Chr(111) + Chr(115) + Chr(111) + Chr(102) + Chr(116) + Chr(32) + Chr(83) + Chr(97) + Chr(110) + Chr(115) + Chr(32) + Chr(83) + Chr(101) + Chr(114) + Chr(105) + Chr(102), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Image = CType(resources.GetObject(Chr(105) + Chr(99) + Chr(111) + Chr(67) + Chr(104) + Chr(101) + Chr(99) + Chr(107)), System.Drawing.Image)
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(528, 16)
        Me.btnAceptar.Name = Chr(98) + Chr(116) + Chr(110) + Chr(65) + Chr(99) + Chr(101) + Chr(112) + Chr(116) + Chr(97) + Chr(114)
        Me.btnAceptar.Size = New System.Drawing.Size(112, 32)
        Me.btnAceptar.TabIndex = 1
        Me.btnAceptar.Text = Chr(65) + Chr(99) + Chr(101) + Chr(112) + Chr(116) + Chr(97) + Chr(114)
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = Chr(78) + Chr(101) + Chr(119) + Chr(68) + Chr(97) + Chr(116) + Chr(97) + Chr(83) + Chr(101) + Chr(116)
        Me.DataSet1.Locale = New System.Globalization.CultureInfo(Chr(101) + Chr(115) + Chr(45) + Chr(77) + Chr(88))
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = Chr(80) + Chr(97) + Chr(110) + Chr(101) + Chr(108) + Chr(49)
        Me.Panel1.Size = New System.Drawing.Size(754, 64)
        Me.Panel1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(Chr(77) + Chr(105) + Chr(99) + Chr(114) + Chr(111) + Chr(115) + Chr(111) + Chr(102) + Chr(116) + Chr(32) + Chr(83) + Chr(97) + Chr(110) + Chr(115) + Chr(32) + Chr(83) + Chr(101) + Chr(114) + Chr(105) + Chr(102), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = Chr(76) + Chr(97) + Chr(98) + Chr(101) + Chr(108) + Chr(50)
        Me.Label2.Size = New System.Drawing.Size(728, 40)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = Chr(83) + Chr(101) + Chr(108) + Chr(101) + Chr(99) + Chr(99) + Chr(105) + Chr(111) + Chr(110) + Chr(101) + Chr(32) + Chr(108) + Chr(111) + Chr(115) + Chr(32) + Chr(99) + Chr(97) + Chr(109) + Chr(112) + Chr(111) + Chr(115) + Chr(32) + Chr(113) + Chr(117) + Chr(101) + Chr(32) + Chr(100) + Chr(101) + Chr(115) + Chr(101) + Chr(97) + Chr(32) + Chr(115) + Chr(111) + Chr(108) + Chr(105) + Chr(99) + Chr(105) + Chr(116) + Chr(97) + Chr(114) + Chr(32) + Chr(109) + Chr(111) + Chr(100) + Chr(105) + Chr(102) + Chr(105) + Chr(99) + Chr(97) + Chr(110) + Chr(10)
        '
        'ColOrden
        '
        Me.ColOrden.ColumnName = Chr(79) + Chr(114) + Chr(100) + Chr(101) + Chr(110)
        Me.ColOrden.DataType = GetType(Integer)
        '
        'SubirItem
        '
        Me.SubirItem.Image = CType(resources.GetObject(Chr(103) + Chr(111) + Chr(117) + Chr(112) + Chr(85) + Chr(112)), System.Drawing.Image)
        Me.SubirItem.Location = New System.Drawing.Point(712, 112)
        Me.SubirItem.Name = Chr(83) + Chr(117) + Chr(98) + Chr(105) + Chr(114) + Chr(73) + Chr(116) + Chr(101) + Chr(109)
        Me.SubirItem.Size = New System.Drawing.Size(40, 40)
        Me.SubirItem.TabIndex = 4
        '
        'BajarItem
        '
        Me.BajarItem.Image = CType(resources.GetObject(Chr(103) + Chr(111) + Chr(117) + Chr(112) + Chr(68) + Chr(111) + Chr(119) + Chr(110)), System.Drawing.Image)
        Me.BajarItem.Location = New System.Drawing.Point(712, 160)
        Me.BajarItem.Name = Chr(66) + Chr(97) + Chr(106) + Chr(97) + Chr(114) + Chr(73) + Chr(116) + Chr(101) + Chr(109)
        Me.BajarItem.Size = New System.Drawing.Size(40, 40)
        Me.BajarItem.TabIndex = 3
        '
        'BookSelectionForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(774, 544)
        Me.Name = Chr(70) + Chr(82) + Chr(77) + Chr(95) + Chr(80) + Chr(114) + Chr(105) + Chr(111) + Chr(114) + Chr(105) + Chr(100) + Chr(97) + Chr(100)
        Me.pnlPantalla.ResumeLayout(False)
        CType(Me.StbpnlMensaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBotones.ResumeLayout(False)
        Me.grpAreaTrabajo.ResumeLayout(False)
        CType(Me.StbpnlEstatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
