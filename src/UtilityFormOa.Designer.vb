Partial Public NotInheritable Class UtilityFormOa
    Inherits System.Windows.Forms.Form

    Friend WithEvents _headerLabel As System.Windows.Forms.Label
    Friend WithEvents _delimiterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _encodingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _csvOptionButton As System.Windows.Forms.RadioButton
    Friend WithEvents _secondOption As System.Windows.Forms.RadioButton
    Friend WithEvents _optionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _delimiterLabel As System.Windows.Forms.Label
    Friend WithEvents _delimiterBox As System.Windows.Forms.TextBox
    Friend WithEvents _quoteLabel As System.Windows.Forms.Label
    Friend WithEvents _quoteBox As System.Windows.Forms.TextBox
    Friend WithEvents _encodingLabel As System.Windows.Forms.Label
    Friend WithEvents _okButton As System.Windows.Forms.Button
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Friend WithEvents _exitButton As System.Windows.Forms.Button
End Class
