Partial Public NotInheritable Class EBookInfoForm
    Inherits LORVAVEX.PROCNASA.Forms.Generic.FRM_EBook_Grl1

    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not Me.components Is Nothing Then
            Me.components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents FirstInput As System.Windows.Forms.TextBox
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents SecondInput As System.Windows.Forms.TextBox
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdInput As System.Windows.Forms.TextBox
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents FourthInput As System.Windows.Forms.TextBox
    Friend WithEvents DisplayPanel As System.Windows.Forms.Panel
    Friend WithEvents FooterLabel As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.FirstInput = New System.Windows.Forms.TextBox()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.SecondInput = New System.Windows.Forms.TextBox()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.ThirdInput = New System.Windows.Forms.TextBox()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.FourthInput = New System.Windows.Forms.TextBox()
        Me.DisplayPanel = New System.Windows.Forms.Panel()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.grpBotones.SuspendLayout()
        Me.pnlPantalla.SuspendLayout()
        Me.grpAreaTrabajo.SuspendLayout()
        CType(Me.StbpnlMensaje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StbpnlEstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpBotones
        '
        Me.grpBotones.Name = StringResolver.Resolve(743547826)
        '
        'pnlPantalla
        '
        Me.pnlPantalla.Name = StringResolver.Resolve(743547473)
        '
        'StaBar
        '
        Me.StaBar.Name = StringResolver.Resolve(743547839)
        '
        'grpAreaTrabajo
        '
        Me.grpAreaTrabajo.Controls.Add(Me.FooterLabel)
        Me.grpAreaTrabajo.Controls.Add(Me.DisplayPanel)
        Me.grpAreaTrabajo.Controls.Add(Me.FourthInput)
        Me.grpAreaTrabajo.Controls.Add(Me.FourthLabel)
        Me.grpAreaTrabajo.Controls.Add(Me.ThirdInput)
        Me.grpAreaTrabajo.Controls.Add(Me.ThirdLabel)
        Me.grpAreaTrabajo.Controls.Add(Me.SecondInput)
        Me.grpAreaTrabajo.Controls.Add(Me.SecondLabel)
        Me.grpAreaTrabajo.Controls.Add(Me.FirstInput)
        Me.grpAreaTrabajo.Controls.Add(Me.FirstLabel)
        Me.grpAreaTrabajo.Name = StringResolver.Resolve(743547796)
        '
        'lblTitulo
        '
        Me.lblTitulo.Name = StringResolver.Resolve(743547457)
        Me.lblTitulo.Text = StringResolver.Resolve(743477515)
        '
        'btnCancelar
        '
        Me.btnCancelar.Name = StringResolver.Resolve(743547782)
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.Location = New System.Drawing.Point(223, 34)
        Me.FirstLabel.Name = StringResolver.Resolve(743560034)
        Me.FirstLabel.Size = New System.Drawing.Size(47, 16)
        Me.FirstLabel.TabIndex = 0
        Me.FirstLabel.Text = StringResolver.Resolve(743477550)
        '
        'FirstInput
        '
        Me.FirstInput.Location = New System.Drawing.Point(273, 32)
        Me.FirstInput.Name = StringResolver.Resolve(743477565)
        Me.FirstInput.Size = New System.Drawing.Size(264, 20)
        Me.FirstInput.TabIndex = 1
        Me.FirstInput.Text = String.Empty
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Location = New System.Drawing.Point(192, 56)
        Me.SecondLabel.Name = StringResolver.Resolve(743507901)
        Me.SecondLabel.Size = New System.Drawing.Size(77, 16)
        Me.SecondLabel.TabIndex = 2
        Me.SecondLabel.Text = StringResolver.Resolve(743477710)
        '
        'SecondInput
        '
        Me.SecondInput.Location = New System.Drawing.Point(273, 54)
        Me.SecondInput.Name = StringResolver.Resolve(743477722)
        Me.SecondInput.Size = New System.Drawing.Size(264, 20)
        Me.SecondInput.TabIndex = 3
        Me.SecondInput.Text = String.Empty
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.Location = New System.Drawing.Point(152, 78)
        Me.ThirdLabel.Name = StringResolver.Resolve(743507528)
        Me.ThirdLabel.Size = New System.Drawing.Size(117, 16)
        Me.ThirdLabel.TabIndex = 4
        Me.ThirdLabel.Text = StringResolver.Resolve(743477739)
        '
        'ThirdInput
        '
        Me.ThirdInput.Location = New System.Drawing.Point(273, 76)
        Me.ThirdInput.Name = StringResolver.Resolve(743477744)
        Me.ThirdInput.Size = New System.Drawing.Size(264, 20)
        Me.ThirdInput.TabIndex = 5
        Me.ThirdInput.Text = String.Empty
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.Location = New System.Drawing.Point(186, 100)
        Me.FourthLabel.Name = StringResolver.Resolve(743507438)
        Me.FourthLabel.Size = New System.Drawing.Size(83, 16)
        Me.FourthLabel.TabIndex = 6
        Me.FourthLabel.Text = StringResolver.Resolve(743477633)
        '
        'FourthInput
        '
        Me.FourthInput.Location = New System.Drawing.Point(273, 98)
        Me.FourthInput.Name = StringResolver.Resolve(743477675)
        Me.FourthInput.Size = New System.Drawing.Size(264, 20)
        Me.FourthInput.TabIndex = 7
        Me.FourthInput.Text = String.Empty
        '
        'DisplayPanel
        '
        Me.DisplayPanel.Location = New System.Drawing.Point(273, 130)
        Me.DisplayPanel.Name = StringResolver.Resolve(743546529)
        Me.DisplayPanel.Size = New System.Drawing.Size(263, 164)
        Me.DisplayPanel.TabIndex = 8
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.Location = New System.Drawing.Point(94, 204)
        Me.FooterLabel.Name = StringResolver.Resolve(743507449)
        Me.FooterLabel.Size = New System.Drawing.Size(174, 16)
        Me.FooterLabel.TabIndex = 9
        Me.FooterLabel.Text = StringResolver.Resolve(743477692)
        '
        'EBookInfoForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(774, 544)
        Me.Name = StringResolver.Resolve(743477331)
        Me.Text = StringResolver.Resolve(743477344)
        Me.grpBotones.ResumeLayout(False)
        Me.pnlPantalla.ResumeLayout(False)
        Me.grpAreaTrabajo.ResumeLayout(False)
        CType(Me.StbpnlMensaje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StbpnlEstatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
