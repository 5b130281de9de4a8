' Stand-in for the DevExpress controls the designers and the framework's ribbon form name: plain
' Windows Forms controls with the members the designers set.
Namespace DevExpress.XtraEditors
    Public Class GroupControl
        Inherits System.Windows.Forms.GroupBox
        Implements System.ComponentModel.ISupportInitialize
        ''' <summary>
        ''' Does nothing in this stub, unlike DevExpress, which holds back layout and updates until
        ''' EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits System.Windows.Forms.Panel
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemProgressBar
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars
    Public Class BarStaticItem
        Public Id As Integer
        Public Caption As String
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon
    Public Class RibbonControl
        Inherits DevExpress.XtraEditors.PanelControl
        Public ReadOnly ExpandCollapseItem As New DevExpress.XtraBars.BarStaticItem
        Public Sub New()
            Dock = System.Windows.Forms.DockStyle.Top
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils
    ''' <summary>
    ''' Holds no data in this stub, unlike DevExpress, where it carries the collection's serialized
    ''' images.
    ''' </summary>
    <Serializable()>
    Public Class ImageCollectionStreamer
    End Class

    Public Class ImageCollection
        Implements System.ComponentModel.ISupportInitialize
        Public ImageStream As ImageCollectionStreamer
        Public ReadOnly Images As New Images
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Images
        Public ReadOnly Keys As New System.Collections.Generic.List(Of String)
        Public Sub SetKeyName(ByVal index As Integer, ByVal name As String)
            While Keys.Count <= index
                Keys.Add(String.Empty)
            End While
            Keys(index) = name
        End Sub
    End Class
End Namespace
