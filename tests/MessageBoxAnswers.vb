''' <summary>Runs a call while a timer answers each message box it shows, and counts them.</summary>
Friend Module MessageBoxAnswers
    ''' <summary>
    ''' Runs call_ on this thread while a 100 ms WinForms timer polls the open forms. Ticks are
    ''' handled only while call_ pumps messages, for example inside a modal message box loop.
    ''' </summary>
    Friend Function AnsweringMessageBoxes(ByVal call_ As Action) As Integer
        Dim answered As Integer = 0
        Using closer As New Timer With {.Interval = 100}
            ' Matches forms by the runtime type name "MessageBoxForm". Each match is counted and
            ' then closed, which ends its modal loop so that call_ can go on.
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f)
                                                                                                                                        answered += 1
                                                                                                                                        f.Close()
                                                                                                                                    End Sub)
            closer.Start()
            call_()
        End Using
        ' The timer is disposed at End Using, so it makes no more ticks, and the count covers only
        ' the boxes shown during call_.
        Return answered
    End Function
End Module
