Partial Class ValueMapForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents CancelarBTN As System.Windows.Forms.Button
    Friend WithEvents AceptarBTN As System.Windows.Forms.Button
    Friend WithEvents RejillaMantExtension As System.Windows.Forms.DataGrid
    Public WithEvents SustituirTXT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ValueMapForm))
        Me.CancelarBTN = New System.Windows.Forms.Button()
        Me.AceptarBTN = New System.Windows.Forms.Button()
        Me.RejillaMantExtension = New System.Windows.Forms.DataGrid()
        Me.SustituirTXT = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        CType(Me.RejillaMantExtension, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CancelarBTN
        '
        Me.CancelarBTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelarBTN.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelarBTN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelarBTN.Image = CType(resources.GetObject("CancelarBTN.Image"), System.Drawing.Image)
        Me.CancelarBTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancelarBTN.Location = New System.Drawing.Point(184, 8)
        Me.CancelarBTN.Name = "CancelarBTN"
        Me.CancelarBTN.Size = New System.Drawing.Size(96, 32)
        Me.CancelarBTN.TabIndex = 7
        Me.CancelarBTN.Text = "DESHACER"
        '
        'AceptarBTN
        '
        Me.AceptarBTN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AceptarBTN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AceptarBTN.Image = CType(resources.GetObject("AceptarBTN.Image"), System.Drawing.Image)
        Me.AceptarBTN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AceptarBTN.Location = New System.Drawing.Point(80, 8)
        Me.AceptarBTN.Name = "AceptarBTN"
        Me.AceptarBTN.Size = New System.Drawing.Size(96, 32)
        Me.AceptarBTN.TabIndex = 6
        Me.AceptarBTN.Text = "ACEPTAR"
        '
        'RejillaMantExtension
        '
        Me.RejillaMantExtension.AlternatingBackColor = System.Drawing.Color.GhostWhite
        Me.RejillaMantExtension.BackColor = System.Drawing.Color.GhostWhite
        Me.RejillaMantExtension.BackgroundColor = System.Drawing.Color.Lavender
        Me.RejillaMantExtension.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RejillaMantExtension.CaptionBackColor = System.Drawing.Color.RoyalBlue
        Me.RejillaMantExtension.CaptionForeColor = System.Drawing.Color.White
        Me.RejillaMantExtension.CaptionVisible = False
        Me.RejillaMantExtension.DataMember = ""
        Me.RejillaMantExtension.FlatMode = True
        Me.RejillaMantExtension.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.RejillaMantExtension.ForeColor = System.Drawing.Color.MidnightBlue
        Me.RejillaMantExtension.GridLineColor = System.Drawing.Color.RoyalBlue
        Me.RejillaMantExtension.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.RejillaMantExtension.HeaderFont = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.RejillaMantExtension.HeaderForeColor = System.Drawing.Color.Lavender
        Me.RejillaMantExtension.LinkColor = System.Drawing.Color.Teal
        Me.RejillaMantExtension.Location = New System.Drawing.Point(8, 8)
        Me.RejillaMantExtension.Name = "RejillaMantExtension"
        Me.RejillaMantExtension.ParentRowsBackColor = System.Drawing.Color.Lavender
        Me.RejillaMantExtension.ParentRowsForeColor = System.Drawing.Color.MidnightBlue
        Me.RejillaMantExtension.ReadOnly = True
        Me.RejillaMantExtension.SelectionBackColor = System.Drawing.Color.Teal
        Me.RejillaMantExtension.SelectionForeColor = System.Drawing.Color.PaleGreen
        Me.RejillaMantExtension.Size = New System.Drawing.Size(272, 176)
        Me.RejillaMantExtension.TabIndex = 8
        '
        'SustituirTXT
        '
        Me.SustituirTXT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SustituirTXT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SustituirTXT.Location = New System.Drawing.Point(64, 188)
        Me.SustituirTXT.MaxLength = 100
        Me.SustituirTXT.Name = "SustituirTXT"
        Me.SustituirTXT.Size = New System.Drawing.Size(208, 20)
        Me.SustituirTXT.TabIndex = 5
        Me.SustituirTXT.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Sustituir"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AceptarBTN)
        Me.GroupBox1.Controls.Add(Me.CancelarBTN)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 216)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(284, 48)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SustituirTXT)
        Me.GroupBox2.Controls.Add(Me.RejillaMantExtension)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 216)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'ValueMapForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CancelarBTN
        Me.ClientSize = New System.Drawing.Size(284, 264)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ValueMapForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccionar"
        CType(Me.RejillaMantExtension, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
