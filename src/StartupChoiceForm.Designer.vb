<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartupChoiceForm
    Inherits LORVAVEX.MINETRA.WinForms.frm_eBook_Grl2

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartupChoiceForm))
        Me.rb_Opcion1 = New System.Windows.Forms.RadioButton()
        Me.rb_Opcion2 = New System.Windows.Forms.RadioButton()
        Me.lbl_Estimacion_pdf1 = New System.Windows.Forms.Label()
        Me.lbl_Estimacion_pdf = New System.Windows.Forms.Label()
        Me.btn_CarrFact = New System.Windows.Forms.Button()
        Me.btn_cancelar = New System.Windows.Forms.Button()
        Me.pnlPantalla.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Size = New System.Drawing.Size(577, 28)
        Me.lblTitle.Text = "Seleccione una opción"
        '
        'pnlPantalla
        '
        Me.pnlPantalla.Controls.Add(Me.btn_cancelar)
        Me.pnlPantalla.Controls.Add(Me.btn_CarrFact)
        Me.pnlPantalla.Controls.Add(Me.lbl_Estimacion_pdf)
        Me.pnlPantalla.Controls.Add(Me.lbl_Estimacion_pdf1)
        Me.pnlPantalla.Controls.Add(Me.rb_Opcion2)
        Me.pnlPantalla.Controls.Add(Me.rb_Opcion1)
        Me.pnlPantalla.Size = New System.Drawing.Size(596, 241)
        '
        'rb_Opcion1
        '
        Me.rb_Opcion1.AutoSize = True
        Me.rb_Opcion1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_Opcion1.Location = New System.Drawing.Point(44, 32)
        Me.rb_Opcion1.Name = "rb_Opcion1"
        Me.rb_Opcion1.Size = New System.Drawing.Size(68, 20)
        Me.rb_Opcion1.TabIndex = 0
        Me.rb_Opcion1.TabStop = True
        Me.rb_Opcion1.Text = "Opción 1"
        Me.rb_Opcion1.UseVisualStyleBackColor = True
        '
        'rb_Opcion2
        '
        Me.rb_Opcion2.AutoSize = True
        Me.rb_Opcion2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_Opcion2.Location = New System.Drawing.Point(44, 102)
        Me.rb_Opcion2.Name = "rb_Opcion2"
        Me.rb_Opcion2.Size = New System.Drawing.Size(89, 20)
        Me.rb_Opcion2.TabIndex = 1
        Me.rb_Opcion2.TabStop = True
        Me.rb_Opcion2.Text = "Opción 2"
        Me.rb_Opcion2.UseVisualStyleBackColor = True
        '
        'lbl_Estimacion_pdf1
        '
        Me.lbl_Estimacion_pdf1.Location = New System.Drawing.Point(62, 55)
        Me.lbl_Estimacion_pdf1.Name = "lbl_Estimacion_pdf1"
        Me.lbl_Estimacion_pdf1.Size = New System.Drawing.Size(492, 35)
        Me.lbl_Estimacion_pdf1.TabIndex = 2
        Me.lbl_Estimacion_pdf1.Text = "La exportación de los libros en formato PDF se demorará"
        '
        'lbl_Estimacion_pdf
        '
        Me.lbl_Estimacion_pdf.Location = New System.Drawing.Point(62, 125)
        Me.lbl_Estimacion_pdf.Name = "lbl_Estimacion_pdf"
        Me.lbl_Estimacion_pdf.Size = New System.Drawing.Size(492, 35)
        Me.lbl_Estimacion_pdf.TabIndex = 3
        Me.lbl_Estimacion_pdf.Text = "La exportación de los libros en formato PDF se demorará"
        '
        'btn_CarrFact
        '
        Me.btn_CarrFact.Image = CType(resources.GetObject("btn_CarrFact.Image"), System.Drawing.Image)
        Me.btn_CarrFact.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_CarrFact.Location = New System.Drawing.Point(369, 198)
        Me.btn_CarrFact.Name = "btn_CarrFact"
        Me.btn_CarrFact.Size = New System.Drawing.Size(105, 31)
        Me.btn_CarrFact.TabIndex = 4
        Me.btn_CarrFact.Text = "Continuar"
        Me.btn_CarrFact.UseVisualStyleBackColor = True
        '
        'btn_cancelar
        '
        Me.btn_cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancelar.Image = CType(resources.GetObject("btn_cancelar.Image"), System.Drawing.Image)
        Me.btn_cancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancelar.Location = New System.Drawing.Point(480, 198)
        Me.btn_cancelar.Name = "btn_cancelar"
        Me.btn_cancelar.Size = New System.Drawing.Size(105, 31)
        Me.btn_cancelar.TabIndex = 5
        Me.btn_cancelar.Text = "Cancelar"
        Me.btn_cancelar.UseVisualStyleBackColor = True
        '
        'StartupChoiceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.CancelButton = Me.btn_cancelar
        Me.ClientSize = New System.Drawing.Size(597, 319)
        Me.Name = "StartupChoiceForm"
        Me.pnlPantalla.ResumeLayout(False)
        Me.pnlPantalla.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Estimacion_pdf1 As System.Windows.Forms.Label
    Friend WithEvents rb_Opcion2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Opcion1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Estimacion_pdf As System.Windows.Forms.Label
    Friend WithEvents btn_cancelar As System.Windows.Forms.Button
    Friend WithEvents btn_CarrFact As System.Windows.Forms.Button
End Class
