Namespace TweakUtils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.MetroSwitch15 = New Global.UIFramework.Switch()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.MetroSwitch16 = New Global.UIFramework.Switch()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.MetroSwitch17 = New Global.UIFramework.Switch()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.MetroSwitch18 = New Global.UIFramework.Switch()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.MetroSwitch19 = New Global.UIFramework.Switch()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.MetroSwitch20 = New Global.UIFramework.Switch()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.MetroSwitch21 = New Global.UIFramework.Switch()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.MetroSwitch22 = New UIFramework.Switch()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.MetroSwitch23 = New UIFramework.Switch()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.MetroSwitch24 = New UIFramework.Switch()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.MetroSwitch25 = New UIFramework.Switch()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.MetroSwitch26 = New UIFramework.Switch()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.MetroSwitch27 = New UIFramework.Switch()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.MetroSwitch28 = New UIFramework.Switch()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.MetroSwitch29 = New UIFramework.Switch()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.MetroButton5 = New UIFramework.Button()
        Me.MetroSwitch1 = New UIFramework.Switch()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MetroSwitch2 = New UIFramework.Switch()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MetroSwitch3 = New UIFramework.Switch()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MetroSwitch4 = New UIFramework.Switch()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MetroSwitch5 = New UIFramework.Switch()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MetroSwitch6 = New UIFramework.Switch()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MetroSwitch7 = New UIFramework.Switch()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MetroSwitch8 = New UIFramework.Switch()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.MetroSwitch9 = New UIFramework.Switch()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.MetroSwitch30 = New Global.UIFramework.Switch()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.MetroSwitch31 = New Global.UIFramework.Switch()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MetroButton1 = New UIFramework.Button()
        Me.MetroButton2 = New UIFramework.Button()
        Me.MetroSwitch10 = New UIFramework.Switch()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MetroSwitch11 = New UIFramework.Switch()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.MetroSwitch12 = New UIFramework.Switch()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.MetroButton3 = New Global.UIFramework.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.MetroSwitch13 = New UIFramework.Switch()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.MetroSwitch14 = New UIFramework.Switch()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.MetroButton4 = New Global.UIFramework.Button()
        Me.MetroSwitch32 = New Global.UIFramework.Switch()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.MetroSwitch33 = New Global.UIFramework.Switch()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.MetroSwitch34 = New Global.UIFramework.Switch()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.MetroSwitch35 = New Global.UIFramework.Switch()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.MetroSwitch36 = New Global.UIFramework.Switch()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.MetroSwitch37 = New Global.UIFramework.Switch()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.MetroButton11 = New Global.UIFramework.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.MetroButton14 = New UIFramework.Button()
        Me.MetroButton6 = New Global.UIFramework.Button()
        Me.MetroButton7 = New Global.UIFramework.Button()
        Me.MetroButton13 = New UIFramework.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.MetroButton8 = New Global.UIFramework.Button()
        Me.MetroButton9 = New Global.UIFramework.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CommandLink5 = New Windows.Forms.CommandLink()
        Me.CommandLink3 = New Windows.Forms.CommandLink()
        Me.CommandLink4 = New Windows.Forms.CommandLink()
        Me.CommandLink1 = New Windows.Forms.CommandLink()
        Me.CommandLink2 = New Windows.Forms.CommandLink()
        Me.MetroGroup2 = New Global.UIFramework.Groupbox()
        Me.MetroCheck1 = New Global.Windows.Forms.MetroCheck()
        Me.MetroCheck2 = New Windows.Forms.MetroCheck()
        Me.MetroCheck3 = New Windows.Forms.MetroCheck()
        Me.MetroButton12 = New UIFramework.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.MetroButton10 = New Global.UIFramework.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.MetroLabel1 = New Global.Windows.Forms.MetroLabel()
        Me.MetroLabel2 = New Global.Windows.Forms.MetroLabel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GadgetVersionAnzeigenversteckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.MetroGroup2.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Location = New System.Drawing.Point(12, 70)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(736, 488)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.MetroSwitch15)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.MetroSwitch16)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.MetroSwitch17)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.MetroSwitch18)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.MetroSwitch19)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.MetroSwitch20)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.MetroSwitch21)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.MetroSwitch22)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.MetroSwitch23)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.MetroSwitch24)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Controls.Add(Me.MetroSwitch25)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.MetroSwitch26)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.MetroSwitch27)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.MetroSwitch28)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.MetroSwitch29)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.MetroButton5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(728, 460)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Allgemein"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.MetroSwitch1)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.MetroSwitch2)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.MetroSwitch3)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.MetroSwitch4)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.MetroSwitch5)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.MetroSwitch6)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.MetroSwitch7)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.MetroSwitch8)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.MetroSwitch9)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.MetroSwitch30)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.MetroSwitch31)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.NumericUpDown1)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.NumericUpDown2)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.NumericUpDown3)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.MetroButton1)
        Me.TabPage2.Controls.Add(Me.MetroButton2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(728, 460)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Darstellung"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.MetroSwitch10)
        Me.TabPage10.Controls.Add(Me.Label19)
        Me.TabPage10.Controls.Add(Me.MetroSwitch11)
        Me.TabPage10.Controls.Add(Me.Label21)
        Me.TabPage10.Controls.Add(Me.MetroSwitch12)
        Me.TabPage10.Controls.Add(Me.Label67)
        Me.TabPage10.Controls.Add(Me.Label20)
        Me.TabPage10.Controls.Add(Me.ComboBox3)
        Me.TabPage10.Controls.Add(Me.Label15)
        Me.TabPage10.Controls.Add(Me.TrackBar1)
        Me.TabPage10.Controls.Add(Me.Label17)
        Me.TabPage10.Controls.Add(Me.Label16)
        Me.TabPage10.Controls.Add(Me.Label68)
        Me.TabPage10.Controls.Add(Me.TrackBar2)
        Me.TabPage10.Controls.Add(Me.Label18)
        Me.TabPage10.Controls.Add(Me.Label69)
        Me.TabPage10.Controls.Add(Me.MetroButton3)
        Me.TabPage10.Location = New System.Drawing.Point(4, 24)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(728, 460)
        Me.TabPage10.TabIndex = 2
        Me.TabPage10.Text = "Geräte"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.MetroSwitch13)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.MetroSwitch14)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.MetroButton4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(728, 460)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Sicherheit"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.MetroSwitch32)
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.MetroSwitch33)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Controls.Add(Me.MetroSwitch34)
        Me.TabPage5.Controls.Add(Me.Label44)
        Me.TabPage5.Controls.Add(Me.MetroSwitch35)
        Me.TabPage5.Controls.Add(Me.Label45)
        Me.TabPage5.Controls.Add(Me.MetroSwitch36)
        Me.TabPage5.Controls.Add(Me.Label46)
        Me.TabPage5.Controls.Add(Me.MetroSwitch37)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Controls.Add(Me.MetroButton11)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(728, 460)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Windows 8"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.PictureBox1)
        Me.TabPage6.Controls.Add(Me.TextBox2)
        Me.TabPage6.Controls.Add(Me.MetroButton14)
        Me.TabPage6.Controls.Add(Me.MetroButton6)
        Me.TabPage6.Controls.Add(Me.MetroButton7)
        Me.TabPage6.Controls.Add(Me.MetroButton13)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(728, 460)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Anmeldebildschirm"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label55)
        Me.TabPage7.Controls.Add(Me.TextBox4)
        Me.TabPage7.Controls.Add(Me.Label56)
        Me.TabPage7.Controls.Add(Me.TextBox5)
        Me.TabPage7.Controls.Add(Me.Label57)
        Me.TabPage7.Controls.Add(Me.TextBox6)
        Me.TabPage7.Controls.Add(Me.Label58)
        Me.TabPage7.Controls.Add(Me.TextBox7)
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.TabPage7.Controls.Add(Me.TextBox8)
        Me.TabPage7.Controls.Add(Me.Label60)
        Me.TabPage7.Controls.Add(Me.TextBox9)
        Me.TabPage7.Controls.Add(Me.Label61)
        Me.TabPage7.Controls.Add(Me.TextBox10)
        Me.TabPage7.Controls.Add(Me.MetroButton8)
        Me.TabPage7.Controls.Add(Me.MetroButton9)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(728, 460)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Übersicht"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.CommandLink5)
        Me.TabPage1.Controls.Add(Me.CommandLink3)
        Me.TabPage1.Controls.Add(Me.CommandLink4)
        Me.TabPage1.Controls.Add(Me.CommandLink1)
        Me.TabPage1.Controls.Add(Me.CommandLink2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(728, 460)
        Me.TabPage1.TabIndex = 7
        Me.TabPage1.Text = "Werkzeuge"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.MetroGroup2)
        Me.TabPage8.Controls.Add(Me.MetroButton12)
        Me.TabPage8.Location = New System.Drawing.Point(4, 24)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(728, 460)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Einstellungen"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.PictureBox2)
        Me.TabPage9.Controls.Add(Me.Label62)
        Me.TabPage9.Controls.Add(Me.Label63)
        Me.TabPage9.Controls.Add(Me.Label64)
        Me.TabPage9.Controls.Add(Me.LinkLabel1)
        Me.TabPage9.Controls.Add(Me.Label65)
        Me.TabPage9.Controls.Add(Me.MetroButton10)
        Me.TabPage9.Controls.Add(Me.Label66)
        Me.TabPage9.Location = New System.Drawing.Point(4, 24)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(728, 460)
        Me.TabPage9.TabIndex = 9
        Me.TabPage9.Text = "Über"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'MetroSwitch15
        '
        Me.MetroSwitch15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch15.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch15.LeftText = "Ein"
        Me.MetroSwitch15.Location = New System.Drawing.Point(20, 24)
        Me.MetroSwitch15.Name = "MetroSwitch15"
        Me.MetroSwitch15.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch15.RightText = "Aus"
        Me.MetroSwitch15.ShowText = False
        Me.MetroSwitch15.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch15.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch15.SwitchWidth = 15
        Me.MetroSwitch15.TabIndex = 0
        Me.MetroSwitch15.Text = Nothing
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(66, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(274, 15)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Gott-Modus-Ordner auf dem Desktop anlegen"
        '
        'MetroSwitch16
        '
        Me.MetroSwitch16.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch16.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch16.LeftText = "Ein"
        Me.MetroSwitch16.Location = New System.Drawing.Point(20, 68)
        Me.MetroSwitch16.Name = "MetroSwitch16"
        Me.MetroSwitch16.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch16.RightText = "Aus"
        Me.MetroSwitch16.ShowText = False
        Me.MetroSwitch16.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch16.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch16.SwitchWidth = 15
        Me.MetroSwitch16.TabIndex = 2
        Me.MetroSwitch16.Text = Nothing
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(66, 68)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(268, 15)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Startdateien beim Systemstart optimieren"
        '
        'MetroSwitch17
        '
        Me.MetroSwitch17.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch17.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch17.LeftText = "Ein"
        Me.MetroSwitch17.Location = New System.Drawing.Point(20, 112)
        Me.MetroSwitch17.Name = "MetroSwitch17"
        Me.MetroSwitch17.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch17.RightText = "Aus"
        Me.MetroSwitch17.ShowText = False
        Me.MetroSwitch17.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch17.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch17.SwitchWidth = 15
        Me.MetroSwitch17.TabIndex = 4
        Me.MetroSwitch17.Text = Nothing
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(66, 112)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(254, 15)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Vor dem Löschen von Dateien nachfragen"
        '
        'MetroSwitch18
        '
        Me.MetroSwitch18.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch18.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch18.LeftText = "Ein"
        Me.MetroSwitch18.Location = New System.Drawing.Point(20, 156)
        Me.MetroSwitch18.Name = "MetroSwitch18"
        Me.MetroSwitch18.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch18.RightText = "Aus"
        Me.MetroSwitch18.ShowText = False
        Me.MetroSwitch18.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch18.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch18.SwitchWidth = 15
        Me.MetroSwitch18.TabIndex = 6
        Me.MetroSwitch18.Text = Nothing
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(66, 156)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(241, 15)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Nach Updates automatisch neu starten"
        '
        'MetroSwitch19
        '
        Me.MetroSwitch19.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch19.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch19.LeftText = "Ein"
        Me.MetroSwitch19.Location = New System.Drawing.Point(20, 200)
        Me.MetroSwitch19.Name = "MetroSwitch19"
        Me.MetroSwitch19.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch19.RightText = "Aus"
        Me.MetroSwitch19.ShowText = False
        Me.MetroSwitch19.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch19.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch19.SwitchWidth = 15
        Me.MetroSwitch19.TabIndex = 8
        Me.MetroSwitch19.Text = Nothing
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(66, 200)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(307, 15)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Windows-Tastenkombinationen (Win+X, Win+E ...)"
        '
        'MetroSwitch20
        '
        Me.MetroSwitch20.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch20.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch20.LeftText = "Ein"
        Me.MetroSwitch20.Location = New System.Drawing.Point(20, 244)
        Me.MetroSwitch20.Name = "MetroSwitch20"
        Me.MetroSwitch20.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch20.RightText = "Aus"
        Me.MetroSwitch20.ShowText = False
        Me.MetroSwitch20.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch20.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch20.SwitchWidth = 15
        Me.MetroSwitch20.TabIndex = 10
        Me.MetroSwitch20.Text = Nothing
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(66, 244)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(142, 15)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "Task-Manager erlauben"
        '
        'MetroSwitch21
        '
        Me.MetroSwitch21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch21.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch21.LeftText = "Ein"
        Me.MetroSwitch21.Location = New System.Drawing.Point(20, 288)
        Me.MetroSwitch21.Name = "MetroSwitch21"
        Me.MetroSwitch21.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch21.RightText = "Aus"
        Me.MetroSwitch21.ShowText = False
        Me.MetroSwitch21.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch21.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch21.SwitchWidth = 15
        Me.MetroSwitch21.TabIndex = 12
        Me.MetroSwitch21.Text = Nothing
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(66, 288)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(268, 15)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "Bei unbekannten Dateitypen im Web suchen"
        '
        'MetroSwitch22
        '
        Me.MetroSwitch22.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch22.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch22.LeftText = "Ein"
        Me.MetroSwitch22.Location = New System.Drawing.Point(20, 332)
        Me.MetroSwitch22.Name = "MetroSwitch22"
        Me.MetroSwitch22.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch22.RightText = "Aus"
        Me.MetroSwitch22.ShowText = False
        Me.MetroSwitch22.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch22.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch22.SwitchWidth = 15
        Me.MetroSwitch22.TabIndex = 14
        Me.MetroSwitch22.Text = Nothing
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(66, 332)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(241, 15)
        Me.Label32.TabIndex = 15
        Me.Label32.Text = "Nach einem Systemabsturz neu starten"
        '
        'MetroSwitch23
        '
        Me.MetroSwitch23.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch23.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch23.LeftText = "Ein"
        Me.MetroSwitch23.Location = New System.Drawing.Point(380, 24)
        Me.MetroSwitch23.Name = "MetroSwitch23"
        Me.MetroSwitch23.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch23.RightText = "Aus"
        Me.MetroSwitch23.ShowText = False
        Me.MetroSwitch23.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch23.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch23.SwitchWidth = 15
        Me.MetroSwitch23.TabIndex = 16
        Me.MetroSwitch23.Text = Nothing
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(426, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(307, 15)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "Hängende Programme beim Herunterfahren beenden"
        '
        'MetroSwitch24
        '
        Me.MetroSwitch24.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch24.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch24.LeftText = "Ein"
        Me.MetroSwitch24.Location = New System.Drawing.Point(380, 68)
        Me.MetroSwitch24.Name = "MetroSwitch24"
        Me.MetroSwitch24.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch24.RightText = "Aus"
        Me.MetroSwitch24.ShowText = False
        Me.MetroSwitch24.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch24.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch24.SwitchWidth = 15
        Me.MetroSwitch24.TabIndex = 18
        Me.MetroSwitch24.Text = Nothing
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(426, 68)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(228, 15)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "Fehlerberichterstattung aktivieren"
        '
        'MetroSwitch25
        '
        Me.MetroSwitch25.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch25.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch25.LeftText = "Ein"
        Me.MetroSwitch25.Location = New System.Drawing.Point(380, 112)
        Me.MetroSwitch25.Name = "MetroSwitch25"
        Me.MetroSwitch25.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch25.RightText = "Aus"
        Me.MetroSwitch25.ShowText = False
        Me.MetroSwitch25.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch25.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch25.SwitchWidth = 15
        Me.MetroSwitch25.TabIndex = 20
        Me.MetroSwitch25.Text = Nothing
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(426, 112)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(215, 15)
        Me.Label35.TabIndex = 21
        Me.Label35.Text = "Einfache Dateifreigabe verwenden"
        '
        'MetroSwitch26
        '
        Me.MetroSwitch26.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch26.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch26.LeftText = "Ein"
        Me.MetroSwitch26.Location = New System.Drawing.Point(380, 156)
        Me.MetroSwitch26.Name = "MetroSwitch26"
        Me.MetroSwitch26.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch26.RightText = "Aus"
        Me.MetroSwitch26.ShowText = False
        Me.MetroSwitch26.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch26.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch26.SwitchWidth = 15
        Me.MetroSwitch26.TabIndex = 22
        Me.MetroSwitch26.Text = Nothing
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(426, 156)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(215, 15)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "Kernel im Arbeitsspeicher halten"
        '
        'MetroSwitch27
        '
        Me.MetroSwitch27.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch27.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch27.LeftText = "Ein"
        Me.MetroSwitch27.Location = New System.Drawing.Point(380, 200)
        Me.MetroSwitch27.Name = "MetroSwitch27"
        Me.MetroSwitch27.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch27.RightText = "Aus"
        Me.MetroSwitch27.ShowText = False
        Me.MetroSwitch27.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch27.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch27.SwitchWidth = 15
        Me.MetroSwitch27.TabIndex = 24
        Me.MetroSwitch27.Text = Nothing
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(426, 200)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(294, 15)
        Me.Label37.TabIndex = 25
        Me.Label37.Text = "Auslagerungsdatei beim Herunterfahren leeren"
        '
        'MetroSwitch28
        '
        Me.MetroSwitch28.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch28.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch28.LeftText = "Ein"
        Me.MetroSwitch28.Location = New System.Drawing.Point(380, 244)
        Me.MetroSwitch28.Name = "MetroSwitch28"
        Me.MetroSwitch28.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch28.RightText = "Aus"
        Me.MetroSwitch28.ShowText = False
        Me.MetroSwitch28.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch28.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch28.SwitchWidth = 15
        Me.MetroSwitch28.TabIndex = 26
        Me.MetroSwitch28.Text = Nothing
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(426, 244)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(261, 15)
        Me.Label38.TabIndex = 27
        Me.Label38.Text = "20 % der Bandbreite für QoS reservieren"
        '
        'MetroSwitch29
        '
        Me.MetroSwitch29.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch29.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch29.LeftText = "Ein"
        Me.MetroSwitch29.Location = New System.Drawing.Point(380, 288)
        Me.MetroSwitch29.Name = "MetroSwitch29"
        Me.MetroSwitch29.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch29.RightText = "Aus"
        Me.MetroSwitch29.ShowText = False
        Me.MetroSwitch29.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch29.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch29.SwitchWidth = 15
        Me.MetroSwitch29.TabIndex = 28
        Me.MetroSwitch29.Text = Nothing
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(426, 288)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(248, 15)
        Me.Label39.TabIndex = 29
        Me.Label39.Text = "Ausführliche Statusmeldungen anzeigen"
        '
        'MetroButton5
        '
        Me.MetroButton5.Location = New System.Drawing.Point(528, 412)
        Me.MetroButton5.Name = "MetroButton5"
        Me.MetroButton5.Size = New System.Drawing.Size(180, 30)
        Me.MetroButton5.TabIndex = 30
        Me.MetroButton5.Text = "Standard wiederherstellen"
        Me.MetroButton5.UseVisualStyleBackColor = True
        '
        'MetroSwitch1
        '
        Me.MetroSwitch1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch1.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch1.LeftText = "Ein"
        Me.MetroSwitch1.Location = New System.Drawing.Point(20, 20)
        Me.MetroSwitch1.Name = "MetroSwitch1"
        Me.MetroSwitch1.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch1.RightText = "Aus"
        Me.MetroSwitch1.ShowText = False
        Me.MetroSwitch1.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch1.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch1.SwitchWidth = 15
        Me.MetroSwitch1.TabIndex = 0
        Me.MetroSwitch1.Text = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(66, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(268, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Pfeile auf Verknüpfungssymbolen anzeigen"
        '
        'MetroSwitch2
        '
        Me.MetroSwitch2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch2.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch2.LeftText = "Ein"
        Me.MetroSwitch2.Location = New System.Drawing.Point(20, 56)
        Me.MetroSwitch2.Name = "MetroSwitch2"
        Me.MetroSwitch2.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch2.RightText = "Aus"
        Me.MetroSwitch2.ShowText = False
        Me.MetroSwitch2.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch2.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch2.SwitchWidth = 15
        Me.MetroSwitch2.TabIndex = 2
        Me.MetroSwitch2.Text = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(66, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(268, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Windows-Version auf dem Desktop anzeigen"
        '
        'MetroSwitch3
        '
        Me.MetroSwitch3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch3.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch3.LeftText = "Ein"
        Me.MetroSwitch3.Location = New System.Drawing.Point(20, 92)
        Me.MetroSwitch3.Name = "MetroSwitch3"
        Me.MetroSwitch3.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch3.RightText = "Aus"
        Me.MetroSwitch3.ShowText = False
        Me.MetroSwitch3.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch3.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch3.SwitchWidth = 15
        Me.MetroSwitch3.TabIndex = 4
        Me.MetroSwitch3.Text = Nothing
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(66, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Symbole im Infobereich anzeigen"
        '
        'MetroSwitch4
        '
        Me.MetroSwitch4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch4.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch4.LeftText = "Ein"
        Me.MetroSwitch4.Location = New System.Drawing.Point(20, 128)
        Me.MetroSwitch4.Name = "MetroSwitch4"
        Me.MetroSwitch4.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch4.RightText = "Aus"
        Me.MetroSwitch4.ShowText = False
        Me.MetroSwitch4.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch4.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch4.SwitchWidth = 15
        Me.MetroSwitch4.TabIndex = 6
        Me.MetroSwitch4.Text = Nothing
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(66, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(320, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Fenster beim Minimieren und Maximieren animieren"
        '
        'MetroSwitch5
        '
        Me.MetroSwitch5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch5.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch5.LeftText = "Ein"
        Me.MetroSwitch5.Location = New System.Drawing.Point(20, 164)
        Me.MetroSwitch5.Name = "MetroSwitch5"
        Me.MetroSwitch5.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch5.RightText = "Aus"
        Me.MetroSwitch5.ShowText = False
        Me.MetroSwitch5.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch5.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch5.SwitchWidth = 15
        Me.MetroSwitch5.TabIndex = 8
        Me.MetroSwitch5.Text = Nothing
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(66, 164)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(347, 15)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Aero Shake (Schütteln minimiert die anderen Fenster)"
        '
        'MetroSwitch6
        '
        Me.MetroSwitch6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch6.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch6.LeftText = "Ein"
        Me.MetroSwitch6.Location = New System.Drawing.Point(20, 200)
        Me.MetroSwitch6.Name = "MetroSwitch6"
        Me.MetroSwitch6.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch6.RightText = "Aus"
        Me.MetroSwitch6.ShowText = False
        Me.MetroSwitch6.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch6.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch6.SwitchWidth = 15
        Me.MetroSwitch6.TabIndex = 10
        Me.MetroSwitch6.Text = Nothing
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(66, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(307, 15)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Aero Snap (Fenster am Bildschirmrand anordnen)"
        '
        'MetroSwitch7
        '
        Me.MetroSwitch7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch7.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch7.LeftText = "Ein"
        Me.MetroSwitch7.Location = New System.Drawing.Point(20, 236)
        Me.MetroSwitch7.Name = "MetroSwitch7"
        Me.MetroSwitch7.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch7.RightText = "Aus"
        Me.MetroSwitch7.ShowText = False
        Me.MetroSwitch7.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch7.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch7.SwitchWidth = 15
        Me.MetroSwitch7.TabIndex = 12
        Me.MetroSwitch7.Text = Nothing
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(66, 236)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(241, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Sprechblasen im Infobereich anzeigen"
        '
        'MetroSwitch8
        '
        Me.MetroSwitch8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch8.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch8.LeftText = "Ein"
        Me.MetroSwitch8.Location = New System.Drawing.Point(20, 272)
        Me.MetroSwitch8.Name = "MetroSwitch8"
        Me.MetroSwitch8.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch8.RightText = "Aus"
        Me.MetroSwitch8.ShowText = False
        Me.MetroSwitch8.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch8.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch8.SwitchWidth = 15
        Me.MetroSwitch8.TabIndex = 14
        Me.MetroSwitch8.Text = Nothing
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(66, 272)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(248, 15)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Aero Peek (Desktopvorschau) verwenden"
        '
        'MetroSwitch9
        '
        Me.MetroSwitch9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch9.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch9.LeftText = "Ein"
        Me.MetroSwitch9.Location = New System.Drawing.Point(20, 308)
        Me.MetroSwitch9.Name = "MetroSwitch9"
        Me.MetroSwitch9.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch9.RightText = "Aus"
        Me.MetroSwitch9.ShowText = False
        Me.MetroSwitch9.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch9.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch9.SwitchWidth = 15
        Me.MetroSwitch9.TabIndex = 16
        Me.MetroSwitch9.Text = Nothing
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(66, 308)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(169, 15)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Taskleiste immer anzeigen"
        '
        'MetroSwitch30
        '
        Me.MetroSwitch30.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch30.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch30.LeftText = "Ein"
        Me.MetroSwitch30.Location = New System.Drawing.Point(380, 20)
        Me.MetroSwitch30.Name = "MetroSwitch30"
        Me.MetroSwitch30.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch30.RightText = "Aus"
        Me.MetroSwitch30.ShowText = False
        Me.MetroSwitch30.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch30.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch30.SwitchWidth = 15
        Me.MetroSwitch30.TabIndex = 18
        Me.MetroSwitch30.Text = Nothing
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(426, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(327, 15)
        Me.Label40.TabIndex = 19
        Me.Label40.Text = """Kopieren in"" und ""Verschieben in"" im Kontextmenü"
        '
        'MetroSwitch31
        '
        Me.MetroSwitch31.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch31.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch31.LeftText = "Ein"
        Me.MetroSwitch31.Location = New System.Drawing.Point(380, 56)
        Me.MetroSwitch31.Name = "MetroSwitch31"
        Me.MetroSwitch31.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch31.RightText = "Aus"
        Me.MetroSwitch31.ShowText = False
        Me.MetroSwitch31.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch31.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch31.SwitchWidth = 15
        Me.MetroSwitch31.TabIndex = 20
        Me.MetroSwitch31.Text = Nothing
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(426, 56)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(241, 15)
        Me.Label41.TabIndex = 21
        Me.Label41.Text = "Papierkorb unter ""Computer"" anzeigen"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(380, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(274, 15)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Breite des Fensterrahmens (-15 je Pixel):"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(600, 99)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(100, 23)
        Me.NumericUpDown1.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(380, 138)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(248, 15)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Innerer Fensterrahmen (-15 je Pixel):"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(600, 135)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(100, 23)
        Me.NumericUpDown2.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(380, 174)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(248, 15)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Verzögerung der Desktopvorschau (ms):"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown3.Location = New System.Drawing.Point(600, 171)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(100, 23)
        Me.NumericUpDown3.TabIndex = 27
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(20, 366)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(450, 23)
        Me.TextBox1.TabIndex = 28
        '
        'MetroButton1
        '
        Me.MetroButton1.Location = New System.Drawing.Point(480, 362)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(228, 30)
        Me.MetroButton1.TabIndex = 29
        Me.MetroButton1.Text = "Hintergrundbild auswählen ..."
        Me.MetroButton1.UseVisualStyleBackColor = True
        '
        'MetroButton2
        '
        Me.MetroButton2.Location = New System.Drawing.Point(528, 412)
        Me.MetroButton2.Name = "MetroButton2"
        Me.MetroButton2.Size = New System.Drawing.Size(180, 30)
        Me.MetroButton2.TabIndex = 30
        Me.MetroButton2.Text = "Standard wiederherstellen"
        Me.MetroButton2.UseVisualStyleBackColor = True
        '
        'MetroSwitch10
        '
        Me.MetroSwitch10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch10.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch10.LeftText = "Ein"
        Me.MetroSwitch10.Location = New System.Drawing.Point(20, 24)
        Me.MetroSwitch10.Name = "MetroSwitch10"
        Me.MetroSwitch10.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch10.RightText = "Aus"
        Me.MetroSwitch10.ShowText = False
        Me.MetroSwitch10.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch10.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch10.SwitchWidth = 15
        Me.MetroSwitch10.TabIndex = 0
        Me.MetroSwitch10.Text = Nothing
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(66, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(248, 15)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Bei wenig freiem Speicherplatz warnen"
        '
        'MetroSwitch11
        '
        Me.MetroSwitch11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch11.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch11.LeftText = "Ein"
        Me.MetroSwitch11.Location = New System.Drawing.Point(20, 60)
        Me.MetroSwitch11.Name = "MetroSwitch11"
        Me.MetroSwitch11.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch11.RightText = "Aus"
        Me.MetroSwitch11.ShowText = False
        Me.MetroSwitch11.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch11.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch11.SwitchWidth = 15
        Me.MetroSwitch11.TabIndex = 2
        Me.MetroSwitch11.Text = Nothing
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(66, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(129, 15)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Monitor ausschalten"
        '
        'MetroSwitch12
        '
        Me.MetroSwitch12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch12.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch12.LeftText = "Ein"
        Me.MetroSwitch12.Location = New System.Drawing.Point(20, 96)
        Me.MetroSwitch12.Name = "MetroSwitch12"
        Me.MetroSwitch12.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch12.RightText = "Aus"
        Me.MetroSwitch12.ShowText = False
        Me.MetroSwitch12.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch12.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch12.SwitchWidth = 15
        Me.MetroSwitch12.TabIndex = 4
        Me.MetroSwitch12.Text = Nothing
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(66, 96)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(254, 15)
        Me.Label67.TabIndex = 5
        Me.Label67.Text = "Schublade des CD-/DVD-Laufwerks öffnen"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(20, 142)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(149, 15)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Bildschirmausrichtung:"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Querformat", "Hochformat", "Querformat (gedreht)", "Hochformat (gedreht)"})
        Me.ComboBox3.Location = New System.Drawing.Point(200, 139)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(220, 23)
        Me.ComboBox3.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(142, 15)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Bildschirmhelligkeit:"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(196, 182)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(320, 45)
        Me.TrackBar1.TabIndex = 9
        Me.TrackBar1.TickFrequency = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(524, 190)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(10, 15)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(560, 190)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 15)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "%"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(20, 246)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(43, 15)
        Me.Label68.TabIndex = 12
        Me.Label68.Text = "Gamma:"
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(196, 238)
        Me.TrackBar2.Maximum = 30
        Me.TrackBar2.Minimum = 1
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(320, 45)
        Me.TrackBar2.TabIndex = 13
        Me.TrackBar2.TickFrequency = 1
        Me.TrackBar2.Value = 10
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(524, 246)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 15)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "10"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(560, 246)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(122, 15)
        Me.Label69.TabIndex = 15
        Me.Label69.Text = "(10 = unverändert)"
        '
        'MetroButton3
        '
        Me.MetroButton3.Location = New System.Drawing.Point(528, 412)
        Me.MetroButton3.Name = "MetroButton3"
        Me.MetroButton3.Size = New System.Drawing.Size(180, 30)
        Me.MetroButton3.TabIndex = 16
        Me.MetroButton3.Text = "Standard wiederherstellen"
        Me.MetroButton3.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(20, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(241, 15)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Zugriff auf die Eingabeaufforderung:"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Eingabeaufforderung und Batchdateien erlaubt", "Eingabeaufforderung und Batchdateien gesperrt", "Eingabeaufforderung gesperrt, Batchdateien erlaubt"})
        Me.ComboBox1.Location = New System.Drawing.Point(20, 46)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(380, 23)
        Me.ComboBox1.TabIndex = 1
        '
        'MetroSwitch13
        '
        Me.MetroSwitch13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch13.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch13.LeftText = "Ein"
        Me.MetroSwitch13.Location = New System.Drawing.Point(20, 96)
        Me.MetroSwitch13.Name = "MetroSwitch13"
        Me.MetroSwitch13.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch13.RightText = "Aus"
        Me.MetroSwitch13.ShowText = False
        Me.MetroSwitch13.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch13.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch13.SwitchWidth = 15
        Me.MetroSwitch13.TabIndex = 2
        Me.MetroSwitch13.Text = Nothing
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(66, 96)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(182, 15)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Windows-Firewall aktivieren"
        '
        'MetroSwitch14
        '
        Me.MetroSwitch14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch14.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch14.LeftText = "Ein"
        Me.MetroSwitch14.Location = New System.Drawing.Point(20, 132)
        Me.MetroSwitch14.Name = "MetroSwitch14"
        Me.MetroSwitch14.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch14.RightText = "Aus"
        Me.MetroSwitch14.ShowText = False
        Me.MetroSwitch14.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch14.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch14.SwitchWidth = 15
        Me.MetroSwitch14.TabIndex = 4
        Me.MetroSwitch14.Text = Nothing
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(66, 132)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(268, 15)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "Benutzerkontensteuerung (UAC) aktivieren"
        '
        'MetroButton4
        '
        Me.MetroButton4.Location = New System.Drawing.Point(528, 412)
        Me.MetroButton4.Name = "MetroButton4"
        Me.MetroButton4.Size = New System.Drawing.Size(180, 30)
        Me.MetroButton4.TabIndex = 6
        Me.MetroButton4.Text = "Standard wiederherstellen"
        Me.MetroButton4.UseVisualStyleBackColor = True
        '
        'MetroSwitch32
        '
        Me.MetroSwitch32.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch32.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch32.LeftText = "Ein"
        Me.MetroSwitch32.Location = New System.Drawing.Point(20, 24)
        Me.MetroSwitch32.Name = "MetroSwitch32"
        Me.MetroSwitch32.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch32.RightText = "Aus"
        Me.MetroSwitch32.ShowText = False
        Me.MetroSwitch32.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch32.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch32.SwitchWidth = 15
        Me.MetroSwitch32.TabIndex = 0
        Me.MetroSwitch32.Text = Nothing
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(66, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(281, 15)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "Sperrbildschirm vor der Anmeldung anzeigen"
        '
        'MetroSwitch33
        '
        Me.MetroSwitch33.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch33.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch33.LeftText = "Ein"
        Me.MetroSwitch33.Location = New System.Drawing.Point(20, 64)
        Me.MetroSwitch33.Name = "MetroSwitch33"
        Me.MetroSwitch33.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch33.RightText = "Aus"
        Me.MetroSwitch33.ShowText = False
        Me.MetroSwitch33.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch33.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch33.SwitchWidth = 15
        Me.MetroSwitch33.TabIndex = 2
        Me.MetroSwitch33.Text = Nothing
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(66, 64)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(294, 15)
        Me.Label43.TabIndex = 3
        Me.Label43.Text = "Charms-Leiste an den rechten Bildschirmecken"
        '
        'MetroSwitch34
        '
        Me.MetroSwitch34.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch34.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch34.LeftText = "Ein"
        Me.MetroSwitch34.Location = New System.Drawing.Point(20, 104)
        Me.MetroSwitch34.Name = "MetroSwitch34"
        Me.MetroSwitch34.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch34.RightText = "Aus"
        Me.MetroSwitch34.ShowText = False
        Me.MetroSwitch34.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch34.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch34.SwitchWidth = 15
        Me.MetroSwitch34.TabIndex = 4
        Me.MetroSwitch34.Text = Nothing
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(66, 104)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(287, 15)
        Me.Label44.TabIndex = 5
        Me.Label44.Text = "Obere linke Ecke wechselt zwischen den Apps"
        '
        'MetroSwitch35
        '
        Me.MetroSwitch35.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch35.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch35.LeftText = "Ein"
        Me.MetroSwitch35.Location = New System.Drawing.Point(20, 144)
        Me.MetroSwitch35.Name = "MetroSwitch35"
        Me.MetroSwitch35.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch35.RightText = "Aus"
        Me.MetroSwitch35.ShowText = False
        Me.MetroSwitch35.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch35.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch35.SwitchWidth = 15
        Me.MetroSwitch35.TabIndex = 6
        Me.MetroSwitch35.Text = Nothing
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(66, 144)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(386, 15)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "Nach der Anmeldung den Desktop statt der Startseite öffnen"
        '
        'MetroSwitch36
        '
        Me.MetroSwitch36.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch36.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch36.LeftText = "Ein"
        Me.MetroSwitch36.Location = New System.Drawing.Point(20, 184)
        Me.MetroSwitch36.Name = "MetroSwitch36"
        Me.MetroSwitch36.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch36.RightText = "Aus"
        Me.MetroSwitch36.ShowText = False
        Me.MetroSwitch36.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch36.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch36.SwitchWidth = 15
        Me.MetroSwitch36.TabIndex = 8
        Me.MetroSwitch36.Text = Nothing
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(66, 184)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(314, 15)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = "Apps auf der Startseite deinstallieren erlauben"
        '
        'MetroSwitch37
        '
        Me.MetroSwitch37.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch37.LeftColor = System.Drawing.Color.SteelBlue
        Me.MetroSwitch37.LeftText = "Ein"
        Me.MetroSwitch37.Location = New System.Drawing.Point(20, 224)
        Me.MetroSwitch37.Name = "MetroSwitch37"
        Me.MetroSwitch37.RightColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MetroSwitch37.RightText = "Aus"
        Me.MetroSwitch37.ShowText = False
        Me.MetroSwitch37.Size = New System.Drawing.Size(37, 16)
        Me.MetroSwitch37.SwitchState = UIFramework.SwitchState.Right
        Me.MetroSwitch37.SwitchWidth = 15
        Me.MetroSwitch37.TabIndex = 10
        Me.MetroSwitch37.Text = Nothing
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(66, 224)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(281, 15)
        Me.Label47.TabIndex = 11
        Me.Label47.Text = "Hintergrund der Startseite ändern erlauben"
        '
        'MetroButton11
        '
        Me.MetroButton11.Location = New System.Drawing.Point(528, 412)
        Me.MetroButton11.Name = "MetroButton11"
        Me.MetroButton11.Size = New System.Drawing.Size(180, 30)
        Me.MetroButton11.TabIndex = 12
        Me.MetroButton11.Text = "Standard wiederherstellen"
        Me.MetroButton11.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(20, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(320, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(360, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(348, 23)
        Me.TextBox2.TabIndex = 1
        '
        'MetroButton14
        '
        Me.MetroButton14.Location = New System.Drawing.Point(360, 52)
        Me.MetroButton14.Name = "MetroButton14"
        Me.MetroButton14.Size = New System.Drawing.Size(260, 30)
        Me.MetroButton14.TabIndex = 2
        Me.MetroButton14.Text = "Hintergrundbild auswählen ..."
        Me.MetroButton14.UseVisualStyleBackColor = True
        '
        'MetroButton6
        '
        Me.MetroButton6.Location = New System.Drawing.Point(360, 100)
        Me.MetroButton6.Name = "MetroButton6"
        Me.MetroButton6.Size = New System.Drawing.Size(260, 30)
        Me.MetroButton6.TabIndex = 3
        Me.MetroButton6.Text = "Als Anmeldehintergrund übernehmen"
        Me.MetroButton6.UseVisualStyleBackColor = True
        '
        'MetroButton7
        '
        Me.MetroButton7.Location = New System.Drawing.Point(360, 138)
        Me.MetroButton7.Name = "MetroButton7"
        Me.MetroButton7.Size = New System.Drawing.Size(260, 30)
        Me.MetroButton7.TabIndex = 4
        Me.MetroButton7.Text = "Standardhintergrund wiederherstellen"
        Me.MetroButton7.UseVisualStyleBackColor = True
        '
        'MetroButton13
        '
        Me.MetroButton13.Location = New System.Drawing.Point(360, 190)
        Me.MetroButton13.Name = "MetroButton13"
        Me.MetroButton13.Size = New System.Drawing.Size(260, 30)
        Me.MetroButton13.TabIndex = 5
        Me.MetroButton13.Text = "Erweiterte Optionen ..."
        Me.MetroButton13.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(20, 24)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(103, 15)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Betriebssystem:"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(170, 21)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(538, 23)
        Me.TextBox4.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(20, 60)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(89, 15)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "Computername:"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(170, 57)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(538, 23)
        Me.TextBox5.TabIndex = 3
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(20, 96)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(70, 15)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = "Prozessor:"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(170, 93)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(538, 23)
        Me.TextBox6.TabIndex = 5
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(20, 132)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(109, 15)
        Me.Label58.TabIndex = 6
        Me.Label58.Text = "Arbeitsspeicher:"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(170, 129)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(538, 23)
        Me.TextBox7.TabIndex = 7
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(20, 168)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(63, 15)
        Me.Label59.TabIndex = 8
        Me.Label59.Text = "Benutzer:"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(170, 165)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(538, 23)
        Me.TextBox8.TabIndex = 9
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(20, 204)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(136, 15)
        Me.Label60.TabIndex = 10
        Me.Label60.Text = "Bildschirmauflösung:"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(170, 201)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(538, 23)
        Me.TextBox9.TabIndex = 11
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(20, 240)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(129, 15)
        Me.Label61.TabIndex = 12
        Me.Label61.Text = "Internetverbindung:"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(170, 237)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(538, 23)
        Me.TextBox10.TabIndex = 13
        '
        'MetroButton8
        '
        Me.MetroButton8.Location = New System.Drawing.Point(20, 290)
        Me.MetroButton8.Name = "MetroButton8"
        Me.MetroButton8.Size = New System.Drawing.Size(220, 30)
        Me.MetroButton8.TabIndex = 14
        Me.MetroButton8.Text = "Weitere Informationen ..."
        Me.MetroButton8.UseVisualStyleBackColor = True
        '
        'MetroButton9
        '
        Me.MetroButton9.Location = New System.Drawing.Point(250, 290)
        Me.MetroButton9.Name = "MetroButton9"
        Me.MetroButton9.Size = New System.Drawing.Size(220, 30)
        Me.MetroButton9.TabIndex = 15
        Me.MetroButton9.Text = "Übersicht aktualisieren"
        Me.MetroButton9.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Werkzeuge"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(294, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Weitere Programme, die TweakUtils mitbringt:"
        '
        'CommandLink5
        '
        Me.CommandLink5.DescriptionText = "Nimmt den ganzen Bildschirm oder einen gewählten Bereich auf."
        Me.CommandLink5.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CommandLink5.HeaderText = "Bildschirmfoto"
        Me.CommandLink5.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CommandLink5.ImageVerticalAlign = Windows.Forms.CommandLink.VerticalAlign.Top
        Me.CommandLink5.Location = New System.Drawing.Point(20, 80)
        Me.CommandLink5.Name = "CommandLink5"
        Me.CommandLink5.Size = New System.Drawing.Size(330, 74)
        Me.CommandLink5.TabIndex = 2
        '
        'CommandLink3
        '
        Me.CommandLink3.DescriptionText = "Lädt eine Datei aus dem Internet herunter."
        Me.CommandLink3.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CommandLink3.HeaderText = "Downloader"
        Me.CommandLink3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CommandLink3.ImageVerticalAlign = Windows.Forms.CommandLink.VerticalAlign.Top
        Me.CommandLink3.Location = New System.Drawing.Point(370, 80)
        Me.CommandLink3.Name = "CommandLink3"
        Me.CommandLink3.Size = New System.Drawing.Size(330, 74)
        Me.CommandLink3.TabIndex = 3
        '
        'CommandLink4
        '
        Me.CommandLink4.DescriptionText = "Lädt eine Datei auf einen FTP-Server hoch."
        Me.CommandLink4.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CommandLink4.HeaderText = "FTP-Uploader"
        Me.CommandLink4.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CommandLink4.ImageVerticalAlign = Windows.Forms.CommandLink.VerticalAlign.Top
        Me.CommandLink4.Location = New System.Drawing.Point(20, 164)
        Me.CommandLink4.Name = "CommandLink4"
        Me.CommandLink4.Size = New System.Drawing.Size(330, 74)
        Me.CommandLink4.TabIndex = 4
        '
        'CommandLink1
        '
        Me.CommandLink1.DescriptionText = "Schützt TweakUtils mit Benutzerkonten und Passwörtern."
        Me.CommandLink1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CommandLink1.HeaderText = "Passwortschutz"
        Me.CommandLink1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CommandLink1.ImageVerticalAlign = Windows.Forms.CommandLink.VerticalAlign.Top
        Me.CommandLink1.Location = New System.Drawing.Point(370, 164)
        Me.CommandLink1.Name = "CommandLink1"
        Me.CommandLink1.Size = New System.Drawing.Size(330, 74)
        Me.CommandLink1.TabIndex = 5
        '
        'CommandLink2
        '
        Me.CommandLink2.DescriptionText = "Lädt die neueste Version von TweakUtils herunter."
        Me.CommandLink2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CommandLink2.HeaderText = "Update herunterladen"
        Me.CommandLink2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CommandLink2.ImageVerticalAlign = Windows.Forms.CommandLink.VerticalAlign.Top
        Me.CommandLink2.Location = New System.Drawing.Point(20, 248)
        Me.CommandLink2.Name = "CommandLink2"
        Me.CommandLink2.Size = New System.Drawing.Size(330, 74)
        Me.CommandLink2.TabIndex = 6
        '
        'MetroGroup2
        '
        Me.MetroGroup2.Controls.Add(Me.MetroCheck1)
        Me.MetroGroup2.Controls.Add(Me.MetroCheck2)
        Me.MetroGroup2.Controls.Add(Me.MetroCheck3)
        Me.MetroGroup2.Location = New System.Drawing.Point(20, 20)
        Me.MetroGroup2.Name = "MetroGroup2"
        Me.MetroGroup2.Size = New System.Drawing.Size(688, 140)
        Me.MetroGroup2.TabIndex = 0
        Me.MetroGroup2.TabStop = False
        Me.MetroGroup2.Text = "Allgemein"
        '
        'MetroCheck1
        '
        Me.MetroCheck1.AutoSize = True
        Me.MetroCheck1.Location = New System.Drawing.Point(16, 34)
        Me.MetroCheck1.Name = "MetroCheck1"
        Me.MetroCheck1.Size = New System.Drawing.Size(294, 15)
        Me.MetroCheck1.TabIndex = 0
        Me.MetroCheck1.Text = "TweakUtils beim Anmelden automatisch starten"
        Me.MetroCheck1.UseVisualStyleBackColor = True
        '
        'MetroCheck2
        '
        Me.MetroCheck2.AutoSize = True
        Me.MetroCheck2.Location = New System.Drawing.Point(16, 66)
        Me.MetroCheck2.Name = "MetroCheck2"
        Me.MetroCheck2.Size = New System.Drawing.Size(353, 15)
        Me.MetroCheck2.TabIndex = 1
        Me.MetroCheck2.Text = "Glas-Design verwenden (TweakUtils wird neu gestartet)"
        Me.MetroCheck2.UseVisualStyleBackColor = True
        '
        'MetroCheck3
        '
        Me.MetroCheck3.AutoSize = True
        Me.MetroCheck3.Location = New System.Drawing.Point(16, 98)
        Me.MetroCheck3.Name = "MetroCheck3"
        Me.MetroCheck3.Size = New System.Drawing.Size(281, 15)
        Me.MetroCheck3.TabIndex = 2
        Me.MetroCheck3.Text = "TweakUtils in der Systemsteuerung anzeigen"
        Me.MetroCheck3.UseVisualStyleBackColor = True
        '
        'MetroButton12
        '
        Me.MetroButton12.Location = New System.Drawing.Point(20, 180)
        Me.MetroButton12.Name = "MetroButton12"
        Me.MetroButton12.Size = New System.Drawing.Size(240, 30)
        Me.MetroButton12.TabIndex = 1
        Me.MetroButton12.Text = "Bedienungsanleitung öffnen"
        Me.MetroButton12.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(20, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(100, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(119, 27)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = "TweakUtils"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(102, 58)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(538, 15)
        Me.Label63.TabIndex = 2
        Me.Label63.Text = "Passt Windows an Ihre Bedürfnisse an und zeigt Informationen über Ihren Computer."
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(20, 112)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(56, 15)
        Me.Label64.TabIndex = 3
        Me.Label64.Text = "Kontakt:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(120, 112)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(136, 15)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "kontakt@mail.example"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(20, 150)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(56, 15)
        Me.Label65.TabIndex = 5
        Me.Label65.Text = "Updates:"
        '
        'MetroButton10
        '
        Me.MetroButton10.Location = New System.Drawing.Point(120, 144)
        Me.MetroButton10.Name = "MetroButton10"
        Me.MetroButton10.Size = New System.Drawing.Size(220, 30)
        Me.MetroButton10.TabIndex = 6
        Me.MetroButton10.Text = "Nach Updates suchen"
        Me.MetroButton10.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(20, 200)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(631, 15)
        Me.Label66.TabIndex = 7
        Me.Label66.Text = "TweakUtils ändert Einstellungen von Windows. Legen Sie vorher einen Wiederherstellungspunkt an."
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(12, 10)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel1.Location = New System.Drawing.Point(66, 6)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(123, 32)
        Me.MetroLabel1.TabIndex = 2
        Me.MetroLabel1.Text = "TweakUtils"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Location = New System.Drawing.Point(69, 42)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(419, 15)
        Me.MetroLabel2.TabIndex = 3
        Me.MetroLabel2.Text = "Windows anpassen und Informationen über Ihren Computer anzeigen"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "TweakUtils"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GadgetVersionAnzeigenversteckenToolStripMenuItem, Me.EinstellungenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(247, 70)
        '
        'GadgetVersionAnzeigenversteckenToolStripMenuItem
        '
        Me.GadgetVersionAnzeigenversteckenToolStripMenuItem.Name = "GadgetVersionAnzeigenversteckenToolStripMenuItem"
        Me.GadgetVersionAnzeigenversteckenToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.GadgetVersionAnzeigenversteckenToolStripMenuItem.Text = "Gadget-Version anzeigen/verstecken"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 570)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GlassEnabled = False
        Me.GlassMargin = New System.Windows.Forms.Padding(0, 66, 0, 0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TweakUtils"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.MetroGroup2.ResumeLayout(False)
        Me.MetroGroup2.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents MetroSwitch5 As UIFramework.Switch
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch4 As UIFramework.Switch
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch3 As UIFramework.Switch
    Friend WithEvents MetroSwitch2 As UIFramework.Switch
    Friend WithEvents MetroSwitch1 As UIFramework.Switch
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch9 As UIFramework.Switch
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch8 As UIFramework.Switch
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch7 As UIFramework.Switch
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch6 As UIFramework.Switch
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MetroButton2 As UIFramework.Button
    Friend WithEvents MetroButton1 As UIFramework.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch10 As UIFramework.Switch
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch12 As UIFramework.Switch
    Friend WithEvents MetroSwitch11 As UIFramework.Switch
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch14 As UIFramework.Switch
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch13 As UIFramework.Switch
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents MetroButton5 As UIFramework.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch29 As UIFramework.Switch
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch28 As UIFramework.Switch
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch27 As UIFramework.Switch
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch26 As UIFramework.Switch
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch25 As UIFramework.Switch
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch24 As UIFramework.Switch
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch23 As UIFramework.Switch
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents MetroSwitch22 As UIFramework.Switch
    Friend WithEvents Label31 As System.Windows.Forms.Label
End Class
End Namespace
