' Stand-in for the maker's framework menu base: the framework hands an option key and a parameter
' list to the menu class and calls PerformOption.
Namespace LORVAVEX.MINETRA.WinForms
    Public MustInherit Class BaseMenuOptions
        Protected m_OptionKeys As String = String.Empty
        Protected m_ParameterList As New System.Collections.Generic.List(Of String)

        Public Property OptionKeys As String
            Get
                Return m_OptionKeys
            End Get
            Set(ByVal value As String)
                m_OptionKeys = value
            End Set
        End Property

        Public Property ParameterList As System.Collections.Generic.List(Of String)
            Get
                Return m_ParameterList
            End Get
            Set(ByVal value As System.Collections.Generic.List(Of String))
                m_ParameterList = value
            End Set
        End Property

        Public Property ParentForm As System.Windows.Forms.Form

        Public MustOverride Sub PerformOption()
    End Class
End Namespace
