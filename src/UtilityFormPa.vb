''' <summary>
''' A sealed window built on the Windows Forms Form class; no class can derive from it.
''' </summary>
Public NotInheritable Class UtilityFormPa
    Inherits System.Windows.Forms.Form
End Class
