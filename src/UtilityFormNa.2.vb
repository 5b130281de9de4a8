Partial Public NotInheritable Class UtilityFormNa
    Inherits System.Windows.Forms.Form

End Class
