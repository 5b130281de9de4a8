' Stand-in for the maker's framework base forms and menu base (LORVAVEX.PROCNASA.Forms.Generic,
' LORVAVEX.MINETRA.WinForms): plain forms holding the members the derived forms use.
Namespace LORVAVEX.PROCNASA.Forms.Generic
    Public Class FRM_EBook_Grl1
        Inherits System.Windows.Forms.Form

        Public bContinua As Boolean = True
        Protected Friend WithEvents pnlPantalla As New System.Windows.Forms.Panel With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Protected Friend WithEvents lblTitulo As New System.Windows.Forms.Label With {.Dock = System.Windows.Forms.DockStyle.Top}
        Protected Friend WithEvents grpAreaTrabajo As New System.Windows.Forms.GroupBox With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Protected Friend WithEvents grpBotones As New System.Windows.Forms.GroupBox With {.Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 56}
        Protected Friend WithEvents btnCancelar As New System.Windows.Forms.Button With {.DialogResult = System.Windows.Forms.DialogResult.Cancel, .Text = "Cancelar", .Location = New System.Drawing.Point(648, 16), .Size = New System.Drawing.Size(112, 32), .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right}
        Protected Friend WithEvents StaBar As New System.Windows.Forms.StatusBar With {.ShowPanels = True}
        Protected Friend WithEvents StbpnlEstatus As New System.Windows.Forms.StatusBarPanel
        Protected Friend WithEvents StbpnlMensaje As New System.Windows.Forms.StatusBarPanel

        ' The derived designers lay out their controls on a form of this size.
        Public Sub New()
            ClientSize = New System.Drawing.Size(774, 544)
            pnlPantalla.Controls.Add(grpAreaTrabajo)
            pnlPantalla.Controls.Add(grpBotones)
            StaBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {StbpnlEstatus, StbpnlMensaje})
            Controls.Add(pnlPantalla)
            Controls.Add(lblTitulo)
            Controls.Add(StaBar)
            grpBotones.Controls.Add(btnCancelar)
            CancelButton = btnCancelar
        End Sub
    End Class
End Namespace

Namespace LORVAVEX.MINETRA.WinForms
    Public Class frm_eBook_Grl2
        Inherits System.Windows.Forms.Form

        Public bInicio As Boolean = True
        Public bContinua As Boolean = True
        Protected Friend WithEvents lblTitle As New System.Windows.Forms.Label With {.Dock = System.Windows.Forms.DockStyle.Top}
        Protected Friend WithEvents pnlPantalla As New System.Windows.Forms.Panel With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Protected Friend WithEvents tslFormName As New System.Windows.Forms.ToolStripStatusLabel
        Protected Friend WithEvents stsBar As New System.Windows.Forms.StatusStrip

        Public Sub New()
            stsBar.Items.Add(tslFormName)
            Controls.Add(pnlPantalla)
            Controls.Add(lblTitle)
            Controls.Add(stsBar)
        End Sub
    End Class

    Public Class eBookGeneralRibbonForm
        Inherits System.Windows.Forms.Form

        Public bStart As Boolean = True
        Public bEnableEvents As Boolean = True
        Public UrlDocumentation As String
        Protected Friend RibbonControl As New DevExpress.XtraBars.Ribbon.RibbonControl
        Protected Friend ClientPanel As New DevExpress.XtraEditors.PanelControl With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Protected Friend GeneralSmallImageCollection As New DevExpress.Utils.ImageCollection
        Protected Friend RepositoryItemProgressBar1 As New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Protected Friend FormNameBarStaticItem As New DevExpress.XtraBars.BarStaticItem
        Protected Friend ProgramMessage As New System.Windows.Forms.StatusStrip With {.Dock = System.Windows.Forms.DockStyle.Bottom}

        Public Sub New()
            Controls.Add(ClientPanel)
            Controls.Add(RibbonControl)
            Controls.Add(ProgramMessage)
        End Sub

        Public Sub SetProgramMessage(ByVal message As String)
            ProgramMessage.Text = message
        End Sub
    End Class
End Namespace
