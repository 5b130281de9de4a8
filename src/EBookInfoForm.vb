''' <summary>
''' Builds the screen by running the base window constructor, then InitializeComponent's layout.
''' </summary>
Public NotInheritable Class EBookInfoForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
