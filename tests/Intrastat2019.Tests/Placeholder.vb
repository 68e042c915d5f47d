Public Class PlaceholderTest
    <Fact> Public Sub Vuoto()
        Assert.True(True)
    End Sub
End Class
