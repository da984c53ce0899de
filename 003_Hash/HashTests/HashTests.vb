Imports Xunit

Public Class HashTests
    Private ReadOnly H As New Hash.Hash()

    <Fact>
    Public Sub Md5OfAbcIsTheKnownDigest()
        Assert.Equal("90150983CD24FB0D6963F7D28E17F72", H.MD5Hash("abc", ""))
    End Sub
End Class
