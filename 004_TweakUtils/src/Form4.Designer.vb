Namespace TweakUtils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
    Inherits UIFramework.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CommandLink2 = New Windows.Forms.CommandLink()
        Me.CommandLink1 = New Windows.Forms.CommandLink()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CommandLink3 = New Windows.Forms.CommandLink()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(590, 295)
        Me.Panel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.CommandLink3)
        Me.Panel2.Controls.Add(Me.CommandLink2)
        Me.Panel2.Controls.Add(Me.CommandLink1)
        Me.Panel2.Controls.Add(Me.ListBox1)
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(590, 256)
        Me.Panel2.TabIndex = 1
        '
        'CommandLink2
        '
        Me.CommandLink2.DescriptionText = "Ändert das Passwort für den Benutzer."
        Me.CommandLink2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CommandLink2.HeaderText = "Passwort ändern"
        Me.CommandLink2.Image = CType(resources.GetObject("CommandLink2.Image"), System.Drawing.Image)
        Me.CommandLink2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CommandLink2.ImageVerticalAlign = Windows.Forms.CommandLink.VerticalAlign.Top
        Me.CommandLink2.Location = New System.Drawing.Point(12, 93)
        Me.CommandLink2.Name = "CommandLink2"
        Me.CommandLink2.Size = New System.Drawing.Size(281, 73)
        Me.CommandLink2.TabIndex = 4
        '
        'CommandLink1
        '
        Me.CommandLink1.DescriptionText = "Erstellt ein neues Benutzerkonto."
        Me.CommandLink1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CommandLink1.HeaderText = "Neues Konto erstellen"
        Me.CommandLink1.Image = CType(resources.GetObject("CommandLink1.Image"), System.Drawing.Image)
        Me.CommandLink1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CommandLink1.ImageVerticalAlign = Windows.Forms.CommandLink.VerticalAlign.Top
        Me.CommandLink1.Location = New System.Drawing.Point(12, 14)
        Me.CommandLink1.Name = "CommandLink1"
        Me.CommandLink1.Size = New System.Drawing.Size(281, 73)
        Me.CommandLink1.TabIndex = 3
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(340, 14)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(238, 109)
        Me.ListBox1.TabIndex = 1
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 14)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(168, 19)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Passwortschutz verwenden"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CommandLink3
        '
        Me.CommandLink3.DescriptionText = "Löscht den ausgewählten Benutzer."
        Me.CommandLink3.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CommandLink3.HeaderText = "Benutzer löschen"
        Me.CommandLink3.Image = CType(resources.GetObject("CommandLink3.Image"), System.Drawing.Image)
        Me.CommandLink3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CommandLink3.ImageVerticalAlign = Windows.Forms.CommandLink.VerticalAlign.Top
        Me.CommandLink3.Location = New System.Drawing.Point(12, 172)
        Me.CommandLink3.Name = "CommandLink3"
        Me.CommandLink3.Size = New System.Drawing.Size(281, 73)
        Me.CommandLink3.TabIndex = 5
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 345)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.GlassEnabled = False
        Me.GlassMargin = New System.Windows.Forms.Padding(0, 50, 0, 0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Passwortschutz konfigurieren"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CommandLink1 As Windows.Forms.CommandLink
    Friend WithEvents CommandLink2 As Windows.Forms.CommandLink
    Friend WithEvents CommandLink3 As Windows.Forms.CommandLink
End Class
End Namespace
