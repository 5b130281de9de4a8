Partial Public NotInheritable Class UtilityFormOa
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UtilityFormOa))
        Me.SourcePanel = New System.Windows.Forms.Panel
        Me.StatusLabel2 = New System.Windows.Forms.Label
        Me.StatusPanel = New System.Windows.Forms.Panel
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.SixthLabel = New System.Windows.Forms.Label
        Me.SaveButton = New System.Windows.Forms.Button
        Me.CancelButton2 = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SourceGroup = New System.Windows.Forms.GroupBox
        Me.TargetPanel = New System.Windows.Forms.Panel
        Me.TargetLabel = New System.Windows.Forms.Label
        Me.PathLabel = New System.Windows.Forms.Label
        Me.TargetGroup = New System.Windows.Forms.GroupBox
        Me.SecondTextBox = New System.Windows.Forms.TextBox
        Me.SourceLabel = New System.Windows.Forms.Label
        Me.SixthButton = New System.Windows.Forms.Button
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.ColumnsGroup = New System.Windows.Forms.GroupBox
        Me.ColumnList = New System.Windows.Forms.ListBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.ImportButton = New System.Windows.Forms.Button
        Me.ResetButton2 = New System.Windows.Forms.Button
        Me.PreviewGroup = New System.Windows.Forms.GroupBox
        Me.PreviewPanel = New System.Windows.Forms.Panel
        Me.PreviewLabel = New System.Windows.Forms.Label
        Me.CountLabel = New System.Windows.Forms.Label
        Me.FilterGroup = New System.Windows.Forms.GroupBox
        Me.SheetList = New System.Windows.Forms.ListBox
        Me.ButtonPanel = New System.Windows.Forms.Panel
        Me.MappingGroup = New System.Windows.Forms.GroupBox
        Me.ResetButton = New System.Windows.Forms.Button
        Me.FirstLabel2 = New System.Windows.Forms.Label
        Me.NextButton = New System.Windows.Forms.Button
        Me.BackButton = New System.Windows.Forms.Button
        Me.FinishButton = New System.Windows.Forms.Button
        Me.LogGroup = New System.Windows.Forms.GroupBox
        Me.SummaryGroup = New System.Windows.Forms.GroupBox
        Me.MainGrid = New System.Windows.Forms.DataGrid
        Me.LogPanel = New System.Windows.Forms.Panel
        Me.LogLabel = New System.Windows.Forms.Label
        Me.ErrorLabel = New System.Windows.Forms.Label
        Me.ValidationGroup = New System.Windows.Forms.GroupBox
        Me.SecondaryGrid = New System.Windows.Forms.DataGrid
        Me.FooterPanel = New System.Windows.Forms.Panel
        Me.DetailGroup = New System.Windows.Forms.GroupBox
        Me.SecondLabel2 = New System.Windows.Forms.Label
        Me.PrimaryButton = New System.Windows.Forms.Button
        Me.DetailButton = New System.Windows.Forms.Button
        Me.MoreButton = New System.Windows.Forms.Button
        Me.OptionGroup = New System.Windows.Forms.GroupBox
        Me.OptionPanel = New System.Windows.Forms.Panel
        Me.OptionLabel = New System.Windows.Forms.Label
        Me.HintLabel = New System.Windows.Forms.Label
        Me.MainGroupBox = New System.Windows.Forms.GroupBox
        Me.FirstGroup = New System.Windows.Forms.GroupBox
        Me.FourthTextBox = New KeyValueTextBox
        Me.FifthTextBox = New KeyValueTextBox
        Me.SixthTextBox = New KeyValueTextBox
        Me.SeventhTextBox = New KeyValueTextBox
        Me.EighthTextBox = New KeyValueTextBox
        Me.EighthLabel = New System.Windows.Forms.Label
        Me.NinthLabel = New System.Windows.Forms.Label
        Me.TenthLabel = New System.Windows.Forms.Label
        Me.EleventhLabel = New System.Windows.Forms.Label
        Me.HeaderLabel = New System.Windows.Forms.Label
        Me.CheckBox = New System.Windows.Forms.CheckBox
        Me.FirstLabel = New System.Windows.Forms.Label
        Me.FirstTextBox = New System.Windows.Forms.TextBox
        Me.FirstContextMenu = New System.Windows.Forms.ContextMenu
        Me.FirstMenuItem = New System.Windows.Forms.MenuItem
        Me.SecondMenuItem = New System.Windows.Forms.MenuItem
        Me.ThirdMenuItem = New System.Windows.Forms.MenuItem
        Me.FourthMenuItem = New System.Windows.Forms.MenuItem
        Me.SecondContextMenu = New System.Windows.Forms.ContextMenu
        Me.FifthMenuItem = New System.Windows.Forms.MenuItem
        Me.SixthMenuItem = New System.Windows.Forms.MenuItem
        Me.FirstPanel = New System.Windows.Forms.Panel
        Me.SecondGroupBox = New System.Windows.Forms.GroupBox
        Me.SeventhLabel = New System.Windows.Forms.Label
        Me.ThirdButton = New System.Windows.Forms.Button
        Me.FourthButton = New System.Windows.Forms.Button
        Me.FifthButton = New System.Windows.Forms.Button
        Me.ThirdGroupBox = New System.Windows.Forms.GroupBox
        Me.FourthGroupBox = New System.Windows.Forms.GroupBox
        Me.OptionCheck = New System.Windows.Forms.CheckBox
        Me.SecondGroup = New System.Windows.Forms.GroupBox
        Me.FirstInput = New System.Windows.Forms.TextBox
        Me.SecondLabel = New System.Windows.Forms.Label
        Me.SecondInput = New System.Windows.Forms.TextBox
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.SecondOption = New System.Windows.Forms.RadioButton
        Me.FirstOption = New System.Windows.Forms.RadioButton
        Me.FifthGroupBox = New System.Windows.Forms.GroupBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.FifthLabel = New System.Windows.Forms.Label
        Me.ThirdTextBox = New System.Windows.Forms.TextBox
        Me.SeventhButton = New System.Windows.Forms.Button
        Me.SecondPanel = New System.Windows.Forms.Panel
        Me.ThirdLabel = New System.Windows.Forms.Label
        Me.FourthLabel = New System.Windows.Forms.Label
        Me.CancelButton1 = New System.Windows.Forms.Button
        Me.SourcePanel.SuspendLayout()
        Me.StatusPanel.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.SourceGroup.SuspendLayout()
        Me.TargetPanel.SuspendLayout()
        Me.TargetGroup.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.ColumnsGroup.SuspendLayout()
        Me.PreviewGroup.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.FilterGroup.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.MappingGroup.SuspendLayout()
        Me.LogGroup.SuspendLayout()
        Me.SummaryGroup.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LogPanel.SuspendLayout()
        Me.ValidationGroup.SuspendLayout()
        CType(Me.SecondaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.DetailGroup.SuspendLayout()
        Me.OptionGroup.SuspendLayout()
        Me.OptionPanel.SuspendLayout()
        Me.MainGroupBox.SuspendLayout()
        Me.FirstGroup.SuspendLayout()
        Me.FirstPanel.SuspendLayout()
        Me.SecondGroupBox.SuspendLayout()
        Me.ThirdGroupBox.SuspendLayout()
        Me.FourthGroupBox.SuspendLayout()
        Me.SecondGroup.SuspendLayout()
        Me.FifthGroupBox.SuspendLayout()
        Me.SecondPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'SourcePanel
        '
        Me.SourcePanel.BackgroundImage = CType(resources.GetObject("SourcePanel.BackgroundImage"), System.Drawing.Image)
        Me.SourcePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SourcePanel.Controls.Add(Me.StatusLabel2)
        Me.SourcePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SourcePanel.Location = New System.Drawing.Point(0, 0)
        Me.SourcePanel.Name = "SourcePanel"
        Me.SourcePanel.Size = New System.Drawing.Size(774, 32)
        Me.SourcePanel.TabIndex = 1
        '
        'StatusLabel2
        '
        Me.StatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel2.ForeColor = System.Drawing.Color.White
        Me.StatusLabel2.Location = New System.Drawing.Point(0, 0)
        Me.StatusLabel2.Name = "StatusLabel2"
        Me.StatusLabel2.Size = New System.Drawing.Size(772, 30)
        Me.StatusLabel2.TabIndex = 0
        Me.StatusLabel2.Text = "GESTIÓN DE ..."
        Me.StatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusPanel
        '
        Me.StatusPanel.Controls.Add(Me.OptionsGroup)
        Me.StatusPanel.Controls.Add(Me.SourceGroup)
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusPanel.Location = New System.Drawing.Point(0, 32)
        Me.StatusPanel.Name = "StatusPanel"
        Me.StatusPanel.Size = New System.Drawing.Size(774, 512)
        Me.StatusPanel.TabIndex = 3
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionsGroup.Controls.Add(Me.SixthLabel)
        Me.OptionsGroup.Controls.Add(Me.SaveButton)
        Me.OptionsGroup.Controls.Add(Me.CancelButton2)
        Me.OptionsGroup.Controls.Add(Me.CloseButton)
        Me.OptionsGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OptionsGroup.Location = New System.Drawing.Point(14, 450)
        Me.OptionsGroup.Name = "OptionsGroup"
        Me.OptionsGroup.Size = New System.Drawing.Size(752, 56)
        Me.OptionsGroup.TabIndex = 7
        Me.OptionsGroup.TabStop = False
        '
        'SixthLabel
        '
        Me.SixthLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixthLabel.Location = New System.Drawing.Point(8, 18)
        Me.SixthLabel.Name = "SixthLabel"
        Me.SixthLabel.Size = New System.Drawing.Size(394, 32)
        Me.SixthLabel.TabIndex = 4
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = CType(resources.GetObject("SaveButton.Image"), System.Drawing.Image)
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.Location = New System.Drawing.Point(528, 16)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(104, 32)
        Me.SaveButton.TabIndex = 0
        Me.SaveButton.Text = "&Modificar"
        '
        'CancelButton2
        '
        Me.CancelButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton2.Enabled = False
        Me.CancelButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton2.Image = CType(resources.GetObject("CancelButton2.Image"), System.Drawing.Image)
        Me.CancelButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancelButton2.Location = New System.Drawing.Point(416, 16)
        Me.CancelButton2.Name = "CancelButton2"
        Me.CancelButton2.Size = New System.Drawing.Size(104, 32)
        Me.CancelButton2.TabIndex = 1
        Me.CancelButton2.Text = "&Eliminar"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(resources.GetObject("CloseButton.Image"), System.Drawing.Image)
        Me.CloseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseButton.Location = New System.Drawing.Point(640, 16)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(104, 32)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.Text = "&Nuevo"
        '
        'SourceGroup
        '
        Me.SourceGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SourceGroup.Controls.Add(Me.TargetPanel)
        Me.SourceGroup.Controls.Add(Me.TargetGroup)
        Me.SourceGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SourceGroup.Location = New System.Drawing.Point(8, 0)
        Me.SourceGroup.Name = "SourceGroup"
        Me.SourceGroup.Size = New System.Drawing.Size(758, 448)
        Me.SourceGroup.TabIndex = 6
        Me.SourceGroup.TabStop = False
        '
        'TargetPanel
        '
        Me.TargetPanel.BackColor = System.Drawing.Color.White
        Me.TargetPanel.Controls.Add(Me.TargetLabel)
        Me.TargetPanel.Controls.Add(Me.PathLabel)
        Me.TargetPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TargetPanel.Location = New System.Drawing.Point(3, 16)
        Me.TargetPanel.Name = "TargetPanel"
        Me.TargetPanel.Size = New System.Drawing.Size(752, 56)
        Me.TargetPanel.TabIndex = 19
        '
        'TargetLabel
        '
        Me.TargetLabel.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetLabel.Location = New System.Drawing.Point(8, 8)
        Me.TargetLabel.Name = "TargetLabel"
        Me.TargetLabel.Size = New System.Drawing.Size(32, 48)
        Me.TargetLabel.TabIndex = 17
        Me.TargetLabel.Text = ""
        '
        'PathLabel
        '
        Me.PathLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PathLabel.Location = New System.Drawing.Point(48, 24)
        Me.PathLabel.Name = "PathLabel"
        Me.PathLabel.Size = New System.Drawing.Size(632, 24)
        Me.PathLabel.TabIndex = 0
        Me.PathLabel.Text = ""
        '
        'TargetGroup
        '
        Me.TargetGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.TargetGroup.Controls.Add(Me.SecondTextBox)
        Me.TargetGroup.Controls.Add(Me.SourceLabel)
        Me.TargetGroup.Controls.Add(Me.SixthButton)
        Me.TargetGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetGroup.Location = New System.Drawing.Point(14, 86)
        Me.TargetGroup.Name = "TargetGroup"
        Me.TargetGroup.Size = New System.Drawing.Size(732, 135)
        Me.TargetGroup.TabIndex = 15
        Me.TargetGroup.TabStop = False
        Me.TargetGroup.Text = "Busqueda del Producto"
        '
        'SecondTextBox
        '
        Me.SecondTextBox.Location = New System.Drawing.Point(149, 57)
        Me.SecondTextBox.MaxLength = 250
        Me.SecondTextBox.Name = "SecondTextBox"
        Me.SecondTextBox.Size = New System.Drawing.Size(411, 21)
        Me.SecondTextBox.TabIndex = 0
        '
        'SourceLabel
        '
        Me.SourceLabel.Location = New System.Drawing.Point(83, 58)
        Me.SourceLabel.Name = "SourceLabel"
        Me.SourceLabel.Size = New System.Drawing.Size(60, 18)
        Me.SourceLabel.TabIndex = 6
        Me.SourceLabel.Text = "Nombre:"
        '
        'SixthButton
        '
        Me.SixthButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SixthButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixthButton.Location = New System.Drawing.Point(566, 55)
        Me.SixthButton.Name = "SixthButton"
        Me.SixthButton.Size = New System.Drawing.Size(84, 24)
        Me.SixthButton.TabIndex = 0
        Me.SixthButton.Text = "Consultar"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.ColumnsGroup)
        Me.HeaderPanel.Controls.Add(Me.PreviewGroup)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 32)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(774, 512)
        Me.HeaderPanel.TabIndex = 4
        '
        'ColumnsGroup
        '
        Me.ColumnsGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnsGroup.Controls.Add(Me.ColumnList)
        Me.ColumnsGroup.Controls.Add(Me.BrowseButton)
        Me.ColumnsGroup.Controls.Add(Me.ImportButton)
        Me.ColumnsGroup.Controls.Add(Me.ResetButton2)
        Me.ColumnsGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ColumnsGroup.Location = New System.Drawing.Point(14, 450)
        Me.ColumnsGroup.Name = "ColumnsGroup"
        Me.ColumnsGroup.Size = New System.Drawing.Size(752, 56)
        Me.ColumnsGroup.TabIndex = 7
        Me.ColumnsGroup.TabStop = False
        '
        'ColumnList
        '
        Me.ColumnList.Items.AddRange(New Object() {"Tipo de cambio Ventas", "Tipo de cambio Compras", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.ColumnList.Location = New System.Drawing.Point(8, 32)
        Me.ColumnList.Name = "ColumnList"
        Me.ColumnList.Size = New System.Drawing.Size(56, 17)
        Me.ColumnList.TabIndex = 59
        Me.ColumnList.Visible = False
        '
        'BrowseButton
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Image = CType(resources.GetObject("BrowseButton.Image"), System.Drawing.Image)
        Me.BrowseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BrowseButton.Location = New System.Drawing.Point(528, 16)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(104, 32)
        Me.BrowseButton.TabIndex = 1
        Me.BrowseButton.Text = "&Modificar"
        '
        'ImportButton
        '
        Me.ImportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportButton.Image = CType(resources.GetObject("ImportButton.Image"), System.Drawing.Image)
        Me.ImportButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportButton.Location = New System.Drawing.Point(416, 16)
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.Size = New System.Drawing.Size(104, 32)
        Me.ImportButton.TabIndex = 0
        Me.ImportButton.Text = "&Eliminar"
        '
        'ResetButton2
        '
        Me.ResetButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ResetButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton2.Image = CType(resources.GetObject("ResetButton2.Image"), System.Drawing.Image)
        Me.ResetButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ResetButton2.Location = New System.Drawing.Point(640, 16)
        Me.ResetButton2.Name = "ResetButton2"
        Me.ResetButton2.Size = New System.Drawing.Size(104, 32)
        Me.ResetButton2.TabIndex = 2
        Me.ResetButton2.Text = "&Nuevo"
        '
        'PreviewGroup
        '
        Me.PreviewGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreviewGroup.Controls.Add(Me.PreviewPanel)
        Me.PreviewGroup.Controls.Add(Me.FilterGroup)
        Me.PreviewGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PreviewGroup.Location = New System.Drawing.Point(8, 0)
        Me.PreviewGroup.Name = "PreviewGroup"
        Me.PreviewGroup.Size = New System.Drawing.Size(758, 448)
        Me.PreviewGroup.TabIndex = 6
        Me.PreviewGroup.TabStop = False
        '
        'PreviewPanel
        '
        Me.PreviewPanel.BackColor = System.Drawing.Color.White
        Me.PreviewPanel.Controls.Add(Me.PreviewLabel)
        Me.PreviewPanel.Controls.Add(Me.CountLabel)
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PreviewPanel.Location = New System.Drawing.Point(3, 16)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(752, 56)
        Me.PreviewPanel.TabIndex = 19
        '
        'PreviewLabel
        '
        Me.PreviewLabel.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreviewLabel.Location = New System.Drawing.Point(8, 8)
        Me.PreviewLabel.Name = "PreviewLabel"
        Me.PreviewLabel.Size = New System.Drawing.Size(32, 48)
        Me.PreviewLabel.TabIndex = 17
        Me.PreviewLabel.Text = ""
        '
        'CountLabel
        '
        Me.CountLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountLabel.Location = New System.Drawing.Point(48, 24)
        Me.CountLabel.Name = "CountLabel"
        Me.CountLabel.Size = New System.Drawing.Size(632, 24)
        Me.CountLabel.TabIndex = 0
        Me.CountLabel.Text = ""
        '
        'FilterGroup
        '
        Me.FilterGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.FilterGroup.Controls.Add(Me.SheetList)
        Me.FilterGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterGroup.Location = New System.Drawing.Point(14, 86)
        Me.FilterGroup.Name = "FilterGroup"
        Me.FilterGroup.Size = New System.Drawing.Size(732, 355)
        Me.FilterGroup.TabIndex = 15
        Me.FilterGroup.TabStop = False
        Me.FilterGroup.Text = ""
        '
        'SheetList
        '
        Me.SheetList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SheetList.ItemHeight = 15
        Me.SheetList.Items.AddRange(New Object() {"", ""})
        Me.SheetList.Location = New System.Drawing.Point(3, 17)
        Me.SheetList.Name = "SheetList"
        Me.SheetList.Size = New System.Drawing.Size(726, 335)
        Me.SheetList.TabIndex = 0
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.MappingGroup)
        Me.ButtonPanel.Controls.Add(Me.LogGroup)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 32)
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(774, 512)
        Me.ButtonPanel.TabIndex = 5
        '
        'MappingGroup
        '
        Me.MappingGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MappingGroup.Controls.Add(Me.ResetButton)
        Me.MappingGroup.Controls.Add(Me.FirstLabel2)
        Me.MappingGroup.Controls.Add(Me.NextButton)
        Me.MappingGroup.Controls.Add(Me.BackButton)
        Me.MappingGroup.Controls.Add(Me.FinishButton)
        Me.MappingGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MappingGroup.Location = New System.Drawing.Point(14, 450)
        Me.MappingGroup.Name = "MappingGroup"
        Me.MappingGroup.Size = New System.Drawing.Size(752, 56)
        Me.MappingGroup.TabIndex = 7
        Me.MappingGroup.TabStop = False
        '
        'ResetButton
        '
        Me.ResetButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.Location = New System.Drawing.Point(306, 16)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(124, 32)
        Me.ResetButton.TabIndex = 4
        Me.ResetButton.Text = ""
        '
        'FirstLabel2
        '
        Me.FirstLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstLabel2.Location = New System.Drawing.Point(8, 19)
        Me.FirstLabel2.Name = "FirstLabel2"
        Me.FirstLabel2.Size = New System.Drawing.Size(294, 32)
        Me.FirstLabel2.TabIndex = 3
        '
        'NextButton
        '
        Me.NextButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextButton.Image = CType(resources.GetObject("NextButton.Image"), System.Drawing.Image)
        Me.NextButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NextButton.Location = New System.Drawing.Point(538, 16)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.Size = New System.Drawing.Size(104, 32)
        Me.NextButton.TabIndex = 1
        Me.NextButton.Text = "&Modificar"
        '
        'BackButton
        '
        Me.BackButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackButton.Image = CType(resources.GetObject("BackButton.Image"), System.Drawing.Image)
        Me.BackButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BackButton.Location = New System.Drawing.Point(432, 16)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(104, 32)
        Me.BackButton.TabIndex = 0
        Me.BackButton.Text = "&Eliminar"
        '
        'FinishButton
        '
        Me.FinishButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FinishButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FinishButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinishButton.Image = CType(resources.GetObject("FinishButton.Image"), System.Drawing.Image)
        Me.FinishButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FinishButton.Location = New System.Drawing.Point(644, 16)
        Me.FinishButton.Name = "FinishButton"
        Me.FinishButton.Size = New System.Drawing.Size(104, 32)
        Me.FinishButton.TabIndex = 2
        Me.FinishButton.Text = "&Nuevo"
        '
        'LogGroup
        '
        Me.LogGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogGroup.Controls.Add(Me.SummaryGroup)
        Me.LogGroup.Controls.Add(Me.LogPanel)
        Me.LogGroup.Controls.Add(Me.ValidationGroup)
        Me.LogGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LogGroup.Location = New System.Drawing.Point(8, 0)
        Me.LogGroup.Name = "LogGroup"
        Me.LogGroup.Size = New System.Drawing.Size(758, 448)
        Me.LogGroup.TabIndex = 6
        Me.LogGroup.TabStop = False
        '
        'SummaryGroup
        '
        Me.SummaryGroup.Controls.Add(Me.MainGrid)
        Me.SummaryGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SummaryGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryGroup.Location = New System.Drawing.Point(3, 269)
        Me.SummaryGroup.Name = "SummaryGroup"
        Me.SummaryGroup.Size = New System.Drawing.Size(752, 176)
        Me.SummaryGroup.TabIndex = 20
        Me.SummaryGroup.TabStop = False
        Me.SummaryGroup.Text = "Proveedores"
        '
        'MainGrid
        '
        Me.MainGrid.CaptionVisible = False
        Me.MainGrid.DataMember = ""
        Me.MainGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.MainGrid.Location = New System.Drawing.Point(3, 17)
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ReadOnly = True
        Me.MainGrid.Size = New System.Drawing.Size(746, 156)
        Me.MainGrid.TabIndex = 0
        '
        'LogPanel
        '
        Me.LogPanel.BackColor = System.Drawing.Color.White
        Me.LogPanel.Controls.Add(Me.LogLabel)
        Me.LogPanel.Controls.Add(Me.ErrorLabel)
        Me.LogPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LogPanel.Location = New System.Drawing.Point(3, 16)
        Me.LogPanel.Name = "LogPanel"
        Me.LogPanel.Size = New System.Drawing.Size(752, 56)
        Me.LogPanel.TabIndex = 19
        '
        'LogLabel
        '
        Me.LogLabel.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogLabel.Location = New System.Drawing.Point(8, 8)
        Me.LogLabel.Name = "LogLabel"
        Me.LogLabel.Size = New System.Drawing.Size(32, 48)
        Me.LogLabel.TabIndex = 17
        Me.LogLabel.Text = ""
        '
        'ErrorLabel
        '
        Me.ErrorLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel.Location = New System.Drawing.Point(48, 24)
        Me.ErrorLabel.Name = "ErrorLabel"
        Me.ErrorLabel.Size = New System.Drawing.Size(632, 24)
        Me.ErrorLabel.TabIndex = 0
        Me.ErrorLabel.Text = ""
        '
        'ValidationGroup
        '
        Me.ValidationGroup.Controls.Add(Me.SecondaryGrid)
        Me.ValidationGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValidationGroup.Location = New System.Drawing.Point(5, 86)
        Me.ValidationGroup.Name = "ValidationGroup"
        Me.ValidationGroup.Size = New System.Drawing.Size(750, 181)
        Me.ValidationGroup.TabIndex = 15
        Me.ValidationGroup.TabStop = False
        Me.ValidationGroup.Text = "Productos"
        '
        'SecondaryGrid
        '
        Me.SecondaryGrid.CaptionVisible = False
        Me.SecondaryGrid.DataMember = ""
        Me.SecondaryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondaryGrid.Location = New System.Drawing.Point(3, 17)
        Me.SecondaryGrid.Name = "SecondaryGrid"
        Me.SecondaryGrid.ReadOnly = True
        Me.SecondaryGrid.Size = New System.Drawing.Size(744, 161)
        Me.SecondaryGrid.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.DetailGroup)
        Me.FooterPanel.Controls.Add(Me.OptionGroup)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.Location = New System.Drawing.Point(0, 32)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(774, 512)
        Me.FooterPanel.TabIndex = 6
        '
        'DetailGroup
        '
        Me.DetailGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailGroup.Controls.Add(Me.CancelButton1)
        Me.DetailGroup.Controls.Add(Me.SecondLabel2)
        Me.DetailGroup.Controls.Add(Me.PrimaryButton)
        Me.DetailGroup.Controls.Add(Me.DetailButton)
        Me.DetailGroup.Controls.Add(Me.MoreButton)
        Me.DetailGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DetailGroup.Location = New System.Drawing.Point(14, 450)
        Me.DetailGroup.Name = "DetailGroup"
        Me.DetailGroup.Size = New System.Drawing.Size(752, 56)
        Me.DetailGroup.TabIndex = 7
        Me.DetailGroup.TabStop = False
        '
        'SecondLabel2
        '
        Me.SecondLabel2.Location = New System.Drawing.Point(6, 20)
        Me.SecondLabel2.Name = "SecondLabel2"
        Me.SecondLabel2.Size = New System.Drawing.Size(237, 30)
        Me.SecondLabel2.TabIndex = 4
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrimaryButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryButton.Image = CType(resources.GetObject("PrimaryButton.Image"), System.Drawing.Image)
        Me.PrimaryButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrimaryButton.Location = New System.Drawing.Point(528, 16)
        Me.PrimaryButton.Name = "PrimaryButton"
        Me.PrimaryButton.Size = New System.Drawing.Size(104, 32)
        Me.PrimaryButton.TabIndex = 1
        Me.PrimaryButton.Text = "&Grabar"
        '
        'DetailButton
        '
        Me.DetailButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailButton.Image = CType(resources.GetObject("DetailButton.Image"), System.Drawing.Image)
        Me.DetailButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DetailButton.Location = New System.Drawing.Point(416, 16)
        Me.DetailButton.Name = "DetailButton"
        Me.DetailButton.Size = New System.Drawing.Size(104, 32)
        Me.DetailButton.TabIndex = 0
        Me.DetailButton.Text = "&Eliminar"
        '
        'MoreButton
        '
        Me.MoreButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MoreButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.MoreButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoreButton.Image = CType(resources.GetObject("MoreButton.Image"), System.Drawing.Image)
        Me.MoreButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MoreButton.Location = New System.Drawing.Point(640, 16)
        Me.MoreButton.Name = "MoreButton"
        Me.MoreButton.Size = New System.Drawing.Size(104, 32)
        Me.MoreButton.TabIndex = 2
        Me.MoreButton.Text = "&Nuevo"
        '
        'OptionGroup
        '
        Me.OptionGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionGroup.Controls.Add(Me.OptionPanel)
        Me.OptionGroup.Controls.Add(Me.MainGroupBox)
        Me.OptionGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OptionGroup.Location = New System.Drawing.Point(8, 0)
        Me.OptionGroup.Name = "OptionGroup"
        Me.OptionGroup.Size = New System.Drawing.Size(758, 448)
        Me.OptionGroup.TabIndex = 6
        Me.OptionGroup.TabStop = False
        '
        'OptionPanel
        '
        Me.OptionPanel.BackColor = System.Drawing.Color.White
        Me.OptionPanel.Controls.Add(Me.OptionLabel)
        Me.OptionPanel.Controls.Add(Me.HintLabel)
        Me.OptionPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.OptionPanel.Location = New System.Drawing.Point(3, 16)
        Me.OptionPanel.Name = "OptionPanel"
        Me.OptionPanel.Size = New System.Drawing.Size(752, 56)
        Me.OptionPanel.TabIndex = 19
        '
        'OptionLabel
        '
        Me.OptionLabel.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionLabel.Location = New System.Drawing.Point(8, 8)
        Me.OptionLabel.Name = "OptionLabel"
        Me.OptionLabel.Size = New System.Drawing.Size(32, 48)
        Me.OptionLabel.TabIndex = 17
        Me.OptionLabel.Text = ""
        '
        'HintLabel
        '
        Me.HintLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HintLabel.Location = New System.Drawing.Point(48, 24)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(632, 24)
        Me.HintLabel.TabIndex = 0
        Me.HintLabel.Text = ""
        '
        'MainGroupBox
        '
        Me.MainGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.MainGroupBox.Controls.Add(Me.FirstGroup)
        Me.MainGroupBox.Controls.Add(Me.CheckBox)
        Me.MainGroupBox.Controls.Add(Me.FirstLabel)
        Me.MainGroupBox.Controls.Add(Me.FirstTextBox)
        Me.MainGroupBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainGroupBox.Location = New System.Drawing.Point(14, 86)
        Me.MainGroupBox.Name = "MainGroupBox"
        Me.MainGroupBox.Size = New System.Drawing.Size(732, 292)
        Me.MainGroupBox.TabIndex = 15
        Me.MainGroupBox.TabStop = False
        Me.MainGroupBox.Text = "Datos del Precio"
        '
        'FirstGroup
        '
        Me.FirstGroup.Controls.Add(Me.FourthTextBox)
        Me.FirstGroup.Controls.Add(Me.FifthTextBox)
        Me.FirstGroup.Controls.Add(Me.SixthTextBox)
        Me.FirstGroup.Controls.Add(Me.SeventhTextBox)
        Me.FirstGroup.Controls.Add(Me.EighthTextBox)
        Me.FirstGroup.Controls.Add(Me.EighthLabel)
        Me.FirstGroup.Controls.Add(Me.NinthLabel)
        Me.FirstGroup.Controls.Add(Me.TenthLabel)
        Me.FirstGroup.Controls.Add(Me.EleventhLabel)
        Me.FirstGroup.Controls.Add(Me.HeaderLabel)
        Me.FirstGroup.Location = New System.Drawing.Point(24, 66)
        Me.FirstGroup.Name = "FirstGroup"
        Me.FirstGroup.Size = New System.Drawing.Size(592, 184)
        Me.FirstGroup.TabIndex = 1
        Me.FirstGroup.TabStop = False
        '
        'FourthTextBox
        '
        Me.FourthTextBox.Location = New System.Drawing.Point(167, 148)
        Me.FourthTextBox.MaxLength = 4
        Me.FourthTextBox.Name = "FourthTextBox"
        Me.FourthTextBox.Size = New System.Drawing.Size(100, 21)
        Me.FourthTextBox.TabIndex = 5
        '
        'FifthTextBox
        '
        Me.FifthTextBox.Location = New System.Drawing.Point(167, 118)
        Me.FifthTextBox.MaxLength = 4
        Me.FifthTextBox.Name = "FifthTextBox"
        Me.FifthTextBox.Size = New System.Drawing.Size(100, 21)
        Me.FifthTextBox.TabIndex = 4
        '
        'SixthTextBox
        '
        Me.SixthTextBox.Location = New System.Drawing.Point(167, 88)
        Me.SixthTextBox.MaxLength = 4
        Me.SixthTextBox.Name = "SixthTextBox"
        Me.SixthTextBox.Size = New System.Drawing.Size(100, 21)
        Me.SixthTextBox.TabIndex = 3
        '
        'SeventhTextBox
        '
        Me.SeventhTextBox.Location = New System.Drawing.Point(167, 58)
        Me.SeventhTextBox.MaxLength = 4
        Me.SeventhTextBox.Name = "SeventhTextBox"
        Me.SeventhTextBox.Size = New System.Drawing.Size(100, 21)
        Me.SeventhTextBox.TabIndex = 2
        '
        'EighthTextBox
        '
        Me.EighthTextBox.Location = New System.Drawing.Point(167, 28)
        Me.EighthTextBox.MaxLength = 4
        Me.EighthTextBox.Name = "EighthTextBox"
        Me.EighthTextBox.Size = New System.Drawing.Size(100, 21)
        Me.EighthTextBox.TabIndex = 1
        '
        'EighthLabel
        '
        Me.EighthLabel.Location = New System.Drawing.Point(5, 150)
        Me.EighthLabel.Name = "EighthLabel"
        Me.EighthLabel.Size = New System.Drawing.Size(158, 17)
        Me.EighthLabel.TabIndex = 21
        Me.EighthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NinthLabel
        '
        Me.NinthLabel.Location = New System.Drawing.Point(5, 120)
        Me.NinthLabel.Name = "NinthLabel"
        Me.NinthLabel.Size = New System.Drawing.Size(158, 17)
        Me.NinthLabel.TabIndex = 20
        Me.NinthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TenthLabel
        '
        Me.TenthLabel.Location = New System.Drawing.Point(5, 90)
        Me.TenthLabel.Name = "TenthLabel"
        Me.TenthLabel.Size = New System.Drawing.Size(158, 17)
        Me.TenthLabel.TabIndex = 19
        Me.TenthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EleventhLabel
        '
        Me.EleventhLabel.Location = New System.Drawing.Point(5, 60)
        Me.EleventhLabel.Name = "EleventhLabel"
        Me.EleventhLabel.Size = New System.Drawing.Size(158, 17)
        Me.EleventhLabel.TabIndex = 18
        Me.EleventhLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(5, 30)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(158, 17)
        Me.HeaderLabel.TabIndex = 17
        Me.HeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox
        '
        Me.CheckBox.Location = New System.Drawing.Point(192, 260)
        Me.CheckBox.Name = "CheckBox"
        Me.CheckBox.Size = New System.Drawing.Size(291, 24)
        Me.CheckBox.TabIndex = 2
        Me.CheckBox.Text = ""
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.Location = New System.Drawing.Point(82, 38)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.Size = New System.Drawing.Size(104, 15)
        Me.FirstLabel.TabIndex = 6
        Me.FirstLabel.Text = "Código del Producto:"
        '
        'FirstTextBox
        '
        Me.FirstTextBox.Location = New System.Drawing.Point(192, 36)
        Me.FirstTextBox.MaxLength = 50
        Me.FirstTextBox.Name = "FirstTextBox"
        Me.FirstTextBox.Size = New System.Drawing.Size(411, 21)
        Me.FirstTextBox.TabIndex = 0
        '
        'FirstContextMenu
        '
        Me.FirstContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FirstMenuItem, Me.SecondMenuItem, Me.ThirdMenuItem, Me.FourthMenuItem})
        '
        'FirstMenuItem
        '
        Me.FirstMenuItem.Index = 0
        Me.FirstMenuItem.Text = "Eliminar Imagen"
        '
        'SecondMenuItem
        '
        Me.SecondMenuItem.Index = 1
        Me.SecondMenuItem.Text = "Modificar Imagen"
        '
        'ThirdMenuItem
        '
        Me.ThirdMenuItem.Index = 2
        Me.ThirdMenuItem.Text = "-"
        '
        'FourthMenuItem
        '
        Me.FourthMenuItem.Index = 3
        Me.FourthMenuItem.Text = "Eliminar Precio"
        '
        'SecondContextMenu
        '
        Me.SecondContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FifthMenuItem, Me.SixthMenuItem})
        '
        'FifthMenuItem
        '
        Me.FifthMenuItem.Index = 0
        Me.FifthMenuItem.Text = "Ver solo precios vigentes"
        '
        'SixthMenuItem
        '
        Me.SixthMenuItem.Index = 1
        Me.SixthMenuItem.Text = "Ver todos los precios"
        '
        'FirstPanel
        '
        Me.FirstPanel.Controls.Add(Me.SecondGroupBox)
        Me.FirstPanel.Controls.Add(Me.ThirdGroupBox)
        Me.FirstPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FirstPanel.Location = New System.Drawing.Point(0, 32)
        Me.FirstPanel.Name = "FirstPanel"
        Me.FirstPanel.Size = New System.Drawing.Size(774, 512)
        Me.FirstPanel.TabIndex = 7
        '
        'SecondGroupBox
        '
        Me.SecondGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondGroupBox.Controls.Add(Me.SeventhLabel)
        Me.SecondGroupBox.Controls.Add(Me.ThirdButton)
        Me.SecondGroupBox.Controls.Add(Me.FourthButton)
        Me.SecondGroupBox.Controls.Add(Me.FifthButton)
        Me.SecondGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SecondGroupBox.Location = New System.Drawing.Point(14, 450)
        Me.SecondGroupBox.Name = "SecondGroupBox"
        Me.SecondGroupBox.Size = New System.Drawing.Size(752, 56)
        Me.SecondGroupBox.TabIndex = 7
        Me.SecondGroupBox.TabStop = False
        '
        'SeventhLabel
        '
        Me.SeventhLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeventhLabel.Location = New System.Drawing.Point(8, 18)
        Me.SeventhLabel.Name = "SeventhLabel"
        Me.SeventhLabel.Size = New System.Drawing.Size(394, 32)
        Me.SeventhLabel.TabIndex = 4
        '
        'ThirdButton
        '
        Me.ThirdButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdButton.Image = CType(resources.GetObject("ThirdButton.Image"), System.Drawing.Image)
        Me.ThirdButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ThirdButton.Location = New System.Drawing.Point(528, 16)
        Me.ThirdButton.Name = "ThirdButton"
        Me.ThirdButton.Size = New System.Drawing.Size(104, 32)
        Me.ThirdButton.TabIndex = 1
        Me.ThirdButton.Text = "&Modificar"
        '
        'FourthButton
        '
        Me.FourthButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourthButton.Enabled = False
        Me.FourthButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthButton.Image = CType(resources.GetObject("FourthButton.Image"), System.Drawing.Image)
        Me.FourthButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FourthButton.Location = New System.Drawing.Point(416, 16)
        Me.FourthButton.Name = "FourthButton"
        Me.FourthButton.Size = New System.Drawing.Size(104, 32)
        Me.FourthButton.TabIndex = 0
        Me.FourthButton.Text = "&Eliminar"
        '
        'FifthButton
        '
        Me.FifthButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FifthButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FifthButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthButton.Image = CType(resources.GetObject("FifthButton.Image"), System.Drawing.Image)
        Me.FifthButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FifthButton.Location = New System.Drawing.Point(640, 16)
        Me.FifthButton.Name = "FifthButton"
        Me.FifthButton.Size = New System.Drawing.Size(104, 32)
        Me.FifthButton.TabIndex = 2
        Me.FifthButton.Text = "&Nuevo"
        '
        'ThirdGroupBox
        '
        Me.ThirdGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdGroupBox.Controls.Add(Me.FourthGroupBox)
        Me.ThirdGroupBox.Controls.Add(Me.SecondPanel)
        Me.ThirdGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ThirdGroupBox.Location = New System.Drawing.Point(8, 0)
        Me.ThirdGroupBox.Name = "ThirdGroupBox"
        Me.ThirdGroupBox.Size = New System.Drawing.Size(758, 448)
        Me.ThirdGroupBox.TabIndex = 6
        Me.ThirdGroupBox.TabStop = False
        '
        'FourthGroupBox
        '
        Me.FourthGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.FourthGroupBox.Controls.Add(Me.OptionCheck)
        Me.FourthGroupBox.Controls.Add(Me.SecondGroup)
        Me.FourthGroupBox.Controls.Add(Me.FifthGroupBox)
        Me.FourthGroupBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthGroupBox.Location = New System.Drawing.Point(13, 75)
        Me.FourthGroupBox.Name = "FourthGroupBox"
        Me.FourthGroupBox.Size = New System.Drawing.Size(732, 369)
        Me.FourthGroupBox.TabIndex = 20
        Me.FourthGroupBox.TabStop = False
        Me.FourthGroupBox.Text = "Datos del Precio a Modificar"
        '
        'OptionCheck
        '
        Me.OptionCheck.Enabled = False
        Me.OptionCheck.Location = New System.Drawing.Point(138, 118)
        Me.OptionCheck.Name = "OptionCheck"
        Me.OptionCheck.Size = New System.Drawing.Size(456, 24)
        Me.OptionCheck.TabIndex = 3
        Me.OptionCheck.Text = ""
        '
        'SecondGroup
        '
        Me.SecondGroup.Controls.Add(Me.FirstInput)
        Me.SecondGroup.Controls.Add(Me.SecondLabel)
        Me.SecondGroup.Controls.Add(Me.SecondInput)
        Me.SecondGroup.Controls.Add(Me.StatusLabel)
        Me.SecondGroup.Controls.Add(Me.SecondOption)
        Me.SecondGroup.Controls.Add(Me.FirstOption)
        Me.SecondGroup.Location = New System.Drawing.Point(12, 24)
        Me.SecondGroup.Name = "SecondGroup"
        Me.SecondGroup.Size = New System.Drawing.Size(706, 82)
        Me.SecondGroup.TabIndex = 2
        Me.SecondGroup.TabStop = False
        Me.SecondGroup.Text = ""
        '
        'FirstInput
        '
        Me.FirstInput.Location = New System.Drawing.Point(396, 52)
        Me.FirstInput.MaxLength = 50
        Me.FirstInput.Name = "FirstInput"
        Me.FirstInput.Size = New System.Drawing.Size(297, 21)
        Me.FirstInput.TabIndex = 12
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Location = New System.Drawing.Point(284, 54)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Size = New System.Drawing.Size(108, 15)
        Me.SecondLabel.TabIndex = 14
        Me.SecondLabel.Text = ""
        Me.SecondLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SecondInput
        '
        Me.SecondInput.Location = New System.Drawing.Point(396, 25)
        Me.SecondInput.MaxLength = 20
        Me.SecondInput.Name = "SecondInput"
        Me.SecondInput.Size = New System.Drawing.Size(297, 21)
        Me.SecondInput.TabIndex = 11
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(237, 27)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(150, 15)
        Me.StatusLabel.TabIndex = 13
        Me.StatusLabel.Text = ""
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SecondOption
        '
        Me.SecondOption.Location = New System.Drawing.Point(20, 50)
        Me.SecondOption.Name = "SecondOption"
        Me.SecondOption.Size = New System.Drawing.Size(189, 24)
        Me.SecondOption.TabIndex = 1
        Me.SecondOption.Text = "El producto no tiene lote"
        '
        'FirstOption
        '
        Me.FirstOption.Checked = True
        Me.FirstOption.Location = New System.Drawing.Point(20, 23)
        Me.FirstOption.Name = "FirstOption"
        Me.FirstOption.Size = New System.Drawing.Size(158, 24)
        Me.FirstOption.TabIndex = 0
        Me.FirstOption.TabStop = True
        Me.FirstOption.Text = "El producto tiene lote"
        '
        'FifthGroupBox
        '
        Me.FifthGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.FifthGroupBox.Controls.Add(Me.OkButton)
        Me.FifthGroupBox.Controls.Add(Me.FifthLabel)
        Me.FifthGroupBox.Controls.Add(Me.ThirdTextBox)
        Me.FifthGroupBox.Controls.Add(Me.SeventhButton)
        Me.FifthGroupBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthGroupBox.Location = New System.Drawing.Point(6, 174)
        Me.FifthGroupBox.Name = "FifthGroupBox"
        Me.FifthGroupBox.Size = New System.Drawing.Size(714, 100)
        Me.FifthGroupBox.TabIndex = 6
        Me.FifthGroupBox.TabStop = False
        Me.FifthGroupBox.Text = "Busqueda del Producto"
        '
        'OkButton
        '
        Me.OkButton.Enabled = False
        Me.OkButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(564, 56)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(92, 24)
        Me.OkButton.TabIndex = 8
        Me.OkButton.Text = "Código Precio:"
        '
        'FifthLabel
        '
        Me.FifthLabel.AutoSize = True
        Me.FifthLabel.Location = New System.Drawing.Point(90, 32)
        Me.FifthLabel.Name = "FifthLabel"
        Me.FifthLabel.Size = New System.Drawing.Size(53, 15)
        Me.FifthLabel.TabIndex = 6
        Me.FifthLabel.Text = "Nombre:"
        '
        'ThirdTextBox
        '
        Me.ThirdTextBox.Location = New System.Drawing.Point(149, 31)
        Me.ThirdTextBox.MaxLength = 250
        Me.ThirdTextBox.Name = "ThirdTextBox"
        Me.ThirdTextBox.Size = New System.Drawing.Size(411, 21)
        Me.ThirdTextBox.TabIndex = 0
        '
        'SeventhButton
        '
        Me.SeventhButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeventhButton.Location = New System.Drawing.Point(564, 29)
        Me.SeventhButton.Name = "SeventhButton"
        Me.SeventhButton.Size = New System.Drawing.Size(92, 24)
        Me.SeventhButton.TabIndex = 0
        Me.SeventhButton.Text = "Consultar"
        '
        'SecondPanel
        '
        Me.SecondPanel.BackColor = System.Drawing.Color.White
        Me.SecondPanel.Controls.Add(Me.ThirdLabel)
        Me.SecondPanel.Controls.Add(Me.FourthLabel)
        Me.SecondPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SecondPanel.Location = New System.Drawing.Point(3, 16)
        Me.SecondPanel.Name = "SecondPanel"
        Me.SecondPanel.Size = New System.Drawing.Size(752, 56)
        Me.SecondPanel.TabIndex = 19
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdLabel.Location = New System.Drawing.Point(8, 8)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.Size = New System.Drawing.Size(32, 48)
        Me.ThirdLabel.TabIndex = 17
        Me.ThirdLabel.Text = ""
        '
        'FourthLabel
        '
        Me.FourthLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthLabel.Location = New System.Drawing.Point(48, 24)
        Me.FourthLabel.Name = "FourthLabel"
        Me.FourthLabel.Size = New System.Drawing.Size(632, 24)
        Me.FourthLabel.TabIndex = 0
        Me.FourthLabel.Text = ""
        '
        'CancelButton1
        '
        Me.CancelButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton1.Image = CType(resources.GetObject("CancelButton1.Image"), System.Drawing.Image)
        Me.CancelButton1.Location = New System.Drawing.Point(306, 8)
        Me.CancelButton1.Name = "CancelButton1"
        Me.CancelButton1.Size = New System.Drawing.Size(55, 48)
        Me.CancelButton1.TabIndex = 5
        '
        'UtilityFormOa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(774, 544)
        Me.Controls.Add(Me.FooterPanel)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Controls.Add(Me.FirstPanel)
        Me.Controls.Add(Me.StatusPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.SourcePanel)
        Me.KeyPreview = True
        Me.Name = "UtilityFormOa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DRAVARIO"
        Me.SourcePanel.ResumeLayout(False)
        Me.StatusPanel.ResumeLayout(False)
        Me.OptionsGroup.ResumeLayout(False)
        Me.SourceGroup.ResumeLayout(False)
        Me.TargetPanel.ResumeLayout(False)
        Me.TargetGroup.ResumeLayout(False)
        Me.TargetGroup.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.ColumnsGroup.ResumeLayout(False)
        Me.PreviewGroup.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.FilterGroup.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.MappingGroup.ResumeLayout(False)
        Me.LogGroup.ResumeLayout(False)
        Me.SummaryGroup.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LogPanel.ResumeLayout(False)
        Me.ValidationGroup.ResumeLayout(False)
        CType(Me.SecondaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.DetailGroup.ResumeLayout(False)
        Me.OptionGroup.ResumeLayout(False)
        Me.OptionPanel.ResumeLayout(False)
        Me.MainGroupBox.ResumeLayout(False)
        Me.MainGroupBox.PerformLayout()
        Me.FirstGroup.ResumeLayout(False)
        Me.FirstGroup.PerformLayout()
        Me.FirstPanel.ResumeLayout(False)
        Me.SecondGroupBox.ResumeLayout(False)
        Me.ThirdGroupBox.ResumeLayout(False)
        Me.FourthGroupBox.ResumeLayout(False)
        Me.SecondGroup.ResumeLayout(False)
        Me.SecondGroup.PerformLayout()
        Me.FifthGroupBox.ResumeLayout(False)
        Me.FifthGroupBox.PerformLayout()
        Me.SecondPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
