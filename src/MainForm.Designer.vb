Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'Dispose override element protects to use clear up these processes. 
    Protected Overrides Sub Dispose(ByVal disposing as Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents EntryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PageList As System.Windows.Forms.ListBox
    Friend WithEvents LabelUrl As System.Windows.Forms.Label
    Friend WithEvents LabelPassword As System.Windows.Forms.Label
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents LabelSummary As System.Windows.Forms.Label
    Friend WithEvents LabelSearch As System.Windows.Forms.Label
    Friend WithEvents ButtonGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button

    Public WithEvents ComboBoxStatus As System.Windows.Forms.ComboBox
    Public WithEvents TextBoxSummary As System.Windows.Forms.TextBox
    Public WithEvents TextBoxTitle As System.Windows.Forms.TextBox
    Public WithEvents TextBoxUrl As System.Windows.Forms.TextBox
    Public WithEvents TextBoxPassword As System.Windows.Forms.TextBox
    Public WithEvents TextBoxSearch As System.Windows.Forms.TextBox

#Region " Component Designer generated code "

    'InitializeComponent initializes component elements.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        EntryGroup = New System.Windows.Forms.GroupBox()
        PageList = New System.Windows.Forms.ListBox()
        ComboBoxStatus = New System.Windows.Forms.ComboBox()
        TextBoxSummary = New System.Windows.Forms.TextBox()
        LabelUrl = New System.Windows.Forms.Label()
        LabelPassword = New System.Windows.Forms.Label()
        LabelTitle = New System.Windows.Forms.Label()
        LabelSummary = New System.Windows.Forms.Label()
        TextBoxTitle = New System.Windows.Forms.TextBox()
        TextBoxUrl = New System.Windows.Forms.TextBox()
        TextBoxPassword = New System.Windows.Forms.TextBox()
        LabelSearch = New System.Windows.Forms.Label()
        TextBoxSearch = New System.Windows.Forms.TextBox()
        ButtonGroup = New System.Windows.Forms.GroupBox()
        ButtonClose = New System.Windows.Forms.Button()
        ButtonSave = New System.Windows.Forms.Button()
        EntryGroup.SuspendLayout()
        ButtonGroup.SuspendLayout()
        SuspendLayout()
        'Size and position of the EntryGroup element is defined.
        EntryGroup.Controls.Add(PageList)
        EntryGroup.Controls.Add(ComboBoxStatus)
        EntryGroup.Controls.Add(TextBoxSummary)
        EntryGroup.Controls.Add(LabelUrl)
        EntryGroup.Controls.Add(LabelPassword)
        EntryGroup.Controls.Add(LabelTitle)
        EntryGroup.Controls.Add(LabelSummary)
        EntryGroup.Controls.Add(TextBoxTitle)
        EntryGroup.Controls.Add(TextBoxUrl)
        EntryGroup.Controls.Add(TextBoxPassword)
        EntryGroup.Controls.Add(LabelSearch)
        EntryGroup.Controls.Add(TextBoxSearch)
        EntryGroup.Location = (New System.Drawing.Point(8, 0))
        EntryGroup.Name = StringResolver.Resolve(743556999)
        EntryGroup.Size = (New System.Drawing.Size(424, 221))
        EntryGroup.TabIndex = 17
        EntryGroup.TabStop = False
        'Size and position of the PageList element is defined.
        PageList.Location = (New System.Drawing.Point(8, 13))
        PageList.Name = StringResolver.Resolve(743557015)
        PageList.Size = (New System.Drawing.Size(152, 199))
        PageList.TabIndex = 0
        'Size and position of the ComboBoxStatus element is defined.
        ComboBoxStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBoxStatus.Enabled = False
        ComboBoxStatus.Items.AddRange(New Object(){StringResolver.Resolve(743557055), StringResolver.Resolve(743557045), StringResolver.Resolve(743556680), StringResolver.Resolve(743556697)})
        ComboBoxStatus.Location = (New System.Drawing.Point(168, 184))
        ComboBoxStatus.Name = StringResolver.Resolve(743556716)
        ComboBoxStatus.Size = (New System.Drawing.Size(120, 21))
        ComboBoxStatus.TabIndex = 9
        'Size and position of the TextBoxSummary element is defined.
        TextBoxSummary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBoxSummary.Enabled = False
        TextBoxSummary.Location = (New System.Drawing.Point(168, 112))
        TextBoxSummary.Name = StringResolver.Resolve(743556732)
        TextBoxSummary.Size = (New System.Drawing.Size(120, 20))
        TextBoxSummary.TabIndex = 3
        TextBoxSummary.Text = String.Empty
        'Size and position of the LabelUrl element is defined.
        LabelUrl.Location = (New System.Drawing.Point(168, 56))
        LabelUrl.Name = StringResolver.Resolve(743556619)
        LabelUrl.Size = (New System.Drawing.Size(100, 16))
        LabelUrl.TabIndex = 14
        LabelUrl.Text = StringResolver.Resolve(743545578)
        'Size and position of the LabelPassword element is defined.
        LabelPassword.Location = (New System.Drawing.Point(168, 136))
        LabelPassword.Name = StringResolver.Resolve(743556632)
        LabelPassword.Size = (New System.Drawing.Size(72, 16))
        LabelPassword.TabIndex = 18
        LabelPassword.Text = StringResolver.Resolve(743556646)
        'Size and position of the LabelTitle element is defined.
        LabelTitle.Location = (New System.Drawing.Point(168, 16))
        LabelTitle.Name = StringResolver.Resolve(743556660)
        LabelTitle.Size = (New System.Drawing.Size(56, 16))
        LabelTitle.TabIndex = 12
        LabelTitle.Text = StringResolver.Resolve(743545750)
        'Size and position of the LabelSummary element is defined.
        LabelSummary.Location = (New System.Drawing.Point(168, 96))
        LabelSummary.Name = StringResolver.Resolve(743556804)
        LabelSummary.Size = (New System.Drawing.Size(56, 16))
        LabelSummary.TabIndex = 16
        LabelSummary.Text = StringResolver.Resolve(743546048)
        'Size and position of the TextBoxTitle element is defined.
        TextBoxTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBoxTitle.Enabled = False
        TextBoxTitle.Location = (New System.Drawing.Point(168, 32))
        TextBoxTitle.Name = StringResolver.Resolve(743543996)
        TextBoxTitle.Size = (New System.Drawing.Size(120, 20))
        TextBoxTitle.TabIndex = 1
        TextBoxTitle.Text = String.Empty
        'Size and position of the TextBoxUrl element is defined.
        TextBoxUrl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBoxUrl.Enabled = False
        TextBoxUrl.Location = (New System.Drawing.Point(168, 72))
        TextBoxUrl.Name = StringResolver.Resolve(743556819)
        TextBoxUrl.Size = (New System.Drawing.Size(120, 20))
        TextBoxUrl.TabIndex = 2
        TextBoxUrl.Text = String.Empty
        'Size and position of the TextBoxPassword element is defined.
        TextBoxPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBoxPassword.Enabled = False
        TextBoxPassword.Location = (New System.Drawing.Point(168, 152))
        TextBoxPassword.Name = StringResolver.Resolve(743545674)
        TextBoxPassword.PasswordChar = "*"c
        TextBoxPassword.Size = (New System.Drawing.Size(120, 20))
        TextBoxPassword.TabIndex = 4
        TextBoxPassword.Text = String.Empty
        'Size and position of the LabelSearch element is defined.
        LabelSearch.Location = (New System.Drawing.Point(296, 16))
        LabelSearch.Name = StringResolver.Resolve(743556832)
        LabelSearch.Size = (New System.Drawing.Size(40, 16))
        LabelSearch.TabIndex = 0
        LabelSearch.Text = StringResolver.Resolve(743556849)
        'Size and position of the TextBoxSearch element is defined.
        TextBoxSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBoxSearch.Location = (New System.Drawing.Point(296, 32))
        TextBoxSearch.Name = StringResolver.Resolve(743556740)
        TextBoxSearch.Size = (New System.Drawing.Size(120, 20))
        TextBoxSearch.TabIndex = 5
        TextBoxSearch.Text = String.Empty
        'Size and position of the ButtonGroup element is defined.
        ButtonGroup.Controls.Add(ButtonClose)
        ButtonGroup.Controls.Add(ButtonSave)
        ButtonGroup.Location = (New System.Drawing.Point(8, 224))
        ButtonGroup.Name = StringResolver.Resolve(743556757)
        ButtonGroup.Size = (New System.Drawing.Size(424, 48))
        ButtonGroup.TabIndex = 18
        ButtonGroup.TabStop = False
        'Size and position of the ButtonClose element is defined.
        ButtonClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        ButtonClose.Location = (New System.Drawing.Point(352, 16))
        ButtonClose.Name = StringResolver.Resolve(743556773)
        ButtonClose.Size = (New System.Drawing.Size(64, 24))
        ButtonClose.TabIndex = 1
        ButtonClose.Text = StringResolver.Resolve(743556787)
        'Size and position of the ButtonSave element is defined.
        ButtonSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        ButtonSave.Location = (New System.Drawing.Point(288, 16))
        ButtonSave.Name = StringResolver.Resolve(743556420)
        ButtonSave.Size = (New System.Drawing.Size(64, 24))
        ButtonSave.TabIndex = 0
        ButtonSave.Text = StringResolver.Resolve(743556435)
        'Size of the form is defined.
        AutoScaleBaseSize = (New System.Drawing.Size(5, 13))
        ClientSize = (New System.Drawing.Size(442, 280))
        Controls.Add(ButtonGroup)
        Controls.Add(EntryGroup)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Name = StringResolver.Resolve(743556453)
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = StringResolver.Resolve(743556470)
        EntryGroup.ResumeLayout(False)
        ButtonGroup.ResumeLayout(False)
        ResumeLayout(False)

    End Sub

#End Region

End Class
