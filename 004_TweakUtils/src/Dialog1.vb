Namespace TweakUtils
''' <summary>
''' Asks for the new password twice. Only when both entries match is it stored in
''' My.Settings.NewPassword and the dialog returns OK; Form4 hashes it from there.
''' </summary>
Public Class Dialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If TextBox1.Text <> TextBox2.Text Then
            Label3.Visible = True
            TextBox2.Clear()
            TextBox2.Focus()
            Return
        End If
        My.Settings.NewPassword = TextBox1.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Form4 shows the same instance again: it must not keep the last entries.
        TextBox1.Clear()
        TextBox2.Clear()
        Label3.Visible = False
    End Sub

End Class
End Namespace
