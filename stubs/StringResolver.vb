' Stand-in for the maker's string table: the program's own strings stay hidden, so Resolve hands
' back each number's own text, which keeps every key distinct.
Public NotInheritable Class StringResolver
    Public Shared Function Resolve(ByVal number As Integer) As String
        Return number.ToString()
    End Function
End Class
