Public Class SmokeTests
    <Fact>
    Public Sub Builds()
        Assert.Equal(1, FileControl.Success)
    End Sub
End Class
