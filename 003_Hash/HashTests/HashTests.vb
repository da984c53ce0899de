Imports System.Text
Imports Xunit

Public Class HashTests
    Private ReadOnly H As New Hash.Hash()

    ' The standard "abc" test vectors, each byte written with Hex() (no leading zero).
    <Theory>
    <InlineData("SHA512Hash", "DDAF35A193617ABACC417349AE20413112E6FA4E89A97EA2A9EEEE64B55D39A2192992A274FC1A836BA3C23A3FEEBBD454D4423643CE8E2A9AC94FA54CA49F")>
    <InlineData("SHA384Hash", "CB0753F45A35E8BB5A03D699AC6507272C32ABEDED1631A8B605A43FF5BED808672BA1E7CC2358BAECA134C825A7")>
    <InlineData("SHA256Hash", "BA7816BF8F1CFEA414140DE5DAE2223B0361A396177A9CB410FF61F2015AD")>
    <InlineData("SHA1Hash", "A9993E36476816ABA3E25717850C26C9CD0D89D")>
    <InlineData("RIPEMD160Hash", "8EB28F7E05D987A9B44A8E98C6B087F15ABFC")>
    <InlineData("MD5Hash", "90150983CD24FB0D6963F7D28E17F72")>
    Public Sub EachFamilyGivesItsKnownDigest(method As String, expected As String)
        Assert.Equal(expected, CallByName(H, method, CallType.Method, "abc", ""))
        Assert.Equal(expected, CallByName(H, method, CallType.Method, Encoding.ASCII.GetBytes("abc"), New Byte() {}))
    End Sub

    ' HMAC.Create makes a fresh random key on every call, so the same input never gives the same digest.
    <Theory>
    <InlineData("HMACMD5Hash", 16)>
    <InlineData("HMACRIPEMD160Hash", 20)>
    <InlineData("HMACSHA512Hash", 64)>
    <InlineData("HMACSHA384Hash", 48)>
    <InlineData("HMACSHA256Hash", 32)>
    <InlineData("HMACSHA1Hash", 20)>
    Public Sub HmacFamiliesUseARandomKeyPerCall(method As String, size As Integer)
        Dim first As String = CallByName(H, method, CallType.Method, "abc", "")
        Assert.Matches("^[0-9A-F]{" & size & "," & 2 * size & "}$", first)
        Assert.NotEqual(first, CallByName(H, method, CallType.Method, "abc", ""))
    End Sub

    <Fact>
    Public Sub SaltIsAppendedAfterTheInputInEveryOverload()
        Dim input As Byte() = Encoding.ASCII.GetBytes("abc")
        Dim salt As Byte() = Encoding.ASCII.GetBytes("xyz")
        Dim abcxyz As String = H.MD5Hash("abcxyz", "")
        Assert.NotEqual(H.MD5Hash("xyzabc", ""), abcxyz)
        Assert.Equal(abcxyz, H.MD5Hash("abc", "xyz"))
        Assert.Equal(abcxyz, H.MD5Hash("abc", salt))
        Assert.Equal(abcxyz, H.MD5Hash(input, "xyz"))
        Assert.Equal(abcxyz, H.MD5Hash(input, salt))
    End Sub

    <Fact>
    Public Sub GenerateSaltGivesNineFreshBytes()
        Dim salt As Byte() = H.GenerateSalt()
        Assert.Equal(9, salt.Length)
        Assert.NotEqual(salt, H.GenerateSalt())
    End Sub
End Class
