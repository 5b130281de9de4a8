''' <summary>
''' Does the part of the framework that loads this program: takes the option key and its parameters
''' from the command line, hands them to MainMenuOptions and performs the option.
''' </summary>
Module Program
    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Dim options As New MainMenuOptions
        options.OptionKeys = If(args.Length > 0, args(0), String.Empty)
        options.ParameterList = args.Skip(1).ToList()
        options.PerformOption()
    End Sub
End Module
