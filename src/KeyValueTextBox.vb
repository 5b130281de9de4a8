''' <summary>
''' The key-value boxes of UtilityFormOa: a TextBox that carries the id of the help structure
''' (TAB_EST) that its F4 or click lookup lists.
''' </summary>
Public Class KeyValueTextBox
    Inherits System.Windows.Forms.TextBox

    Public Property tabId As Integer
End Class
