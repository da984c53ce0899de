<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Groupbox
    Inherits ContainerControl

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

        Me.Size = New System.Drawing.Size(200, 100)
        Me.ResumeLayout(false)
    End Sub
End Class
