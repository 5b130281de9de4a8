Public Class AppHelpersTests
    <Fact>
    Public Sub FiltersKeepOnlyAllowedCharactersAndKeys()
        Assert.Equal("12", AppHelpers.FilterCharsInSet(" a1b2 ", "12"))
        Assert.Equal(CShort(8), AppHelpers.FilterKeyChar(8, String.Empty))
        Assert.Equal(CShort(0), AppHelpers.FilterKeyChar(CShort(Asc("x")), String.Empty))
        Dim rejected As New KeyPressEventArgs("x"c), accepted As New KeyPressEventArgs("1"c)
        Using box As New TextBox()
            AppHelpers.RestrictKeyPress(box, rejected, "0123456789")
            AppHelpers.RestrictKeyPress(box, accepted, "0123456789")
        End Using
        Assert.True(rejected.Handled)
        Assert.False(accepted.Handled)
    End Sub
End Class
