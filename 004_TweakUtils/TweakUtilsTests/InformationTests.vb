Imports Xunit

' Windows.Information: the product key that OS and Form2's Office tab decode from a DigitalProductId.
Public Class InformationTests
    ' Keys encoded independently: a Windows 7 key, and a Windows 8 key whose N stands at place 5.
    <Theory>
    <InlineData("FJ82H-XT6CR-J8D7P-XQJJ2-GPDD4", New Byte() {195, 170, 191, 166, 91, 186, 24, 184, 135, 142, 137, 210, 78, 216, 0})>
    <InlineData("VK7JG-NPHTM-C97JM-9MPGT-3V66T", New Byte() {236, 12, 0, 0, 0, 0, 168, 210, 123, 110, 137, 129, 79, 109, 9})>
    Public Sub ProductKeyIsDecodedFromDigitalProductId(key As String, keyBytes As Byte())
        Dim digitalProductId(163) As Byte
        keyBytes.CopyTo(digitalProductId, 52)
        Assert.Equal(key, Windows.Information.OS.DecodeProductKey(digitalProductId))
    End Sub
End Class
