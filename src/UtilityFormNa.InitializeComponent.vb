Partial Public NotInheritable Class UtilityFormNa
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UtilityFormNa))
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.FooterPanel = New System.Windows.Forms.Panel
        Me.SourceGroup = New System.Windows.Forms.GroupBox
        Me.SourceList = New System.Windows.Forms.ListBox
        Me.ColumnAddButton = New System.Windows.Forms.Button
        Me.ColumnRemoveButton = New System.Windows.Forms.Button
        Me.ColumnClearButton = New System.Windows.Forms.Button
        Me.TargetGroup = New System.Windows.Forms.GroupBox
        Me.TargetPanel = New System.Windows.Forms.Panel
        Me.TargetFileLabel = New System.Windows.Forms.Label
        Me.TargetSheetLabel = New System.Windows.Forms.Label
        Me.ColumnGroup = New System.Windows.Forms.GroupBox
        Me.ColumnList = New System.Windows.Forms.ListBox
        Me.MappingPanel = New System.Windows.Forms.Panel
        Me.MappingGroup = New System.Windows.Forms.GroupBox
        Me.StatusLabel2 = New System.Windows.Forms.Label
        Me.ImportButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.PreviewGroup = New System.Windows.Forms.GroupBox
        Me.FilterGroup = New System.Windows.Forms.GroupBox
        Me.SourceGrid = New System.Windows.Forms.DataGrid
        Me.PreviewPanel = New System.Windows.Forms.Panel
        Me.PreviewCountLabel = New System.Windows.Forms.Label
        Me.PreviewStatusLabel = New System.Windows.Forms.Label
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.TargetGrid = New System.Windows.Forms.DataGrid
        Me.SourceContextMenu = New System.Windows.Forms.ContextMenu
        Me.SourceCopyItem = New System.Windows.Forms.MenuItem
        Me.SourcePasteItem = New System.Windows.Forms.MenuItem
        Me.SourceDeleteItem = New System.Windows.Forms.MenuItem
        Me.SourceSelectAllItem = New System.Windows.Forms.MenuItem
        Me.TargetContextMenu = New System.Windows.Forms.ContextMenu
        Me.TargetCopyItem = New System.Windows.Forms.MenuItem
        Me.TargetPasteItem = New System.Windows.Forms.MenuItem
        Me.StatusPanel = New System.Windows.Forms.Panel
        Me.ButtonGroup = New System.Windows.Forms.GroupBox
        Me.StatusLabel3 = New System.Windows.Forms.Label
        Me.SaveButton = New System.Windows.Forms.Button
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.HelpButton = New System.Windows.Forms.Button
        Me.InfoGroup = New System.Windows.Forms.GroupBox
        Me.OptionsGroup2 = New System.Windows.Forms.GroupBox
        Me.EmailBox = New System.Windows.Forms.TextBox
        Me.HintLabel = New System.Windows.Forms.Label
        Me.DetailsGroup = New System.Windows.Forms.GroupBox
        Me.CancelButton2 = New System.Windows.Forms.Button
        Me.NameLabel = New System.Windows.Forms.Label
        Me.FilePathBox = New System.Windows.Forms.TextBox
        Me.SaveButton2 = New System.Windows.Forms.Button
        Me.RootPanel = New System.Windows.Forms.Panel
        Me.TitleLabel2 = New System.Windows.Forms.Label
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.FooterPanel2 = New System.Windows.Forms.Panel
        Me.AccountGroup = New System.Windows.Forms.GroupBox
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.HelpButton2 = New System.Windows.Forms.Button
        Me.ResetButton = New System.Windows.Forms.Button
        Me.ToolButton = New System.Windows.Forms.Button
        Me.BillingGroup = New System.Windows.Forms.GroupBox
        Me.SettingsGroup = New System.Windows.Forms.GroupBox
        Me.SaveButton3 = New System.Windows.Forms.Button
        Me.InputBox = New System.Windows.Forms.TextBox
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.HeaderPanel2 = New System.Windows.Forms.Panel
        Me.ErrorLabel = New System.Windows.Forms.Label
        Me.InfoLabel = New System.Windows.Forms.Label
        Me.ShippingGroup = New System.Windows.Forms.GroupBox
        Me.DeliveryGroup = New System.Windows.Forms.GroupBox
        Me.HelpStructureBox5 = New System.Windows.Forms.TextBox
        Me.PriceLabel = New System.Windows.Forms.Label
        Me.FieldNameBox5 = New System.Windows.Forms.TextBox
        Me.TaxLabel = New System.Windows.Forms.Label
        Me.PaymentGroup = New System.Windows.Forms.GroupBox
        Me.HelpStructureBox4 = New System.Windows.Forms.TextBox
        Me.DateLabel = New System.Windows.Forms.Label
        Me.FieldNameBox4 = New System.Windows.Forms.TextBox
        Me.TotalLabel = New System.Windows.Forms.Label
        Me.NotesGroup = New System.Windows.Forms.GroupBox
        Me.HelpStructureBox3 = New System.Windows.Forms.TextBox
        Me.ReminderLabel = New System.Windows.Forms.Label
        Me.FieldNameBox3 = New System.Windows.Forms.TextBox
        Me.LastNameLabel = New System.Windows.Forms.Label
        Me.SummaryGroup = New System.Windows.Forms.GroupBox
        Me.HelpStructureBox2 = New System.Windows.Forms.TextBox
        Me.CountryLabel = New System.Windows.Forms.Label
        Me.FieldNameBox2 = New System.Windows.Forms.TextBox
        Me.PostalLabel = New System.Windows.Forms.Label
        Me.ContactGroup = New System.Windows.Forms.GroupBox
        Me.HelpStructureBox1 = New System.Windows.Forms.TextBox
        Me.CaptionLabel = New System.Windows.Forms.Label
        Me.FieldNameBox1 = New System.Windows.Forms.TextBox
        Me.AddressLabel = New System.Windows.Forms.Label
        Me.CancelButton3 = New System.Windows.Forms.Button
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SourceGroup.SuspendLayout()
        Me.TargetGroup.SuspendLayout()
        Me.TargetPanel.SuspendLayout()
        Me.ColumnGroup.SuspendLayout()
        Me.MappingPanel.SuspendLayout()
        Me.MappingGroup.SuspendLayout()
        Me.PreviewGroup.SuspendLayout()
        Me.FilterGroup.SuspendLayout()
        CType(Me.SourceGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreviewPanel.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        CType(Me.TargetGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusPanel.SuspendLayout()
        Me.ButtonGroup.SuspendLayout()
        Me.InfoGroup.SuspendLayout()
        Me.OptionsGroup2.SuspendLayout()
        Me.DetailsGroup.SuspendLayout()
        Me.RootPanel.SuspendLayout()
        Me.FooterPanel2.SuspendLayout()
        Me.AccountGroup.SuspendLayout()
        Me.BillingGroup.SuspendLayout()
        Me.SettingsGroup.SuspendLayout()
        Me.HeaderPanel2.SuspendLayout()
        Me.ShippingGroup.SuspendLayout()
        Me.DeliveryGroup.SuspendLayout()
        Me.PaymentGroup.SuspendLayout()
        Me.NotesGroup.SuspendLayout()
        Me.SummaryGroup.SuspendLayout()
        Me.ContactGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackgroundImage = CType(resources.GetObject("paLocal.BackgroundImage"), System.Drawing.Image)
        Me.HeaderPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "paLocal"
        Me.HeaderPanel.Size = New System.Drawing.Size(774, 32)
        Me.HeaderPanel.TabIndex = 1
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleLabel.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Name = "localizacoes_Det_mskDescricao_2"
        Me.TitleLabel.Size = New System.Drawing.Size(772, 30)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "LOCALIZAÇÃO >"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.SourceGroup)
        Me.FooterPanel.Controls.Add(Me.TargetGroup)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.Location = New System.Drawing.Point(0, 32)
        Me.FooterPanel.Name = "localizacoes_Det_mskLocal_5"
        Me.FooterPanel.Size = New System.Drawing.Size(774, 512)
        Me.FooterPanel.TabIndex = 4
        '
        'SourceGroup
        '
        Me.SourceGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SourceGroup.Controls.Add(Me.SourceList)
        Me.SourceGroup.Controls.Add(Me.ColumnAddButton)
        Me.SourceGroup.Controls.Add(Me.ColumnRemoveButton)
        Me.SourceGroup.Controls.Add(Me.ColumnClearButton)
        Me.SourceGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SourceGroup.Location = New System.Drawing.Point(14, 450)
        Me.SourceGroup.Name = "SourceGroup"
        Me.SourceGroup.Size = New System.Drawing.Size(752, 56)
        Me.SourceGroup.TabIndex = 7
        Me.SourceGroup.TabStop = False
        '
        'SourceList
        '
        Me.SourceList.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.SourceList.Location = New System.Drawing.Point(8, 32)
        Me.SourceList.Name = "SourceList"
        Me.SourceList.Size = New System.Drawing.Size(56, 17)
        Me.SourceList.TabIndex = 59
        Me.SourceList.Visible = False
        '
        'ColumnAddButton
        '
        Me.ColumnAddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnAddButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnAddButton.Image = CType(resources.GetObject("btnNovoLocal.Image"), System.Drawing.Image)
        Me.ColumnAddButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ColumnAddButton.Location = New System.Drawing.Point(528, 16)
        Me.ColumnAddButton.Name = "btnNovoLocal"
        Me.ColumnAddButton.Size = New System.Drawing.Size(104, 32)
        Me.ColumnAddButton.TabIndex = 1
        Me.ColumnAddButton.Text = "Novo "
        '
        'ColumnRemoveButton
        '
        Me.ColumnRemoveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnRemoveButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnRemoveButton.Image = CType(resources.GetObject("btnEditarLocal.Image"), System.Drawing.Image)
        Me.ColumnRemoveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ColumnRemoveButton.Location = New System.Drawing.Point(416, 16)
        Me.ColumnRemoveButton.Name = "btnEditarLocal"
        Me.ColumnRemoveButton.Size = New System.Drawing.Size(104, 32)
        Me.ColumnRemoveButton.TabIndex = 0
        Me.ColumnRemoveButton.Text = "Editar"
        '
        'ColumnClearButton
        '
        Me.ColumnClearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnClearButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ColumnClearButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnClearButton.Image = CType(resources.GetObject("btnExcluirLocal.Image"), System.Drawing.Image)
        Me.ColumnClearButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ColumnClearButton.Location = New System.Drawing.Point(640, 16)
        Me.ColumnClearButton.Name = "btnExcluirLocal"
        Me.ColumnClearButton.Size = New System.Drawing.Size(104, 32)
        Me.ColumnClearButton.TabIndex = 2
        Me.ColumnClearButton.Text = "Excluir"
        '
        'TargetGroup
        '
        Me.TargetGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TargetGroup.Controls.Add(Me.TargetPanel)
        Me.TargetGroup.Controls.Add(Me.ColumnGroup)
        Me.TargetGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TargetGroup.Location = New System.Drawing.Point(8, 0)
        Me.TargetGroup.Name = "grpsicas"
        Me.TargetGroup.Size = New System.Drawing.Size(758, 448)
        Me.TargetGroup.TabIndex = 6
        Me.TargetGroup.TabStop = False
        '
        'TargetPanel
        '
        Me.TargetPanel.BackColor = System.Drawing.Color.White
        Me.TargetPanel.Controls.Add(Me.TargetFileLabel)
        Me.TargetPanel.Controls.Add(Me.TargetSheetLabel)
        Me.TargetPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TargetPanel.Location = New System.Drawing.Point(3, 16)
        Me.TargetPanel.Name = "GroupBox17"
        Me.TargetPanel.Size = New System.Drawing.Size(752, 56)
        Me.TargetPanel.TabIndex = 19
        '
        'TargetFileLabel
        '
        Me.TargetFileLabel.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetFileLabel.Location = New System.Drawing.Point(8, 8)
        Me.TargetFileLabel.Name = "localizacoes_Det_mskNivelLocal_1"
        Me.TargetFileLabel.Size = New System.Drawing.Size(32, 48)
        Me.TargetFileLabel.TabIndex = 17
        Me.TargetFileLabel.Text = "1"
        '
        'TargetSheetLabel
        '
        Me.TargetSheetLabel.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetSheetLabel.Location = New System.Drawing.Point(48, 24)
        Me.TargetSheetLabel.Name = "TargetSheetLabel"
        Me.TargetSheetLabel.Size = New System.Drawing.Size(632, 24)
        Me.TargetSheetLabel.TabIndex = 0
        Me.TargetSheetLabel.Text = ""
        '
        'ColumnGroup
        '
        Me.ColumnGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.ColumnGroup.Controls.Add(Me.ColumnList)
        Me.ColumnGroup.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnGroup.Location = New System.Drawing.Point(14, 86)
        Me.ColumnGroup.Name = "gridLocalizacao_2"
        Me.ColumnGroup.Size = New System.Drawing.Size(732, 355)
        Me.ColumnGroup.TabIndex = 15
        Me.ColumnGroup.TabStop = False
        Me.ColumnGroup.Text = "Níveis"
        '
        'ColumnList
        '
        Me.ColumnList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColumnList.ItemHeight = 15
        Me.ColumnList.Items.AddRange(New Object() {"Aninhado", "Separado"})
        Me.ColumnList.Location = New System.Drawing.Point(3, 17)
        Me.ColumnList.Name = "lstLocal"
        Me.ColumnList.Size = New System.Drawing.Size(726, 335)
        Me.ColumnList.TabIndex = 0
        '
        'MappingPanel
        '
        Me.MappingPanel.Controls.Add(Me.MappingGroup)
        Me.MappingPanel.Controls.Add(Me.PreviewGroup)
        Me.MappingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MappingPanel.Location = New System.Drawing.Point(0, 32)
        Me.MappingPanel.Name = "groupNivel"
        Me.MappingPanel.Size = New System.Drawing.Size(774, 512)
        Me.MappingPanel.TabIndex = 5
        '
        'MappingGroup
        '
        Me.MappingGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MappingGroup.Controls.Add(Me.StatusLabel2)
        Me.MappingGroup.Controls.Add(Me.ImportButton)
        Me.MappingGroup.Controls.Add(Me.CancelButton)
        Me.MappingGroup.Controls.Add(Me.CloseButton)
        Me.MappingGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MappingGroup.Location = New System.Drawing.Point(14, 450)
        Me.MappingGroup.Name = "MappingGroup"
        Me.MappingGroup.Size = New System.Drawing.Size(752, 56)
        Me.MappingGroup.TabIndex = 7
        Me.MappingGroup.TabStop = False
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel2.Location = New System.Drawing.Point(8, 19)
        Me.StatusLabel2.Name = "StatusLabel2"
        Me.StatusLabel2.Size = New System.Drawing.Size(394, 32)
        Me.StatusLabel2.TabIndex = 3
        '
        'ImportButton
        '
        Me.ImportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportButton.Image = CType(resources.GetObject("ImportButton.Image"), System.Drawing.Image)
        Me.ImportButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportButton.Location = New System.Drawing.Point(528, 16)
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.Size = New System.Drawing.Size(104, 32)
        Me.ImportButton.TabIndex = 1
        Me.ImportButton.Text = "Novo "
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Image = CType(resources.GetObject("CancelButton.Image"), System.Drawing.Image)
        Me.CancelButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancelButton.Location = New System.Drawing.Point(416, 16)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(104, 32)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.Text = "Editar"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(resources.GetObject("CloseButton.Image"), System.Drawing.Image)
        Me.CloseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseButton.Location = New System.Drawing.Point(640, 16)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(104, 32)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Text = "Excluir"
        '
        'PreviewGroup
        '
        Me.PreviewGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreviewGroup.Controls.Add(Me.FilterGroup)
        Me.PreviewGroup.Controls.Add(Me.PreviewPanel)
        Me.PreviewGroup.Controls.Add(Me.OptionsGroup)
        Me.PreviewGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PreviewGroup.Location = New System.Drawing.Point(8, 0)
        Me.PreviewGroup.Name = "PreviewGroup"
        Me.PreviewGroup.Size = New System.Drawing.Size(758, 448)
        Me.PreviewGroup.TabIndex = 6
        Me.PreviewGroup.TabStop = False
        '
        'FilterGroup
        '
        Me.FilterGroup.Controls.Add(Me.SourceGrid)
        Me.FilterGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FilterGroup.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterGroup.Location = New System.Drawing.Point(3, 269)
        Me.FilterGroup.Name = "FilterGroup"
        Me.FilterGroup.Size = New System.Drawing.Size(752, 176)
        Me.FilterGroup.TabIndex = 20
        Me.FilterGroup.TabStop = False
        Me.FilterGroup.Text = ""
        '
        'SourceGrid
        '
        Me.SourceGrid.CaptionVisible = False
        Me.SourceGrid.DataMember = ""
        Me.SourceGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SourceGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.SourceGrid.Location = New System.Drawing.Point(3, 17)
        Me.SourceGrid.Name = "SourceGrid"
        Me.SourceGrid.ReadOnly = True
        Me.SourceGrid.Size = New System.Drawing.Size(746, 156)
        Me.SourceGrid.TabIndex = 0
        '
        'PreviewPanel
        '
        Me.PreviewPanel.BackColor = System.Drawing.Color.White
        Me.PreviewPanel.Controls.Add(Me.PreviewCountLabel)
        Me.PreviewPanel.Controls.Add(Me.PreviewStatusLabel)
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PreviewPanel.Location = New System.Drawing.Point(3, 16)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(752, 56)
        Me.PreviewPanel.TabIndex = 19
        '
        'PreviewCountLabel
        '
        Me.PreviewCountLabel.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreviewCountLabel.Location = New System.Drawing.Point(8, 8)
        Me.PreviewCountLabel.Name = "mskCodRedNivel"
        Me.PreviewCountLabel.Size = New System.Drawing.Size(32, 48)
        Me.PreviewCountLabel.TabIndex = 17
        Me.PreviewCountLabel.Text = "1"
        '
        'PreviewStatusLabel
        '
        Me.PreviewStatusLabel.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreviewStatusLabel.Location = New System.Drawing.Point(48, 24)
        Me.PreviewStatusLabel.Name = "mskDescricaoNivel"
        Me.PreviewStatusLabel.Size = New System.Drawing.Size(632, 24)
        Me.PreviewStatusLabel.TabIndex = 0
        Me.PreviewStatusLabel.Text = "Localizações cadastradas:"
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.TargetGrid)
        Me.OptionsGroup.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroup.Location = New System.Drawing.Point(5, 86)
        Me.OptionsGroup.Name = "OptionsGroup"
        Me.OptionsGroup.Size = New System.Drawing.Size(750, 181)
        Me.OptionsGroup.TabIndex = 15
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = ""
        '
        'TargetGrid
        '
        Me.TargetGrid.CaptionVisible = False
        Me.TargetGrid.DataMember = ""
        Me.TargetGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TargetGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.TargetGrid.Location = New System.Drawing.Point(3, 17)
        Me.TargetGrid.Name = "TargetGrid"
        Me.TargetGrid.Size = New System.Drawing.Size(744, 161)
        Me.TargetGrid.TabIndex = 0
        '
        'SourceContextMenu
        '
        Me.SourceContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SourceCopyItem, Me.SourcePasteItem, Me.SourceDeleteItem, Me.SourceSelectAllItem})
        '
        'SourceCopyItem
        '
        Me.SourceCopyItem.Index = 0
        Me.SourceCopyItem.Text = ""
        '
        'SourcePasteItem
        '
        Me.SourcePasteItem.Index = 1
        Me.SourcePasteItem.Text = ""
        '
        'SourceDeleteItem
        '
        Me.SourceDeleteItem.Index = 2
        Me.SourceDeleteItem.Text = ""
        '
        'SourceSelectAllItem
        '
        Me.SourceSelectAllItem.Index = 3
        Me.SourceSelectAllItem.Text = ""
        '
        'TargetContextMenu
        '
        Me.TargetContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.TargetCopyItem, Me.TargetPasteItem})
        '
        'TargetCopyItem
        '
        Me.TargetCopyItem.Index = 0
        Me.TargetCopyItem.Text = ""
        '
        'TargetPasteItem
        '
        Me.TargetPasteItem.Index = 1
        Me.TargetPasteItem.Text = ""
        '
        'StatusPanel
        '
        Me.StatusPanel.Controls.Add(Me.ButtonGroup)
        Me.StatusPanel.Controls.Add(Me.InfoGroup)
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusPanel.Location = New System.Drawing.Point(0, 32)
        Me.StatusPanel.Name = "StatusPanel"
        Me.StatusPanel.Size = New System.Drawing.Size(774, 512)
        Me.StatusPanel.TabIndex = 7
        '
        'ButtonGroup
        '
        Me.ButtonGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonGroup.Controls.Add(Me.StatusLabel3)
        Me.ButtonGroup.Controls.Add(Me.SaveButton)
        Me.ButtonGroup.Controls.Add(Me.RefreshButton)
        Me.ButtonGroup.Controls.Add(Me.HelpButton)
        Me.ButtonGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonGroup.Location = New System.Drawing.Point(14, 450)
        Me.ButtonGroup.Name = "ButtonGroup"
        Me.ButtonGroup.Size = New System.Drawing.Size(752, 56)
        Me.ButtonGroup.TabIndex = 7
        Me.ButtonGroup.TabStop = False
        '
        'StatusLabel3
        '
        Me.StatusLabel3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel3.Location = New System.Drawing.Point(8, 18)
        Me.StatusLabel3.Name = "StatusLabel3"
        Me.StatusLabel3.Size = New System.Drawing.Size(394, 32)
        Me.StatusLabel3.TabIndex = 4
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = CType(resources.GetObject("SaveButton.Image"), System.Drawing.Image)
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.Location = New System.Drawing.Point(528, 16)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(104, 32)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "Novo "
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Enabled = False
        Me.RefreshButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = CType(resources.GetObject("RefreshButton.Image"), System.Drawing.Image)
        Me.RefreshButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RefreshButton.Location = New System.Drawing.Point(416, 16)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(104, 32)
        Me.RefreshButton.TabIndex = 0
        Me.RefreshButton.Text = "Editar"
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Image = CType(resources.GetObject("HelpButton.Image"), System.Drawing.Image)
        Me.HelpButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HelpButton.Location = New System.Drawing.Point(640, 16)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(104, 32)
        Me.HelpButton.TabIndex = 2
        Me.HelpButton.Text = "Excluir"
        '
        'InfoGroup
        '
        Me.InfoGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoGroup.Controls.Add(Me.OptionsGroup2)
        Me.InfoGroup.Controls.Add(Me.RootPanel)
        Me.InfoGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.InfoGroup.Location = New System.Drawing.Point(8, 0)
        Me.InfoGroup.Name = "gridNivelLocal_3"
        Me.InfoGroup.Size = New System.Drawing.Size(758, 448)
        Me.InfoGroup.TabIndex = 6
        Me.InfoGroup.TabStop = False
        '
        'OptionsGroup2
        '
        Me.OptionsGroup2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.OptionsGroup2.Controls.Add(Me.EmailBox)
        Me.OptionsGroup2.Controls.Add(Me.HintLabel)
        Me.OptionsGroup2.Controls.Add(Me.DetailsGroup)
        Me.OptionsGroup2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroup2.Location = New System.Drawing.Point(13, 75)
        Me.OptionsGroup2.Name = "gridNivel_2"
        Me.OptionsGroup2.Size = New System.Drawing.Size(732, 369)
        Me.OptionsGroup2.TabIndex = 20
        Me.OptionsGroup2.TabStop = False
        Me.OptionsGroup2.Text = "Ordem de Apresentação"
        '
        'EmailBox
        '
        Me.EmailBox.Location = New System.Drawing.Point(171, 34)
        Me.EmailBox.MaxLength = 20
        Me.EmailBox.Name = "localizacoes_Det_txtLocal_11"
        Me.EmailBox.Size = New System.Drawing.Size(411, 21)
        Me.EmailBox.TabIndex = 4
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Location = New System.Drawing.Point(20, 36)
        Me.HintLabel.Name = "mskDescricaoLocal"
        Me.HintLabel.Size = New System.Drawing.Size(143, 15)
        Me.HintLabel.TabIndex = 7
        Me.HintLabel.Text = "CÓDIGO REDUZIDO:"
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroup.Controls.Add(Me.CancelButton2)
        Me.DetailsGroup.Controls.Add(Me.NameLabel)
        Me.DetailsGroup.Controls.Add(Me.FilePathBox)
        Me.DetailsGroup.Controls.Add(Me.SaveButton2)
        Me.DetailsGroup.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsGroup.Location = New System.Drawing.Point(6, 102)
        Me.DetailsGroup.Name = "groupNivel0_11"
        Me.DetailsGroup.Size = New System.Drawing.Size(714, 102)
        Me.DetailsGroup.TabIndex = 6
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "Características"
        '
        'CancelButton2
        '
        Me.CancelButton2.Enabled = False
        Me.CancelButton2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton2.Location = New System.Drawing.Point(564, 58)
        Me.CancelButton2.Name = "btnAddNivelLocal"
        Me.CancelButton2.Size = New System.Drawing.Size(92, 24)
        Me.CancelButton2.TabIndex = 8
        Me.CancelButton2.Text = "&Adicionar"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(90, 32)
        Me.NameLabel.Name = "mskNomeNivel"
        Me.NameLabel.Size = New System.Drawing.Size(53, 15)
        Me.NameLabel.TabIndex = 6
        Me.NameLabel.Text = "Interno"
        '
        'FilePathBox
        '
        Me.FilePathBox.Location = New System.Drawing.Point(149, 31)
        Me.FilePathBox.MaxLength = 250
        Me.FilePathBox.Name = "FilePathBox"
        Me.FilePathBox.Size = New System.Drawing.Size(411, 21)
        Me.FilePathBox.TabIndex = 0
        '
        'SaveButton2
        '
        Me.SaveButton2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton2.Location = New System.Drawing.Point(564, 29)
        Me.SaveButton2.Name = "btnAtualizarNivelLocal"
        Me.SaveButton2.Size = New System.Drawing.Size(92, 24)
        Me.SaveButton2.TabIndex = 0
        Me.SaveButton2.Text = "&Atualizar"
        '
        'RootPanel
        '
        Me.RootPanel.BackColor = System.Drawing.Color.White
        Me.RootPanel.Controls.Add(Me.CancelButton3)
        Me.RootPanel.Controls.Add(Me.TitleLabel2)
        Me.RootPanel.Controls.Add(Me.SubtitleLabel)
        Me.RootPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.RootPanel.Location = New System.Drawing.Point(3, 16)
        Me.RootPanel.Name = "GroupBox28"
        Me.RootPanel.Size = New System.Drawing.Size(752, 56)
        Me.RootPanel.TabIndex = 19
        '
        'TitleLabel2
        '
        Me.TitleLabel2.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel2.Location = New System.Drawing.Point(8, 8)
        Me.TitleLabel2.Name = "TitleLabel2"
        Me.TitleLabel2.Size = New System.Drawing.Size(32, 48)
        Me.TitleLabel2.TabIndex = 17
        Me.TitleLabel2.Text = ""
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtitleLabel.Location = New System.Drawing.Point(48, 24)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(632, 24)
        Me.SubtitleLabel.TabIndex = 0
        Me.SubtitleLabel.Text = "Ordem de Apresentação"
        '
        'FooterPanel2
        '
        Me.FooterPanel2.Controls.Add(Me.AccountGroup)
        Me.FooterPanel2.Controls.Add(Me.BillingGroup)
        Me.FooterPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel2.Location = New System.Drawing.Point(0, 32)
        Me.FooterPanel2.Name = "gridNivelLocal_4"
        Me.FooterPanel2.Size = New System.Drawing.Size(774, 512)
        Me.FooterPanel2.TabIndex = 8
        '
        'AccountGroup
        '
        Me.AccountGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AccountGroup.Controls.Add(Me.NoteLabel)
        Me.AccountGroup.Controls.Add(Me.HelpButton2)
        Me.AccountGroup.Controls.Add(Me.ResetButton)
        Me.AccountGroup.Controls.Add(Me.ToolButton)
        Me.AccountGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AccountGroup.Location = New System.Drawing.Point(14, 450)
        Me.AccountGroup.Name = "AccountGroup"
        Me.AccountGroup.Size = New System.Drawing.Size(752, 56)
        Me.AccountGroup.TabIndex = 7
        Me.AccountGroup.TabStop = False
        '
        'NoteLabel
        '
        Me.NoteLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteLabel.Location = New System.Drawing.Point(8, 19)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(394, 32)
        Me.NoteLabel.TabIndex = 3
        '
        'HelpButton2
        '
        Me.HelpButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpButton2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton2.Image = CType(resources.GetObject("btnNivel.Image"), System.Drawing.Image)
        Me.HelpButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HelpButton2.Location = New System.Drawing.Point(528, 16)
        Me.HelpButton2.Name = "btnNivel"
        Me.HelpButton2.Size = New System.Drawing.Size(104, 32)
        Me.HelpButton2.TabIndex = 1
        Me.HelpButton2.Text = "Novo"
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.Image = CType(resources.GetObject("ResetButton.Image"), System.Drawing.Image)
        Me.ResetButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ResetButton.Location = New System.Drawing.Point(416, 16)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(104, 32)
        Me.ResetButton.TabIndex = 0
        Me.ResetButton.Text = "Editar"
        '
        'ToolButton
        '
        Me.ToolButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ToolButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolButton.Image = CType(resources.GetObject("ToolButton.Image"), System.Drawing.Image)
        Me.ToolButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolButton.Location = New System.Drawing.Point(640, 16)
        Me.ToolButton.Name = "ToolButton"
        Me.ToolButton.Size = New System.Drawing.Size(104, 32)
        Me.ToolButton.TabIndex = 2
        Me.ToolButton.Text = "Excluir"
        '
        'BillingGroup
        '
        Me.BillingGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BillingGroup.Controls.Add(Me.SettingsGroup)
        Me.BillingGroup.Controls.Add(Me.HeaderPanel2)
        Me.BillingGroup.Controls.Add(Me.ShippingGroup)
        Me.BillingGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BillingGroup.Location = New System.Drawing.Point(8, 0)
        Me.BillingGroup.Name = "BillingGroup"
        Me.BillingGroup.Size = New System.Drawing.Size(758, 448)
        Me.BillingGroup.TabIndex = 0
        Me.BillingGroup.TabStop = False
        '
        'SettingsGroup
        '
        Me.SettingsGroup.Controls.Add(Me.SaveButton3)
        Me.SettingsGroup.Controls.Add(Me.InputBox)
        Me.SettingsGroup.Controls.Add(Me.StatusLabel)
        Me.SettingsGroup.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsGroup.Location = New System.Drawing.Point(5, 360)
        Me.SettingsGroup.Name = "pastaAli"
        Me.SettingsGroup.Size = New System.Drawing.Size(741, 51)
        Me.SettingsGroup.TabIndex = 23
        Me.SettingsGroup.TabStop = False
        Me.SettingsGroup.Text = "Alinhamento"
        '
        'SaveButton3
        '
        Me.SaveButton3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton3.Location = New System.Drawing.Point(528, 21)
        Me.SaveButton3.Name = "localizacoes_Det_txtDesc00_0"
        Me.SaveButton3.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton3.TabIndex = 25
        Me.SaveButton3.Text = "Descrição"
        '
        'InputBox
        '
        Me.InputBox.Location = New System.Drawing.Point(226, 21)
        Me.InputBox.MaxLength = 50
        Me.InputBox.Name = "Label3"
        Me.InputBox.Size = New System.Drawing.Size(297, 21)
        Me.InputBox.TabIndex = 24
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(129, 24)
        Me.StatusLabel.Name = "localizacoes_Det_txtNiv00_3"
        Me.StatusLabel.Size = New System.Drawing.Size(98, 15)
        Me.StatusLabel.TabIndex = 23
        Me.StatusLabel.Text = "Nivel de Contas"
        '
        'HeaderPanel2
        '
        Me.HeaderPanel2.BackColor = System.Drawing.Color.White
        Me.HeaderPanel2.Controls.Add(Me.ErrorLabel)
        Me.HeaderPanel2.Controls.Add(Me.InfoLabel)
        Me.HeaderPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel2.Location = New System.Drawing.Point(3, 16)
        Me.HeaderPanel2.Name = "Label4"
        Me.HeaderPanel2.Size = New System.Drawing.Size(752, 56)
        Me.HeaderPanel2.TabIndex = 19
        '
        'ErrorLabel
        '
        Me.ErrorLabel.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel.Location = New System.Drawing.Point(8, 8)
        Me.ErrorLabel.Name = "ErrorLabel"
        Me.ErrorLabel.Size = New System.Drawing.Size(32, 48)
        Me.ErrorLabel.TabIndex = 17
        Me.ErrorLabel.Text = ""
        '
        'InfoLabel
        '
        Me.InfoLabel.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.Location = New System.Drawing.Point(48, 24)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(632, 24)
        Me.InfoLabel.TabIndex = 0
        Me.InfoLabel.Text = ""
        '
        'ShippingGroup
        '
        Me.ShippingGroup.Controls.Add(Me.DeliveryGroup)
        Me.ShippingGroup.Controls.Add(Me.PaymentGroup)
        Me.ShippingGroup.Controls.Add(Me.NotesGroup)
        Me.ShippingGroup.Controls.Add(Me.SummaryGroup)
        Me.ShippingGroup.Controls.Add(Me.ContactGroup)
        Me.ShippingGroup.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShippingGroup.Location = New System.Drawing.Point(5, 75)
        Me.ShippingGroup.Name = "ShippingGroup"
        Me.ShippingGroup.Size = New System.Drawing.Size(750, 265)
        Me.ShippingGroup.TabIndex = 15
        Me.ShippingGroup.TabStop = False
        Me.ShippingGroup.Text = ""
        '
        'DeliveryGroup
        '
        Me.DeliveryGroup.Controls.Add(Me.HelpStructureBox5)
        Me.DeliveryGroup.Controls.Add(Me.PriceLabel)
        Me.DeliveryGroup.Controls.Add(Me.FieldNameBox5)
        Me.DeliveryGroup.Controls.Add(Me.TaxLabel)
        Me.DeliveryGroup.Location = New System.Drawing.Point(14, 213)
        Me.DeliveryGroup.Name = "GroupBox27"
        Me.DeliveryGroup.Size = New System.Drawing.Size(723, 42)
        Me.DeliveryGroup.TabIndex = 4
        Me.DeliveryGroup.TabStop = False
        Me.DeliveryGroup.Text = "Nível 05"
        '
        'HelpStructureBox5
        '
        Me.HelpStructureBox5.Location = New System.Drawing.Point(399, 11)
        Me.HelpStructureBox5.MaxLength = 50
        Me.HelpStructureBox5.Name = "HelpStructureBox5"
        Me.HelpStructureBox5.Size = New System.Drawing.Size(201, 21)
        Me.HelpStructureBox5.TabIndex = 3
        '
        'PriceLabel
        '
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Location = New System.Drawing.Point(354, 12)
        Me.PriceLabel.Name = "PriceLabel"
        Me.PriceLabel.Size = New System.Drawing.Size(45, 15)
        Me.PriceLabel.TabIndex = 2
        Me.PriceLabel.Text = "Código"
        '
        'FieldNameBox5
        '
        Me.FieldNameBox5.Location = New System.Drawing.Point(132, 11)
        Me.FieldNameBox5.MaxLength = 50
        Me.FieldNameBox5.Name = "FieldNameBox5"
        Me.FieldNameBox5.Size = New System.Drawing.Size(201, 21)
        Me.FieldNameBox5.TabIndex = 1
        '
        'TaxLabel
        '
        Me.TaxLabel.AutoSize = True
        Me.TaxLabel.Location = New System.Drawing.Point(78, 13)
        Me.TaxLabel.Name = "TaxLabel"
        Me.TaxLabel.Size = New System.Drawing.Size(52, 15)
        Me.TaxLabel.TabIndex = 0
        Me.TaxLabel.Text = "Máscara"
        '
        'PaymentGroup
        '
        Me.PaymentGroup.Controls.Add(Me.HelpStructureBox4)
        Me.PaymentGroup.Controls.Add(Me.DateLabel)
        Me.PaymentGroup.Controls.Add(Me.FieldNameBox4)
        Me.PaymentGroup.Controls.Add(Me.TotalLabel)
        Me.PaymentGroup.Location = New System.Drawing.Point(14, 165)
        Me.PaymentGroup.Name = "GroupBox24"
        Me.PaymentGroup.Size = New System.Drawing.Size(723, 42)
        Me.PaymentGroup.TabIndex = 3
        Me.PaymentGroup.TabStop = False
        Me.PaymentGroup.Text = "Nível 04"
        '
        'HelpStructureBox4
        '
        Me.HelpStructureBox4.Location = New System.Drawing.Point(399, 11)
        Me.HelpStructureBox4.MaxLength = 50
        Me.HelpStructureBox4.Name = "HelpStructureBox4"
        Me.HelpStructureBox4.Size = New System.Drawing.Size(201, 21)
        Me.HelpStructureBox4.TabIndex = 3
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.Location = New System.Drawing.Point(354, 12)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(45, 15)
        Me.DateLabel.TabIndex = 2
        Me.DateLabel.Text = "Código"
        '
        'FieldNameBox4
        '
        Me.FieldNameBox4.Location = New System.Drawing.Point(132, 11)
        Me.FieldNameBox4.MaxLength = 50
        Me.FieldNameBox4.Name = "FieldNameBox4"
        Me.FieldNameBox4.Size = New System.Drawing.Size(201, 21)
        Me.FieldNameBox4.TabIndex = 1
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Location = New System.Drawing.Point(78, 13)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(52, 15)
        Me.TotalLabel.TabIndex = 0
        Me.TotalLabel.Text = "Máscara"
        '
        'NotesGroup
        '
        Me.NotesGroup.Controls.Add(Me.HelpStructureBox3)
        Me.NotesGroup.Controls.Add(Me.ReminderLabel)
        Me.NotesGroup.Controls.Add(Me.FieldNameBox3)
        Me.NotesGroup.Controls.Add(Me.LastNameLabel)
        Me.NotesGroup.Location = New System.Drawing.Point(14, 117)
        Me.NotesGroup.Name = "GroupBox25"
        Me.NotesGroup.Size = New System.Drawing.Size(723, 42)
        Me.NotesGroup.TabIndex = 2
        Me.NotesGroup.TabStop = False
        Me.NotesGroup.Text = "Nivel 03"
        '
        'HelpStructureBox3
        '
        Me.HelpStructureBox3.Location = New System.Drawing.Point(399, 11)
        Me.HelpStructureBox3.MaxLength = 50
        Me.HelpStructureBox3.Name = "HelpStructureBox3"
        Me.HelpStructureBox3.Size = New System.Drawing.Size(201, 21)
        Me.HelpStructureBox3.TabIndex = 3
        '
        'ReminderLabel
        '
        Me.ReminderLabel.AutoSize = True
        Me.ReminderLabel.Location = New System.Drawing.Point(354, 12)
        Me.ReminderLabel.Name = "ReminderLabel"
        Me.ReminderLabel.Size = New System.Drawing.Size(45, 15)
        Me.ReminderLabel.TabIndex = 2
        Me.ReminderLabel.Text = "Código"
        '
        'FieldNameBox3
        '
        Me.FieldNameBox3.Location = New System.Drawing.Point(132, 11)
        Me.FieldNameBox3.MaxLength = 50
        Me.FieldNameBox3.Name = "FieldNameBox3"
        Me.FieldNameBox3.Size = New System.Drawing.Size(201, 21)
        Me.FieldNameBox3.TabIndex = 1
        '
        'LastNameLabel
        '
        Me.LastNameLabel.AutoSize = True
        Me.LastNameLabel.Location = New System.Drawing.Point(78, 13)
        Me.LastNameLabel.Name = "LastNameLabel"
        Me.LastNameLabel.Size = New System.Drawing.Size(52, 15)
        Me.LastNameLabel.TabIndex = 0
        Me.LastNameLabel.Text = "Máscara"
        '
        'SummaryGroup
        '
        Me.SummaryGroup.Controls.Add(Me.HelpStructureBox2)
        Me.SummaryGroup.Controls.Add(Me.CountryLabel)
        Me.SummaryGroup.Controls.Add(Me.FieldNameBox2)
        Me.SummaryGroup.Controls.Add(Me.PostalLabel)
        Me.SummaryGroup.Location = New System.Drawing.Point(15, 69)
        Me.SummaryGroup.Name = "GroupBox23"
        Me.SummaryGroup.Size = New System.Drawing.Size(723, 42)
        Me.SummaryGroup.TabIndex = 1
        Me.SummaryGroup.TabStop = False
        Me.SummaryGroup.Text = "Nivel 02"
        '
        'HelpStructureBox2
        '
        Me.HelpStructureBox2.Location = New System.Drawing.Point(399, 11)
        Me.HelpStructureBox2.MaxLength = 50
        Me.HelpStructureBox2.Name = "HelpStructureBox2"
        Me.HelpStructureBox2.Size = New System.Drawing.Size(201, 21)
        Me.HelpStructureBox2.TabIndex = 3
        '
        'CountryLabel
        '
        Me.CountryLabel.AutoSize = True
        Me.CountryLabel.Location = New System.Drawing.Point(354, 12)
        Me.CountryLabel.Name = "CountryLabel"
        Me.CountryLabel.Size = New System.Drawing.Size(45, 15)
        Me.CountryLabel.TabIndex = 2
        Me.CountryLabel.Text = "Código"
        '
        'FieldNameBox2
        '
        Me.FieldNameBox2.Location = New System.Drawing.Point(132, 11)
        Me.FieldNameBox2.MaxLength = 50
        Me.FieldNameBox2.Name = "FieldNameBox2"
        Me.FieldNameBox2.Size = New System.Drawing.Size(201, 21)
        Me.FieldNameBox2.TabIndex = 1
        '
        'PostalLabel
        '
        Me.PostalLabel.AutoSize = True
        Me.PostalLabel.Location = New System.Drawing.Point(78, 13)
        Me.PostalLabel.Name = "PostalLabel"
        Me.PostalLabel.Size = New System.Drawing.Size(52, 15)
        Me.PostalLabel.TabIndex = 0
        Me.PostalLabel.Text = "Máscara"
        '
        'ContactGroup
        '
        Me.ContactGroup.Controls.Add(Me.HelpStructureBox1)
        Me.ContactGroup.Controls.Add(Me.CaptionLabel)
        Me.ContactGroup.Controls.Add(Me.FieldNameBox1)
        Me.ContactGroup.Controls.Add(Me.AddressLabel)
        Me.ContactGroup.Location = New System.Drawing.Point(15, 21)
        Me.ContactGroup.Name = "GroupBox22"
        Me.ContactGroup.Size = New System.Drawing.Size(723, 42)
        Me.ContactGroup.TabIndex = 0
        Me.ContactGroup.TabStop = False
        Me.ContactGroup.Text = "Nível 01"
        '
        'HelpStructureBox1
        '
        Me.HelpStructureBox1.Location = New System.Drawing.Point(399, 11)
        Me.HelpStructureBox1.MaxLength = 50
        Me.HelpStructureBox1.Name = "groupNivel0_6"
        Me.HelpStructureBox1.Size = New System.Drawing.Size(201, 21)
        Me.HelpStructureBox1.TabIndex = 3
        '
        'CaptionLabel
        '
        Me.CaptionLabel.AutoSize = True
        Me.CaptionLabel.Location = New System.Drawing.Point(354, 12)
        Me.CaptionLabel.Name = "Label11"
        Me.CaptionLabel.Size = New System.Drawing.Size(45, 15)
        Me.CaptionLabel.TabIndex = 2
        Me.CaptionLabel.Text = "Código"
        '
        'FieldNameBox1
        '
        Me.FieldNameBox1.Location = New System.Drawing.Point(132, 11)
        Me.FieldNameBox1.MaxLength = 50
        Me.FieldNameBox1.Name = "groupNivel0_5"
        Me.FieldNameBox1.Size = New System.Drawing.Size(201, 21)
        Me.FieldNameBox1.TabIndex = 1
        '
        'AddressLabel
        '
        Me.AddressLabel.AutoSize = True
        Me.AddressLabel.Location = New System.Drawing.Point(78, 13)
        Me.AddressLabel.Name = "Label2"
        Me.AddressLabel.Size = New System.Drawing.Size(52, 15)
        Me.AddressLabel.TabIndex = 0
        Me.AddressLabel.Text = "Máscara"
        '
        'CancelButton3
        '
        Me.CancelButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CancelButton3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton3.Image = CType(resources.GetObject("GroupBox7.Image"), System.Drawing.Image)
        Me.CancelButton3.Location = New System.Drawing.Point(697, 3)
        Me.CancelButton3.Name = "GroupBox7"
        Me.CancelButton3.Size = New System.Drawing.Size(55, 48)
        Me.CancelButton3.TabIndex = 5
        '
        'UtilityFormNa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(774, 544)
        Me.Controls.Add(Me.StatusPanel)
        Me.Controls.Add(Me.FooterPanel2)
        Me.Controls.Add(Me.MappingPanel)
        Me.Controls.Add(Me.FooterPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.KeyPreview = True
        Me.Name = "UtilityFormNa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Localização"
        Me.HeaderPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.SourceGroup.ResumeLayout(False)
        Me.TargetGroup.ResumeLayout(False)
        Me.TargetPanel.ResumeLayout(False)
        Me.ColumnGroup.ResumeLayout(False)
        Me.MappingPanel.ResumeLayout(False)
        Me.MappingGroup.ResumeLayout(False)
        Me.PreviewGroup.ResumeLayout(False)
        Me.FilterGroup.ResumeLayout(False)
        CType(Me.SourceGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewPanel.ResumeLayout(False)
        Me.OptionsGroup.ResumeLayout(False)
        CType(Me.TargetGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusPanel.ResumeLayout(False)
        Me.ButtonGroup.ResumeLayout(False)
        Me.InfoGroup.ResumeLayout(False)
        Me.OptionsGroup2.ResumeLayout(False)
        Me.OptionsGroup2.PerformLayout()
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        Me.RootPanel.ResumeLayout(False)
        Me.FooterPanel2.ResumeLayout(False)
        Me.AccountGroup.ResumeLayout(False)
        Me.BillingGroup.ResumeLayout(False)
        Me.SettingsGroup.ResumeLayout(False)
        Me.SettingsGroup.PerformLayout()
        Me.HeaderPanel2.ResumeLayout(False)
        Me.ShippingGroup.ResumeLayout(False)
        Me.DeliveryGroup.ResumeLayout(False)
        Me.DeliveryGroup.PerformLayout()
        Me.PaymentGroup.ResumeLayout(False)
        Me.PaymentGroup.PerformLayout()
        Me.NotesGroup.ResumeLayout(False)
        Me.NotesGroup.PerformLayout()
        Me.SummaryGroup.ResumeLayout(False)
        Me.SummaryGroup.PerformLayout()
        Me.ContactGroup.ResumeLayout(False)
        Me.ContactGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
