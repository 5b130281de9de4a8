' Stand-in for the maker's framework screens that this program opens (dashboards, sessions and the
' framework forms of the menu): plain forms that carry the values handed to them.
Public Class DashboardForm
    Inherits System.Windows.Forms.Form
    Public DashBoardId As Integer
    Public SessionId As Integer
End Class

Public Class SessionForm
    Inherits System.Windows.Forms.Form
    Public ReadOnly Mode As Integer
    Public ReadOnly DashBoardId As Integer
    Public IsDirty As Boolean
    Public Sub New(ByVal mode As Integer, Optional ByVal dashBoardId As Integer = 0)
        Me.Mode = mode
        Me.DashBoardId = dashBoardId
    End Sub
    Public Sub a(ByVal dirty As Boolean)
        IsDirty = dirty
    End Sub
End Class

