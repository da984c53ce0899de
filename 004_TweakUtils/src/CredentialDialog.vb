Namespace TweakUtils
''' <summary>
''' Asks for a user name and a password (in place of the Windows credential prompt, whose DLL
''' cannot be had here) and writes them into the NetworkCredential it is given.
''' </summary>
Public Class CredentialDialog

    ''' <summary>
    ''' Shows the dialog with the given caption and message. On OK the user name and password go
    ''' into Credential; on Abbrechen it stays as it was.
    ''' </summary>
    Public Function ShowCredentialDialog(ByVal Caption As String, ByVal Message As String, ByVal Credential As System.Net.NetworkCredential, ByVal Owner As IWin32Window) As DialogResult
        Me.Text = Caption
        Label1.Text = Message
        TextBox1.Text = Credential.UserName
        TextBox2.Clear()
        ' The dialog is used again and again: each showing starts at the user name, not at the last button.
        ActiveControl = TextBox1
        Dim Result As DialogResult = Me.ShowDialog(Owner)
        If Result = System.Windows.Forms.DialogResult.OK Then
            Credential.UserName = TextBox1.Text
            Credential.Password = TextBox2.Text
        End If
        TextBox2.Clear()
        Return Result
    End Function

End Class
End Namespace
