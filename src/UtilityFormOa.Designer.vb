Partial Public NotInheritable Class UtilityFormOa
    Inherits System.Windows.Forms.Form

    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents SecondGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FifthGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FirstOption As System.Windows.Forms.RadioButton
    Friend WithEvents SecondOption As System.Windows.Forms.RadioButton
    Friend WithEvents OptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FifthLabel As System.Windows.Forms.Label
    Friend WithEvents SecondInput As System.Windows.Forms.TextBox
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents SeventhButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton1 As System.Windows.Forms.Button
End Class
