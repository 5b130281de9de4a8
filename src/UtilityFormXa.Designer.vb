Partial Class UtilityFormXa

#Region "Windows Form Designer generated code "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UtilityFormXa))
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.DetailsGroup = New System.Windows.Forms.GroupBox()
        Me.DetailsHeaderPanel = New System.Windows.Forms.Panel()
        Me.HeaderIconLabel = New System.Windows.Forms.Label()
        Me.HeaderTextLabel = New System.Windows.Forms.Label()
        Me.GridGroup = New System.Windows.Forms.GroupBox()
        Me.BookGrid = New System.Windows.Forms.DataGrid()
        Me.TemplateCodeBox = New System.Windows.Forms.TextBox()
        Me.TemplateCodeLabel = New System.Windows.Forms.Label()
        Me.TemplateNameBox = New System.Windows.Forms.TextBox()
        Me.TemplateNameLabel = New System.Windows.Forms.Label()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.BookCodeBox = New System.Windows.Forms.TextBox()
        Me.ButtonGroup = New System.Windows.Forms.GroupBox()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.LoadButton = New System.Windows.Forms.Button()
        Me.EditButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SearchPanel = New System.Windows.Forms.Panel()
        Me.SearchGroup = New System.Windows.Forms.GroupBox()
        Me.SearchHeaderPanel = New System.Windows.Forms.Panel()
        Me.SearchIconLabel = New System.Windows.Forms.Label()
        Me.SearchTitleLabel = New System.Windows.Forms.Label()
        Me.SearchResultsGroup = New System.Windows.Forms.GroupBox()
        Me.SearchGrid = New System.Windows.Forms.DataGrid()
        Me.SearchTemplateBox = New System.Windows.Forms.TextBox()
        Me.GridCodeLabel = New System.Windows.Forms.Label()
        Me.SearchDescBox = New System.Windows.Forms.TextBox()
        Me.TemplateFieldLabel = New System.Windows.Forms.Label()
        Me.FieldNameLabel = New System.Windows.Forms.Label()
        Me.SearchCodeBox = New System.Windows.Forms.TextBox()
        Me.ResultsButtonGroup = New System.Windows.Forms.GroupBox()
        Me.ResultsHintLabel = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.EditorButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.HeaderPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.DetailsGroup.SuspendLayout()
        Me.DetailsHeaderPanel.SuspendLayout()
        Me.GridGroup.SuspendLayout()
        CType(Me.BookGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonGroup.SuspendLayout()
        Me.SearchPanel.SuspendLayout()
        Me.SearchGroup.SuspendLayout()
        Me.SearchHeaderPanel.SuspendLayout()
        Me.SearchResultsGroup.SuspendLayout()
        CType(Me.SearchGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ResultsButtonGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackgroundImage = CType(resources.GetObject("uc"), System.Drawing.Image)
        Me.HeaderPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(774, 32)
        Me.HeaderPanel.TabIndex = 9
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(772, 30)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "BOOK GENERATOR"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.DetailsGroup)
        Me.MainPanel.Controls.Add(Me.ButtonGroup)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 32)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(774, 512)
        Me.MainPanel.TabIndex = 13
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailsGroup.Controls.Add(Me.DetailsHeaderPanel)
        Me.DetailsGroup.Controls.Add(Me.GridGroup)
        Me.DetailsGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DetailsGroup.Location = New System.Drawing.Point(8, 0)
        Me.DetailsGroup.Name = "DetailsGroup"
        Me.DetailsGroup.Size = New System.Drawing.Size(758, 448)
        Me.DetailsGroup.TabIndex = 6
        Me.DetailsGroup.TabStop = False
        '
        'DetailsHeaderPanel
        '
        Me.DetailsHeaderPanel.BackColor = System.Drawing.Color.White
        Me.DetailsHeaderPanel.Controls.Add(Me.HeaderIconLabel)
        Me.DetailsHeaderPanel.Controls.Add(Me.HeaderTextLabel)
        Me.DetailsHeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DetailsHeaderPanel.Location = New System.Drawing.Point(3, 16)
        Me.DetailsHeaderPanel.Name = "DetailsHeaderPanel"
        Me.DetailsHeaderPanel.Size = New System.Drawing.Size(752, 56)
        Me.DetailsHeaderPanel.TabIndex = 19
        '
        'HeaderIconLabel
        '
        Me.HeaderIconLabel.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderIconLabel.Location = New System.Drawing.Point(8, 8)
        Me.HeaderIconLabel.Name = "HeaderIconLabel"
        Me.HeaderIconLabel.Size = New System.Drawing.Size(32, 48)
        Me.HeaderIconLabel.TabIndex = 17
        Me.HeaderIconLabel.Text = "1"
        '
        'HeaderTextLabel
        '
        Me.HeaderTextLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderTextLabel.Location = New System.Drawing.Point(48, 24)
        Me.HeaderTextLabel.Name = "HeaderTextLabel"
        Me.HeaderTextLabel.Size = New System.Drawing.Size(632, 24)
        Me.HeaderTextLabel.TabIndex = 0
        Me.HeaderTextLabel.Text = "Nuevo"
        '
        'GridGroup
        '
        Me.GridGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.GridGroup.Controls.Add(Me.BookGrid)
        Me.GridGroup.Controls.Add(Me.TemplateCodeBox)
        Me.GridGroup.Controls.Add(Me.TemplateCodeLabel)
        Me.GridGroup.Controls.Add(Me.TemplateNameBox)
        Me.GridGroup.Controls.Add(Me.TemplateNameLabel)
        Me.GridGroup.Controls.Add(Me.CodeLabel)
        Me.GridGroup.Controls.Add(Me.BookCodeBox)
        Me.GridGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridGroup.Location = New System.Drawing.Point(14, 86)
        Me.GridGroup.Name = "GridGroup"
        Me.GridGroup.Size = New System.Drawing.Size(732, 355)
        Me.GridGroup.TabIndex = 15
        Me.GridGroup.TabStop = False
        Me.GridGroup.Text = "Datos del Bloque"
        '
        'BookGrid
        '
        Me.BookGrid.CaptionVisible = False
        Me.BookGrid.DataMember = String.Empty
        Me.BookGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.BookGrid.Location = New System.Drawing.Point(11, 60)
        Me.BookGrid.Name = "BookGrid"
        Me.BookGrid.ReadOnly = True
        Me.BookGrid.Size = New System.Drawing.Size(711, 213)
        Me.BookGrid.TabIndex = 1
        '
        'TemplateCodeBox
        '
        Me.TemplateCodeBox.Location = New System.Drawing.Point(195, 282)
        Me.TemplateCodeBox.MaxLength = 30
        Me.TemplateCodeBox.Name = "TemplateCodeBox"
        Me.TemplateCodeBox.ReadOnly = True
        Me.TemplateCodeBox.Size = New System.Drawing.Size(411, 21)
        Me.TemplateCodeBox.TabIndex = 2
        '
        'TemplateCodeLabel
        '
        Me.TemplateCodeLabel.AutoSize = True
        Me.TemplateCodeLabel.Location = New System.Drawing.Point(97, 285)
        Me.TemplateCodeLabel.Name = "TemplateCodeLabel"
        Me.TemplateCodeLabel.Size = New System.Drawing.Size(89, 15)
        Me.TemplateCodeLabel.TabIndex = 9
        Me.TemplateCodeLabel.Text = "Descripcion One"
        '
        'TemplateNameBox
        '
        Me.TemplateNameBox.Location = New System.Drawing.Point(195, 309)
        Me.TemplateNameBox.MaxLength = 30
        Me.TemplateNameBox.Name = "TemplateNameBox"
        Me.TemplateNameBox.ReadOnly = True
        Me.TemplateNameBox.Size = New System.Drawing.Size(411, 21)
        Me.TemplateNameBox.TabIndex = 3
        '
        'TemplateNameLabel
        '
        Me.TemplateNameLabel.AutoSize = True
        Me.TemplateNameLabel.Location = New System.Drawing.Point(88, 312)
        Me.TemplateNameLabel.Name = "TemplateNameLabel"
        Me.TemplateNameLabel.Size = New System.Drawing.Size(97, 15)
        Me.TemplateNameLabel.TabIndex = 7
        Me.TemplateNameLabel.Text = "Descripcion Two"
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(137, 31)
        Me.CodeLabel.Name = "CodeLabel"
        Me.CodeLabel.Size = New System.Drawing.Size(39, 15)
        Me.CodeLabel.TabIndex = 6
        Me.CodeLabel.Text = "Bloque"
        '
        'BookCodeBox
        '
        Me.BookCodeBox.Location = New System.Drawing.Point(195, 30)
        Me.BookCodeBox.MaxLength = 50
        Me.BookCodeBox.Name = "BookCodeBox"
        Me.BookCodeBox.ReadOnly = True
        Me.BookCodeBox.Size = New System.Drawing.Size(411, 21)
        Me.BookCodeBox.TabIndex = 0
        '
        'ButtonGroup
        '
        Me.ButtonGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonGroup.Controls.Add(Me.HintLabel)
        Me.ButtonGroup.Controls.Add(Me.LoadButton)
        Me.ButtonGroup.Controls.Add(Me.EditButton)
        Me.ButtonGroup.Controls.Add(Me.CancelButton)
        Me.ButtonGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonGroup.Location = New System.Drawing.Point(14, 450)
        Me.ButtonGroup.Name = "ButtonGroup"
        Me.ButtonGroup.Size = New System.Drawing.Size(752, 56)
        Me.ButtonGroup.TabIndex = 7
        Me.ButtonGroup.TabStop = False
        '
        'HintLabel
        '
        Me.HintLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HintLabel.Location = New System.Drawing.Point(6, 20)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(398, 30)
        Me.HintLabel.TabIndex = 4
        Me.HintLabel.Text = "Transfiere el registro seleccionado a otro libro "
        '
        'LoadButton
        '
        Me.LoadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LoadButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadButton.Image = CType(resources.GetObject("aw"), System.Drawing.Image)
        Me.LoadButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LoadButton.Location = New System.Drawing.Point(528, 16)
        Me.LoadButton.Name = "LoadButton"
        Me.LoadButton.Size = New System.Drawing.Size(104, 32)
        Me.LoadButton.TabIndex = 1
        Me.LoadButton.Text = "Transferir"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Enabled = False
        Me.EditButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButton.Image = CType(resources.GetObject("bh"), System.Drawing.Image)
        Me.EditButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EditButton.Location = New System.Drawing.Point(416, 16)
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(104, 32)
        Me.EditButton.TabIndex = 0
        Me.EditButton.Text = "&Guardar"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Image = CType(resources.GetObject("bi"), System.Drawing.Image)
        Me.CancelButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancelButton.Location = New System.Drawing.Point(640, 16)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(104, 32)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Text = "&Cerrar"
        '
        'SearchPanel
        '
        Me.SearchPanel.Controls.Add(Me.SearchGroup)
        Me.SearchPanel.Controls.Add(Me.ResultsButtonGroup)
        Me.SearchPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchPanel.Location = New System.Drawing.Point(0, 32)
        Me.SearchPanel.Name = "SearchPanel"
        Me.SearchPanel.Size = New System.Drawing.Size(774, 512)
        Me.SearchPanel.TabIndex = 14
        '
        'SearchGroup
        '
        Me.SearchGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchGroup.Controls.Add(Me.SearchHeaderPanel)
        Me.SearchGroup.Controls.Add(Me.SearchResultsGroup)
        Me.SearchGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SearchGroup.Location = New System.Drawing.Point(8, 0)
        Me.SearchGroup.Name = "SearchGroup"
        Me.SearchGroup.Size = New System.Drawing.Size(758, 448)
        Me.SearchGroup.TabIndex = 6
        Me.SearchGroup.TabStop = False
        '
        'SearchHeaderPanel
        '
        Me.SearchHeaderPanel.BackColor = System.Drawing.Color.White
        Me.SearchHeaderPanel.Controls.Add(Me.SearchIconLabel)
        Me.SearchHeaderPanel.Controls.Add(Me.SearchTitleLabel)
        Me.SearchHeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SearchHeaderPanel.Location = New System.Drawing.Point(3, 16)
        Me.SearchHeaderPanel.Name = "SearchHeaderPanel"
        Me.SearchHeaderPanel.Size = New System.Drawing.Size(752, 56)
        Me.SearchHeaderPanel.TabIndex = 19
        '
        'SearchIconLabel
        '
        Me.SearchIconLabel.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchIconLabel.Location = New System.Drawing.Point(8, 8)
        Me.SearchIconLabel.Name = "SearchIconLabel"
        Me.SearchIconLabel.Size = New System.Drawing.Size(32, 48)
        Me.SearchIconLabel.TabIndex = 17
        Me.SearchIconLabel.Text = ""
        '
        'SearchTitleLabel
        '
        Me.SearchTitleLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchTitleLabel.Location = New System.Drawing.Point(48, 24)
        Me.SearchTitleLabel.Name = "SearchTitleLabel"
        Me.SearchTitleLabel.Size = New System.Drawing.Size(632, 24)
        Me.SearchTitleLabel.TabIndex = 0
        Me.SearchTitleLabel.Text = ""
        '
        'SearchResultsGroup
        '
        Me.SearchResultsGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.SearchResultsGroup.Controls.Add(Me.SearchGrid)
        Me.SearchResultsGroup.Controls.Add(Me.SearchTemplateBox)
        Me.SearchResultsGroup.Controls.Add(Me.GridCodeLabel)
        Me.SearchResultsGroup.Controls.Add(Me.SearchDescBox)
        Me.SearchResultsGroup.Controls.Add(Me.TemplateFieldLabel)
        Me.SearchResultsGroup.Controls.Add(Me.FieldNameLabel)
        Me.SearchResultsGroup.Controls.Add(Me.SearchCodeBox)
        Me.SearchResultsGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchResultsGroup.Location = New System.Drawing.Point(14, 86)
        Me.SearchResultsGroup.Name = "SearchResultsGroup"
        Me.SearchResultsGroup.Size = New System.Drawing.Size(732, 355)
        Me.SearchResultsGroup.TabIndex = 15
        Me.SearchResultsGroup.TabStop = False
        Me.SearchResultsGroup.Text = ""
        '
        'SearchGrid
        '
        Me.SearchGrid.CaptionVisible = False
        Me.SearchGrid.DataMember = String.Empty
        Me.SearchGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.SearchGrid.Location = New System.Drawing.Point(11, 60)
        Me.SearchGrid.Name = "SearchGrid"
        Me.SearchGrid.ReadOnly = True
        Me.SearchGrid.Size = New System.Drawing.Size(711, 213)
        Me.SearchGrid.TabIndex = 1
        '
        'SearchTemplateBox
        '
        Me.SearchTemplateBox.Location = New System.Drawing.Point(195, 282)
        Me.SearchTemplateBox.MaxLength = 30
        Me.SearchTemplateBox.Name = "SearchTemplateBox"
        Me.SearchTemplateBox.ReadOnly = True
        Me.SearchTemplateBox.Size = New System.Drawing.Size(411, 21)
        Me.SearchTemplateBox.TabIndex = 2
        '
        'GridCodeLabel
        '
        Me.GridCodeLabel.AutoSize = True
        Me.GridCodeLabel.Location = New System.Drawing.Point(97, 285)
        Me.GridCodeLabel.Name = "GridCodeLabel"
        Me.GridCodeLabel.Size = New System.Drawing.Size(89, 15)
        Me.GridCodeLabel.TabIndex = 9
        Me.GridCodeLabel.Text = "Descripcion One"
        '
        'SearchDescBox
        '
        Me.SearchDescBox.Location = New System.Drawing.Point(195, 309)
        Me.SearchDescBox.MaxLength = 30
        Me.SearchDescBox.Name = "SearchDescBox"
        Me.SearchDescBox.ReadOnly = True
        Me.SearchDescBox.Size = New System.Drawing.Size(411, 21)
        Me.SearchDescBox.TabIndex = 3
        '
        'TemplateFieldLabel
        '
        Me.TemplateFieldLabel.AutoSize = True
        Me.TemplateFieldLabel.Location = New System.Drawing.Point(68, 312)
        Me.TemplateFieldLabel.Name = "TemplateFieldLabel"
        Me.TemplateFieldLabel.Size = New System.Drawing.Size(119, 15)
        Me.TemplateFieldLabel.TabIndex = 7
        Me.TemplateFieldLabel.Text = ""
        '
        'FieldNameLabel
        '
        Me.FieldNameLabel.AutoSize = True
        Me.FieldNameLabel.Location = New System.Drawing.Point(137, 31)
        Me.FieldNameLabel.Name = "FieldNameLabel"
        Me.FieldNameLabel.Size = New System.Drawing.Size(39, 15)
        Me.FieldNameLabel.TabIndex = 6
        Me.FieldNameLabel.Text = "Bloque"
        '
        'SearchCodeBox
        '
        Me.SearchCodeBox.Location = New System.Drawing.Point(195, 30)
        Me.SearchCodeBox.MaxLength = 50
        Me.SearchCodeBox.Name = "SearchCodeBox"
        Me.SearchCodeBox.ReadOnly = True
        Me.SearchCodeBox.Size = New System.Drawing.Size(411, 21)
        Me.SearchCodeBox.TabIndex = 0
        '
        'ResultsButtonGroup
        '
        Me.ResultsButtonGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResultsButtonGroup.Controls.Add(Me.HelpButton)
        Me.ResultsButtonGroup.Controls.Add(Me.ResultsHintLabel)
        Me.ResultsButtonGroup.Controls.Add(Me.SaveButton)
        Me.ResultsButtonGroup.Controls.Add(Me.EditorButton)
        Me.ResultsButtonGroup.Controls.Add(Me.CloseButton)
        Me.ResultsButtonGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ResultsButtonGroup.Location = New System.Drawing.Point(14, 450)
        Me.ResultsButtonGroup.Name = "ResultsButtonGroup"
        Me.ResultsButtonGroup.Size = New System.Drawing.Size(752, 56)
        Me.ResultsButtonGroup.TabIndex = 7
        Me.ResultsButtonGroup.TabStop = False
        '
        'ResultsHintLabel
        '
        Me.ResultsHintLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResultsHintLabel.Location = New System.Drawing.Point(6, 20)
        Me.ResultsHintLabel.Name = "ResultsHintLabel"
        Me.ResultsHintLabel.Size = New System.Drawing.Size(337, 30)
        Me.ResultsHintLabel.TabIndex = 4
        Me.ResultsHintLabel.Text = "Transfiere el registro seleccionado a otro libro "
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Image = CType(resources.GetObject("bj"), System.Drawing.Image)
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.Location = New System.Drawing.Point(528, 16)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(104, 32)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "Transferir"
        '
        'EditorButton
        '
        Me.EditorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditorButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditorButton.Image = CType(resources.GetObject("bh"), System.Drawing.Image)
        Me.EditorButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EditorButton.Location = New System.Drawing.Point(416, 16)
        Me.EditorButton.Name = "EditorButton"
        Me.EditorButton.Size = New System.Drawing.Size(104, 32)
        Me.EditorButton.TabIndex = 0
        Me.EditorButton.Text = "&Guardar"
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.Image = CType(resources.GetObject("bk"), System.Drawing.Image)
        Me.CloseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseButton.Location = New System.Drawing.Point(640, 16)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(104, 32)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Text = "&Cerrar"
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.Image = CType(resources.GetObject("bl"), System.Drawing.Image)
        Me.HelpButton.Location = New System.Drawing.Point(349, 8)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(55, 48)
        Me.HelpButton.TabIndex = 15
        '
        'UtilityFormXa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(774, 544)
        Me.Controls.Add(Me.SearchPanel)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.KeyPreview = True
        Me.Name = "UtilityFormXa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eBOOK"
        Me.HeaderPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsHeaderPanel.ResumeLayout(False)
        Me.GridGroup.ResumeLayout(False)
        Me.GridGroup.PerformLayout()
        CType(Me.BookGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonGroup.ResumeLayout(False)
        Me.SearchPanel.ResumeLayout(False)
        Me.SearchGroup.ResumeLayout(False)
        Me.SearchHeaderPanel.ResumeLayout(False)
        Me.SearchResultsGroup.ResumeLayout(False)
        Me.SearchResultsGroup.PerformLayout()
        CType(Me.SearchGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResultsButtonGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DetailsHeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderIconLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderTextLabel As System.Windows.Forms.Label
    Friend WithEvents GridGroup As System.Windows.Forms.GroupBox
    Friend WithEvents BookGrid As System.Windows.Forms.DataGrid
    Friend WithEvents TemplateCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents TemplateCodeLabel As System.Windows.Forms.Label
    Friend WithEvents TemplateNameBox As System.Windows.Forms.TextBox
    Friend WithEvents TemplateNameLabel As System.Windows.Forms.Label
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents BookCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents SearchPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SearchHeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchIconLabel As System.Windows.Forms.Label
    Friend WithEvents SearchTitleLabel As System.Windows.Forms.Label
    Friend WithEvents SearchResultsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents GridCodeLabel As System.Windows.Forms.Label
    Friend WithEvents TemplateFieldLabel As System.Windows.Forms.Label
    Friend WithEvents FieldNameLabel As System.Windows.Forms.Label
    Friend WithEvents ResultsButtonGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ResultsHintLabel As System.Windows.Forms.Label
    Friend WithEvents LoadButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents SearchCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchTemplateBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchDescBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents EditorButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents SearchGrid As System.Windows.Forms.DataGrid

End Class
