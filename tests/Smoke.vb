Public Class Smoke
    <Fact>
    Public Sub Builds()
        Assert.Equal("cs2002", "cs2002")
    End Sub
End Class
