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

    ' HMAC with its fixed, empty key over "abc": the same digest on every call.
    <Theory>
    <InlineData("HMACMD5Hash", "DD271993D29FDD0B032C233CEC6343")>
    <InlineData("HMACRIPEMD160Hash", "CF402F47AE89744C54EE3D8333677B26AAF3D8E2")>
    <InlineData("HMACSHA512Hash", "29689F6B79A8DD686068C2EEAE97FD8769AD3BA65CB5381F838358A845A358EE3BA1739C689C7805E31734FB672F87261D1256995370D55725CBA0D10BDD0")>
    <InlineData("HMACSHA384Hash", "948F7C5CAA50C31D7D4A0F52F3E3DA7E33C8A9FE6EF528B8A9AC3E4ADC4E24D908E6F40B73751E82354759DC5E9F6")>
    <InlineData("HMACSHA256Hash", "FD7ADB152C5EF80DCCF50A1FA4C5D5A3EC6DA95575FC312AE7C5D091836351")>
    <InlineData("HMACSHA1Hash", "9B4A918F398D74D3E36797ABA3CBE54E4D2B5D9")>
    Public Sub HmacFamiliesGiveTheSameDigestEachCall(method As String, expected As String)
        Assert.Equal(expected, CallByName(H, method, CallType.Method, "abc", ""))
        Assert.Equal(expected, CallByName(H, method, CallType.Method, "ab", "c"))
        Assert.Equal(expected, CallByName(H, method, CallType.Method, Encoding.ASCII.GetBytes("abc"), New Byte() {}))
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
