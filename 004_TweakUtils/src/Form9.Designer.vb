Namespace TweakUtils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
    Inherits UIFramework.Form


    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form9))
        Me.MetroGroup1 = New UIFramework.Groupbox()
        Me.MetroLabel1 = New Windows.Forms.MetroLabel()
        Me.MetroSwitch1 = New UIFramework.Switch()
        Me.MetroGroup2 = New UIFramework.Groupbox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.MetroLabel2 = New Windows.Forms.MetroLabel()
        Me.MetroGroup3 = New UIFramework.Groupbox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.MetroLabel4 = New Windows.Forms.MetroLabel()
        Me.MetroLabel3 = New Windows.Forms.MetroLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MetroButton1 = New UIFramework.Button()
        Me.MetroGroup1.SuspendLayout()
        Me.MetroGroup2.SuspendLayout()
        Me.MetroGroup3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MetroGroup1
        '
        Me.MetroGroup1.Controls.Add(Me.MetroLabel1)
        Me.MetroGroup1.Controls.Add(Me.MetroSwitch1)
        Me.MetroGroup1.Location = New System.Drawing.Point(12, 12)
        Me.MetroGroup1.Name = "MetroGroup1"
        Me.MetroGroup1.Round = False
        Me.MetroGroup1.RoundRadius = 5
        Me.MetroGroup1.Size = New System.Drawing.Size(333, 52)
        Me.MetroGroup1.TabIndex = 0
        Me.MetroGroup1.TabStop = False
        Me.MetroGroup1.Text = "Anmeldeoptionen"
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Location = New System.Drawing.Point(68, 23)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(230, 15)
        Me.MetroLabel1.TabIndex = 1
        Me.MetroLabel1.Text = "Strg+Alt+Entf vor Anmeldung erforderlich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MetroSwitch1
        '
        Me.MetroSwitch1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch1.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch1.LeftText = "On"
        Me.MetroSwitch1.Location = New System.Drawing.Point(15, 22)
        Me.MetroSwitch1.Name = "MetroSwitch1"
        Me.MetroSwitch1.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch1.RightText = "Off"
        Me.MetroSwitch1.ShowText = False
        Me.MetroSwitch1.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch1.SwitchState = UIFramework.SwitchState.Left
        Me.MetroSwitch1.SwitchWidth = 15
        Me.MetroSwitch1.TabIndex = 0
        Me.MetroSwitch1.Text = Nothing
        '
        'MetroGroup2
        '
        Me.MetroGroup2.Controls.Add(Me.ComboBox1)
        Me.MetroGroup2.Controls.Add(Me.MetroLabel2)
        Me.MetroGroup2.Location = New System.Drawing.Point(12, 70)
        Me.MetroGroup2.Name = "MetroGroup2"
        Me.MetroGroup2.Round = False
        Me.MetroGroup2.RoundRadius = 5
        Me.MetroGroup2.Size = New System.Drawing.Size(333, 65)
        Me.MetroGroup2.TabIndex = 1
        Me.MetroGroup2.TabStop = False
        Me.MetroGroup2.Text = "Aussehen"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Heller Text, dunkle Buttons", "Dunkler Text, helle Buttons", "Keine Schatten unter den Texten, durchsichtige Buttons"})
        Me.ComboBox1.Location = New System.Drawing.Point(47, 25)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(251, 23)
        Me.ComboBox1.TabIndex = 1
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Location = New System.Drawing.Point(12, 28)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(29, 15)
        Me.MetroLabel2.TabIndex = 0
        Me.MetroLabel2.Text = "Stil: "
        '
        'MetroGroup3
        '
        Me.MetroGroup3.Controls.Add(Me.TextBox2)
        Me.MetroGroup3.Controls.Add(Me.MetroLabel4)
        Me.MetroGroup3.Controls.Add(Me.MetroLabel3)
        Me.MetroGroup3.Controls.Add(Me.TextBox1)
        Me.MetroGroup3.Location = New System.Drawing.Point(12, 141)
        Me.MetroGroup3.Name = "MetroGroup3"
        Me.MetroGroup3.Round = False
        Me.MetroGroup3.RoundRadius = 5
        Me.MetroGroup3.Size = New System.Drawing.Size(333, 145)
        Me.MetroGroup3.TabIndex = 2
        Me.MetroGroup3.TabStop = False
        Me.MetroGroup3.Text = "Rechtliche Hinweise"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(77, 56)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(239, 83)
        Me.TextBox2.TabIndex = 5
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Location = New System.Drawing.Point(12, 59)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(62, 15)
        Me.MetroLabel4.TabIndex = 4
        Me.MetroLabel4.Text = "Nachricht:"
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.Location = New System.Drawing.Point(12, 30)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(33, 15)
        Me.MetroLabel3.TabIndex = 1
        Me.MetroLabel3.Text = "Titel:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(77, 27)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(239, 23)
        Me.TextBox1.TabIndex = 0
        '
        'MetroButton1
        '
        Me.MetroButton1.Location = New System.Drawing.Point(83, 314)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(187, 23)
        Me.MetroButton1.TabIndex = 3
        Me.MetroButton1.Text = "Speichern"
        Me.MetroButton1.UseVisualStyleBackColor = True
        '
        'Form9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 348)
        Me.Controls.Add(Me.MetroButton1)
        Me.Controls.Add(Me.MetroGroup3)
        Me.Controls.Add(Me.MetroGroup2)
        Me.Controls.Add(Me.MetroGroup1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.GlassEnabled = False
        Me.GlassMargin = New System.Windows.Forms.Padding(0, 10, 0, 48)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Erweiterte Optionen"
        Me.MetroGroup1.ResumeLayout(False)
        Me.MetroGroup1.PerformLayout()
        Me.MetroGroup2.ResumeLayout(False)
        Me.MetroGroup2.PerformLayout()
        Me.MetroGroup3.ResumeLayout(False)
        Me.MetroGroup3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MetroGroup1 As UIFramework.Groupbox
    Friend WithEvents MetroSwitch1 As UIFramework.Switch
    Friend WithEvents MetroLabel1 As Windows.Forms.MetroLabel
    Friend WithEvents MetroGroup2 As UIFramework.Groupbox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents MetroLabel2 As Windows.Forms.MetroLabel
    Friend WithEvents MetroGroup3 As UIFramework.Groupbox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MetroLabel3 As Windows.Forms.MetroLabel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents MetroLabel4 As Windows.Forms.MetroLabel
    Friend WithEvents MetroButton1 As UIFramework.Button
End Class
End Namespace
