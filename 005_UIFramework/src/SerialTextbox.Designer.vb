<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SerialTextbox
    Inherits TextBox

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'SerialTextbox
        '
        Me.MaxLength = 29
        Me.ResumeLayout(False)

    End Sub
End Class
