Imports System.Windows.Forms
Imports Xunit

' What several test classes share: the start of Form1 and the answers to modal dialogs.
Friend Module Helpers
    ''' <summary>Shows Form1 and waits until its Load has filled the controls (FirstRun False).</summary>
    Friend Function Start(Optional form As TweakUtils.Form1 = Nothing) As TweakUtils.Form1
        form = If(form, New TweakUtils.Form1)
        form.Show()
        Dim until = DateTime.Now.AddSeconds(20)
        While form.FirstRun AndAlso DateTime.Now < until
            Application.DoEvents()
        End While
        Assert.False(form.FirstRun)
        Return form
    End Function

    Friend Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function
End Module

''' <summary>
''' Answers the modal dialogs (CredentialDialog, Dialog1, SaveFileDialog, MessageBox) that come up inside the handler
''' under test, in turn, as a user would.
''' </summary>
Friend Class Answerer
    Private ReadOnly Answers As New Queue(Of Tuple(Of DialogResult, String()))
    Friend ReadOnly Titles As New List(Of String)
    Private WithEvents Timer As New Timer With {.Interval = 50}
    Private Answered As Form

    ''' <summary>The next dialog gets the texts in its text and combo boxes (in tab order); OK presses its accept button.</summary>
    Friend Sub Answer(result As DialogResult, ParamArray texts As String())
        If Answers.Count = 0 Then Answered = Nothing ' a dialog answered before may come up again
        Answers.Enqueue(Tuple.Create(result, texts))
        Timer.Start()
    End Sub

    ''' <summary>Drops the answers that no dialog has taken.</summary>
    Friend Sub Forget()
        Answers.Clear()
        Timer.Stop()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing OrElse dialog Is Answered OrElse Answers.Count = 0 Then Return
        Answered = dialog
        Dim answer = Answers.Dequeue()
        If Answers.Count = 0 Then Timer.Stop()
        Titles.Add(dialog.Text)
        Dim boxes = Controls(dialog).Where(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox).OrderBy(Function(c) c.TabIndex).ToList()
        For i = 0 To answer.Item2.Length - 1
            boxes(i).Text = answer.Item2(i)
        Next
        If answer.Item1 = DialogResult.OK Then
            CType(dialog.AcceptButton, Button).PerformClick()
        Else
            dialog.DialogResult = answer.Item1
        End If
    End Sub
End Class
