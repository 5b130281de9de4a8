Partial Public NotInheritable Class UtilityFormNa
    Inherits System.Windows.Forms.Form

    Friend WithEvents _resetButton As System.Windows.Forms.Button
    Friend WithEvents _settingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _inputBox As System.Windows.Forms.TextBox
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
End Class
