Partial Class UtilityFormWa
    Inherits LORVAVEX.MINETRA.WinForms.eBookGeneralRibbonForm

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer = Nothing

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows Form Designer generated code"

    Friend WithEvents ClientPanel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstMessageData As System.Windows.Forms.ListBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents GroupControl13 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl14 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ClientPanel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnEBR010WeekStep1 As System.Windows.Forms.Button
    Friend WithEvents btnEBR010WeekStep2 As System.Windows.Forms.Button
    Friend WithEvents lstMessageData2 As System.Windows.Forms.ListBox
    Friend WithEvents GroupControl12 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UtilityFormWa))
        Me.ClientPanel1 = New System.Windows.Forms.Panel()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lstMessageData = New System.Windows.Forms.ListBox()
        Me.ClientPanel2 = New System.Windows.Forms.Panel()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.btnEBR010WeekStep2 = New System.Windows.Forms.Button()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.btnEBR010WeekStep1 = New System.Windows.Forms.Button()
        Me.lstMessageData2 = New System.Windows.Forms.ListBox()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl13.SuspendLayout()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl14.SuspendLayout()
        Me.ClientPanel2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Size = New System.Drawing.Size(782, 49)
        '
        'ClientPanel
        '
        Me.ClientPanel.Controls.Add(Me.ClientPanel2)
        Me.ClientPanel.Location = New System.Drawing.Point(0, 49)
        Me.ClientPanel.Size = New System.Drawing.Size(782, 466)
        '
        'GeneralSmallImageCollection
        '
        Me.GeneralSmallImageCollection.ImageStream = CType(resources.GetObject("GeneralSmallImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.GeneralSmallImageCollection.Images.SetKeyName(0, "New_File_16x16.ico")
        Me.GeneralSmallImageCollection.Images.SetKeyName(1, "Open_File_16x16.ico")
        Me.GeneralSmallImageCollection.Images.SetKeyName(2, "Save_File_16x16.ico")
        Me.GeneralSmallImageCollection.Images.SetKeyName(3, "Maintain_File_16x16.ico")
        '
        'ClientPanel1
        '
        Me.ClientPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClientPanel1.Controls.Add(Me.GroupControl1)
        Me.ClientPanel1.Controls.Add(Me.GroupControl14)
        Me.ClientPanel1.Controls.Add(Me.lstMessageData)
        Me.ClientPanel1.Location = New System.Drawing.Point(8, 52)
        Me.ClientPanel1.Name = "ClientPanel1"
        Me.ClientPanel1.Size = New System.Drawing.Size(766, 470)
        Me.ClientPanel1.TabIndex = 59
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.GroupControl5)
        Me.GroupControl1.Controls.Add(Me.GroupControl4)
        Me.GroupControl1.Controls.Add(Me.GroupControl13)
        Me.GroupControl1.Location = New System.Drawing.Point(0, 43)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(766, 354)
        Me.GroupControl1.TabIndex = 66
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.btnCancel)
        Me.GroupControl5.Location = New System.Drawing.Point(120, 267)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(552, 121)
        Me.GroupControl5.TabIndex = 9
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(8, 17)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(536, 95)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.btnHelp)
        Me.GroupControl4.Location = New System.Drawing.Point(120, 146)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(552, 121)
        Me.GroupControl4.TabIndex = 8
        '
        'btnHelp
        '
        Me.btnHelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Location = New System.Drawing.Point(8, 17)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(536, 95)
        Me.btnHelp.TabIndex = 4
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'GroupControl13
        '
        Me.GroupControl13.Controls.Add(Me.btnOk)
        Me.GroupControl13.Location = New System.Drawing.Point(120, 26)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(552, 120)
        Me.GroupControl13.TabIndex = 7
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(8, 17)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(536, 95)
        Me.btnOk.TabIndex = 0
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'GroupControl14
        '
        Me.GroupControl14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl14.Controls.Add(Me.btnApply)
        Me.GroupControl14.Location = New System.Drawing.Point(0, 397)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(760, 61)
        Me.GroupControl14.TabIndex = 43
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnApply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApply.Location = New System.Drawing.Point(648, 17)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(104, 35)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "Close"
        '
        'lstMessageData
        '
        Me.lstMessageData.Items.AddRange(New Object() {"", resources.GetString("lstMessageData.Items3"), resources.GetString("lstMessageData.Items4"), "", "", "                IRs, IARs, DARs, SDARs, TARs", "", "", "", "", "NO WORK ORDERING", "", "                        REQUISITIONS", "NO WORK ORDERING"})
        Me.lstMessageData.Location = New System.Drawing.Point(8, 474)
        Me.lstMessageData.Name = "lstMessageData"
        Me.lstMessageData.Size = New System.Drawing.Size(56, 17)
        Me.lstMessageData.TabIndex = 56
        Me.lstMessageData.Visible = False
        '
        'ClientPanel2
        '
        Me.ClientPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClientPanel2.Controls.Add(Me.GroupControl2)
        Me.ClientPanel2.Controls.Add(Me.lstMessageData2)
        Me.ClientPanel2.Location = New System.Drawing.Point(8, 3)
        Me.ClientPanel2.Name = "ClientPanel2"
        Me.ClientPanel2.Size = New System.Drawing.Size(766, 470)
        Me.ClientPanel2.TabIndex = 60
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.GroupControl12)
        Me.GroupControl2.Controls.Add(Me.GroupControl3)
        Me.GroupControl2.Controls.Add(Me.GroupControl6)
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(766, 463)
        Me.GroupControl2.TabIndex = 66
        '
        'GroupControl12
        '
        Me.GroupControl12.Controls.Add(Me.Button1)
        Me.GroupControl12.Location = New System.Drawing.Point(128, 302)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(552, 120)
        Me.GroupControl12.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(8, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(536, 88)
        Me.Button1.TabIndex = 6
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.btnEBR010WeekStep2)
        Me.GroupControl3.Location = New System.Drawing.Point(128, 174)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(552, 122)
        Me.GroupControl3.TabIndex = 8
        '
        'btnEBR010WeekStep2
        '
        Me.btnEBR010WeekStep2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEBR010WeekStep2.Image = CType(resources.GetObject("btnEBR010WeekStep2.Image"), System.Drawing.Image)
        Me.btnEBR010WeekStep2.Location = New System.Drawing.Point(8, 23)
        Me.btnEBR010WeekStep2.Name = "btnEBR010WeekStep2"
        Me.btnEBR010WeekStep2.Size = New System.Drawing.Size(536, 88)
        Me.btnEBR010WeekStep2.TabIndex = 4
        Me.btnEBR010WeekStep2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.btnEBR010WeekStep1)
        Me.GroupControl6.Location = New System.Drawing.Point(128, 40)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(552, 123)
        Me.GroupControl6.TabIndex = 7
        '
        'btnEBR010WeekStep1
        '
        Me.btnEBR010WeekStep1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEBR010WeekStep1.Image = CType(resources.GetObject("btnEBR010WeekStep1.Image"), System.Drawing.Image)
        Me.btnEBR010WeekStep1.Location = New System.Drawing.Point(8, 25)
        Me.btnEBR010WeekStep1.Name = "btnEBR010WeekStep1"
        Me.btnEBR010WeekStep1.Size = New System.Drawing.Size(536, 88)
        Me.btnEBR010WeekStep1.TabIndex = 0
        Me.btnEBR010WeekStep1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lstMessageData2
        '
        Me.lstMessageData2.Items.AddRange(New Object() {"", resources.GetString("lstMessageData2.Items3"), resources.GetString("lstMessageData2.Items4"), "", "", "                IRs, IARs, DARs, SDARs, TARs", "", "", "", "", "NO WORK ORDERING", "", "                        REQUISITIONS", "NO WORK ORDERING"})
        Me.lstMessageData2.Location = New System.Drawing.Point(8, 440)
        Me.lstMessageData2.Name = "lstMessageData2"
        Me.lstMessageData2.Size = New System.Drawing.Size(56, 17)
        Me.lstMessageData2.TabIndex = 56
        Me.lstMessageData2.Visible = False
        '
        'UtilityFormWa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnApply
        Me.ClientSize = New System.Drawing.Size(782, 546)
        Me.Controls.Add(Me.ClientPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.Text = "eBR-160011 Maintenance On-line"
        Me.UrlDocumentation = "https://docs.example/redmine/files/29"
        Me.Controls.SetChildIndex(Me.ClientPanel1, 0)
        Me.Controls.SetChildIndex(Me.RibbonControl, 0)
        Me.Controls.SetChildIndex(Me.ClientPanel, 0)
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GeneralSmallImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        Me.ClientPanel2.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
