' Stand-in for COM release under Mono, where there is no COM: AppHelpers' calls to
' Runtime.InteropServices.Marshal.ReleaseComObject bind here. A real COM object is handed on to the
' platform's Marshal; a managed stand-in object (the spreadsheet application) holds no COM reference,
' so nothing is released and 0 comes back.
Namespace Runtime.InteropServices
    Public NotInheritable Class Marshal
        Public Shared Function ReleaseComObject(ByVal o As Object) As Integer
            If Global.System.Runtime.InteropServices.Marshal.IsComObject(o) Then Return Global.System.Runtime.InteropServices.Marshal.ReleaseComObject(o)
            Return 0
        End Function
    End Class
End Namespace
