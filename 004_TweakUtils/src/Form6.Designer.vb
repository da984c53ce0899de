Namespace TweakUtils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form6))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MetroProgress1 = New UIFramework.Progressbar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MetroButton1 = New UIFramework.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BytesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KilobytesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MegabytesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GigabytesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SekundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinutenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "URL:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(55, 36)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(264, 23)
        Me.TextBox1.TabIndex = 1
        '
        'MetroProgress1
        '
        Me.MetroProgress1.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress1.Location = New System.Drawing.Point(15, 65)
        Me.MetroProgress1.Maximum = CType(100, Long)
        Me.MetroProgress1.Minimum = CType(0, Long)
        Me.MetroProgress1.Name = "MetroProgress1"
        Me.MetroProgress1.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress1.Size = New System.Drawing.Size(331, 23)
        Me.MetroProgress1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress1.TabIndex = 2
        Me.MetroProgress1.Value = CType(0, Long)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label2.Location = New System.Drawing.Point(12, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "0 KB von 0 KB"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(320, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "0 %"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "0 KB/s"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Label5.Location = New System.Drawing.Point(12, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "0 Sekunden verbleibend"
        '
        'MetroButton1
        '
        Me.MetroButton1.Location = New System.Drawing.Point(80, 170)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(201, 23)
        Me.MetroButton1.TabIndex = 7
        Me.MetroButton1.Text = "Hochladen"
        Me.MetroButton1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Datei:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(55, 6)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(264, 23)
        Me.TextBox2.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(325, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BytesToolStripMenuItem, Me.KilobytesToolStripMenuItem, Me.MegabytesToolStripMenuItem, Me.GigabytesToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(133, 92)
        '
        'BytesToolStripMenuItem
        '
        Me.BytesToolStripMenuItem.Name = "BytesToolStripMenuItem"
        Me.BytesToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.BytesToolStripMenuItem.Text = "Bytes"
        '
        'KilobytesToolStripMenuItem
        '
        Me.KilobytesToolStripMenuItem.Name = "KilobytesToolStripMenuItem"
        Me.KilobytesToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.KilobytesToolStripMenuItem.Text = "Kilobytes"
        '
        'MegabytesToolStripMenuItem
        '
        Me.MegabytesToolStripMenuItem.Name = "MegabytesToolStripMenuItem"
        Me.MegabytesToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.MegabytesToolStripMenuItem.Text = "Megabytes"
        '
        'GigabytesToolStripMenuItem
        '
        Me.GigabytesToolStripMenuItem.Name = "GigabytesToolStripMenuItem"
        Me.GigabytesToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.GigabytesToolStripMenuItem.Text = "Gigabytes"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SekundenToolStripMenuItem, Me.MinutenToolStripMenuItem, Me.StundenToolStripMenuItem, Me.TageToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(127, 92)
        '
        'SekundenToolStripMenuItem
        '
        Me.SekundenToolStripMenuItem.Name = "SekundenToolStripMenuItem"
        Me.SekundenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.SekundenToolStripMenuItem.Text = "Sekunden"
        '
        'MinutenToolStripMenuItem
        '
        Me.MinutenToolStripMenuItem.Name = "MinutenToolStripMenuItem"
        Me.MinutenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.MinutenToolStripMenuItem.Text = "Minuten"
        '
        'StundenToolStripMenuItem
        '
        Me.StundenToolStripMenuItem.Name = "StundenToolStripMenuItem"
        Me.StundenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.StundenToolStripMenuItem.Text = "Stunden"
        '
        'TageToolStripMenuItem
        '
        Me.TageToolStripMenuItem.Name = "TageToolStripMenuItem"
        Me.TageToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.TageToolStripMenuItem.Text = "Tage"
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 204)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.MetroButton1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MetroProgress1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FTP-Uploader"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MetroProgress1 As UIFramework.Progressbar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MetroButton1 As UIFramework.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BytesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KilobytesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MegabytesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GigabytesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SekundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinutenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StundenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
