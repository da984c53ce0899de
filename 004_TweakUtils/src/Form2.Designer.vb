Namespace TweakUtils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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

    'HINWEIS: Die Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.MetroProgress1 = New UIFramework.Progressbar()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DetailsAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.MetroProgress3 = New UIFramework.Progressbar()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.MetroProgress2 = New UIFramework.Progressbar()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CPUCounter = New System.Diagnostics.PerformanceCounter()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeinstallierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.CPUCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.Color.White
        Me.TextBox68.Location = New System.Drawing.Point(136, 188)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.ReadOnly = True
        Me.TextBox68.Size = New System.Drawing.Size(340, 23)
        Me.TextBox68.TabIndex = 22
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.Color.White
        Me.TextBox67.Location = New System.Drawing.Point(136, 159)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.ReadOnly = True
        Me.TextBox67.Size = New System.Drawing.Size(340, 23)
        Me.TextBox67.TabIndex = 21
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(53, 191)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(60, 15)
        Me.Label75.TabIndex = 20
        Me.Label75.Text = "L3-Cache:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(52, 162)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(60, 15)
        Me.Label74.TabIndex = 19
        Me.Label74.Text = "L2-Cache:"
        '
        'TextBox66
        '
        Me.TextBox66.BackColor = System.Drawing.Color.White
        Me.TextBox66.Location = New System.Drawing.Point(136, 130)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.ReadOnly = True
        Me.TextBox66.Size = New System.Drawing.Size(340, 23)
        Me.TextBox66.TabIndex = 18
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(52, 137)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(40, 15)
        Me.Label73.TabIndex = 17
        Me.Label73.Text = "Kerne:"
        '
        'MetroProgress1
        '
        Me.MetroProgress1.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.MetroProgress1.Location = New System.Drawing.Point(52, 229)
        Me.MetroProgress1.Maximum = CType(100, Long)
        Me.MetroProgress1.Minimum = CType(0, Long)
        Me.MetroProgress1.Name = "MetroProgress1"
        Me.MetroProgress1.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress1.Size = New System.Drawing.Size(23, 204)
        Me.MetroProgress1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress1.TabIndex = 16
        Me.MetroProgress1.Value = CType(0, Long)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailsAnzeigenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(160, 26)
        '
        'DetailsAnzeigenToolStripMenuItem
        '
        Me.DetailsAnzeigenToolStripMenuItem.Name = "DetailsAnzeigenToolStripMenuItem"
        Me.DetailsAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DetailsAnzeigenToolStripMenuItem.Text = "Details anzeigen"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(80, 418)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(0, 15)
        Me.Label23.TabIndex = 15
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.Color.White
        Me.TextBox19.Location = New System.Drawing.Point(136, 101)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(340, 23)
        Me.TextBox19.TabIndex = 13
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.White
        Me.TextBox18.Location = New System.Drawing.Point(136, 72)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.Size = New System.Drawing.Size(340, 23)
        Me.TextBox18.TabIndex = 12
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.White
        Me.TextBox17.Location = New System.Drawing.Point(136, 43)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(340, 23)
        Me.TextBox17.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(52, 98)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 30)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Logische" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Prozessoren:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(52, 75)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 15)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Temperatur:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(52, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 15)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Taktrate:"
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.White
        Me.TextBox16.Location = New System.Drawing.Point(136, 14)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(340, 23)
        Me.TextBox16.TabIndex = 7
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(52, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 15)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Name:"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.Location = New System.Drawing.Point(170, 194)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(306, 23)
        Me.TextBox6.TabIndex = 23
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.Location = New System.Drawing.Point(170, 164)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(306, 23)
        Me.TextBox5.TabIndex = 23
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.Location = New System.Drawing.Point(170, 115)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(306, 23)
        Me.TextBox4.TabIndex = 22
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.Location = New System.Drawing.Point(170, 85)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(306, 23)
        Me.TextBox3.TabIndex = 21
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Location = New System.Drawing.Point(170, 55)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(306, 23)
        Me.TextBox2.TabIndex = 20
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(170, 25)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(306, 23)
        Me.TextBox1.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(55, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Beschreibung:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Computername:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(55, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "UUID:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Hersteller:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(55, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Produktfamilie:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(55, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Produktname:"
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(171, 33)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(312, 23)
        Me.TextBox59.TabIndex = 2
        '
        'ListBox3
        '
        Me.ListBox3.BackColor = System.Drawing.Color.White
        Me.ListBox3.ForeColor = System.Drawing.Color.Black
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 15
        Me.ListBox3.Location = New System.Drawing.Point(50, 74)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(365, 184)
        Me.ListBox3.TabIndex = 1
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(56, 37)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(97, 15)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "Standarddrucker:"
        '
        'TextBox65
        '
        Me.TextBox65.BackColor = System.Drawing.Color.White
        Me.TextBox65.Location = New System.Drawing.Point(43, 172)
        Me.TextBox65.Multiline = True
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.ReadOnly = True
        Me.TextBox65.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox65.Size = New System.Drawing.Size(441, 124)
        Me.TextBox65.TabIndex = 11
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(241, 317)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(192, 23)
        Me.ComboBox1.TabIndex = 10
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(34, 320)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(199, 15)
        Me.Label44.TabIndex = 9
        Me.Label44.Text = "Unterstützte Bildschirmauflösungen:"
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.White
        Me.TextBox37.Location = New System.Drawing.Point(173, 132)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(291, 23)
        Me.TextBox37.TabIndex = 7
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.White
        Me.TextBox36.Location = New System.Drawing.Point(173, 103)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(291, 23)
        Me.TextBox36.TabIndex = 6
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.Color.White
        Me.TextBox35.Location = New System.Drawing.Point(173, 74)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(291, 23)
        Me.TextBox35.TabIndex = 5
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.White
        Me.TextBox34.Location = New System.Drawing.Point(173, 32)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(291, 23)
        Me.TextBox34.TabIndex = 4
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(56, 135)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(56, 15)
        Me.Label43.TabIndex = 3
        Me.Label43.Text = "Farbtiefe:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(55, 108)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(65, 15)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Auflösung:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(56, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(72, 30)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "Anzahl der " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bildschirme:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(56, 35)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(96, 15)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Bildschirmname:"
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.Color.White
        Me.TextBox64.Location = New System.Drawing.Point(40, 166)
        Me.TextBox64.Multiline = True
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.ReadOnly = True
        Me.TextBox64.Size = New System.Drawing.Size(415, 194)
        Me.TextBox64.TabIndex = 9
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(41, 130)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(320, 23)
        Me.ComboBox4.TabIndex = 8
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.Color.White
        Me.TextBox53.Location = New System.Drawing.Point(175, 81)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.ReadOnly = True
        Me.TextBox53.Size = New System.Drawing.Size(280, 23)
        Me.TextBox53.TabIndex = 5
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.Color.White
        Me.TextBox52.Location = New System.Drawing.Point(175, 52)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.ReadOnly = True
        Me.TextBox52.Size = New System.Drawing.Size(280, 23)
        Me.TextBox52.TabIndex = 4
        '
        'TextBox51
        '
        Me.TextBox51.BackColor = System.Drawing.Color.White
        Me.TextBox51.Location = New System.Drawing.Point(175, 23)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.ReadOnly = True
        Me.TextBox51.Size = New System.Drawing.Size(280, 23)
        Me.TextBox51.TabIndex = 3
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(39, 84)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(108, 15)
        Me.Label62.TabIndex = 2
        Me.Label62.Text = "Verbindungsstatus:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(39, 55)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(128, 15)
        Me.Label61.TabIndex = 1
        Me.Label61.Text = "Öffentliche IP-Adresse:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(39, 26)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(103, 15)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Lokale IP-Adresse:"
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.White
        Me.TextBox15.Location = New System.Drawing.Point(175, 258)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(306, 23)
        Me.TextBox15.TabIndex = 27
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.White
        Me.TextBox14.Location = New System.Drawing.Point(175, 228)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(306, 23)
        Me.TextBox14.TabIndex = 26
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.White
        Me.TextBox13.Location = New System.Drawing.Point(175, 198)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(306, 23)
        Me.TextBox13.TabIndex = 26
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        Me.TextBox12.Location = New System.Drawing.Point(175, 168)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(306, 23)
        Me.TextBox12.TabIndex = 25
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        Me.TextBox11.Location = New System.Drawing.Point(175, 138)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(306, 23)
        Me.TextBox11.TabIndex = 24
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Location = New System.Drawing.Point(175, 108)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(306, 23)
        Me.TextBox10.TabIndex = 23
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.Location = New System.Drawing.Point(175, 78)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(306, 23)
        Me.TextBox9.TabIndex = 22
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.Location = New System.Drawing.Point(175, 48)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(306, 23)
        Me.TextBox8.TabIndex = 21
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Location = New System.Drawing.Point(175, 18)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(306, 23)
        Me.TextBox7.TabIndex = 20
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(57, 262)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 15)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Bootmodus:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(57, 232)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Produkt ID:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(57, 202)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 15)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Produktschlüssel:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(57, 172)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Plattform:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(57, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Architektur:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(57, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 15)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Codename:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(57, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Version:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(57, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "NT Version:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(57, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Bezeichnung:"
        '
        'TextBox63
        '
        Me.TextBox63.BackColor = System.Drawing.Color.White
        Me.TextBox63.Location = New System.Drawing.Point(156, 172)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.ReadOnly = True
        Me.TextBox63.Size = New System.Drawing.Size(301, 23)
        Me.TextBox63.TabIndex = 8
        '
        'TextBox62
        '
        Me.TextBox62.BackColor = System.Drawing.Color.White
        Me.TextBox62.Location = New System.Drawing.Point(156, 143)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.ReadOnly = True
        Me.TextBox62.Size = New System.Drawing.Size(301, 23)
        Me.TextBox62.TabIndex = 7
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.Color.White
        Me.TextBox61.Location = New System.Drawing.Point(156, 114)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.ReadOnly = True
        Me.TextBox61.Size = New System.Drawing.Size(301, 23)
        Me.TextBox61.TabIndex = 6
        '
        'TextBox60
        '
        Me.TextBox60.BackColor = System.Drawing.Color.White
        Me.TextBox60.Location = New System.Drawing.Point(156, 85)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.ReadOnly = True
        Me.TextBox60.Size = New System.Drawing.Size(301, 23)
        Me.TextBox60.TabIndex = 5
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Microsoft Office 2007", "Microsoft Office 2010", "Microsoft Office 2013"})
        Me.ComboBox3.Location = New System.Drawing.Point(36, 31)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(229, 23)
        Me.ComboBox3.TabIndex = 4
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(61, 177)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(74, 15)
        Me.Label72.TabIndex = 3
        Me.Label72.Text = "Product Key:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(61, 146)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(66, 15)
        Me.Label71.TabIndex = 2
        Me.Label71.Text = "Product ID:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(61, 117)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(75, 15)
        Me.Label70.TabIndex = 1
        Me.Label70.Text = "Service Pack:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(61, 88)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(42, 15)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Name:"
        '
        'TextBox58
        '
        Me.TextBox58.BackColor = System.Drawing.Color.White
        Me.TextBox58.Location = New System.Drawing.Point(159, 141)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.ReadOnly = True
        Me.TextBox58.Size = New System.Drawing.Size(301, 23)
        Me.TextBox58.TabIndex = 9
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.Color.White
        Me.TextBox57.Location = New System.Drawing.Point(159, 112)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.ReadOnly = True
        Me.TextBox57.Size = New System.Drawing.Size(301, 23)
        Me.TextBox57.TabIndex = 8
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.White
        Me.TextBox56.Location = New System.Drawing.Point(159, 83)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.ReadOnly = True
        Me.TextBox56.Size = New System.Drawing.Size(301, 23)
        Me.TextBox56.TabIndex = 7
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.Color.White
        Me.TextBox55.Location = New System.Drawing.Point(159, 54)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.ReadOnly = True
        Me.TextBox55.Size = New System.Drawing.Size(301, 23)
        Me.TextBox55.TabIndex = 6
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.Color.White
        Me.TextBox54.Location = New System.Drawing.Point(159, 25)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.ReadOnly = True
        Me.TextBox54.Size = New System.Drawing.Size(301, 23)
        Me.TextBox54.TabIndex = 5
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(45, 144)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(106, 15)
        Me.Label67.TabIndex = 4
        Me.Label67.Text = "UMSCHALT-Taste:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(45, 114)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(71, 15)
        Me.Label66.TabIndex = 3
        Me.Label66.Text = "STRG-Taste:"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(44, 86)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(64, 15)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "ALT-Taste:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(45, 57)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(43, 15)
        Me.Label64.TabIndex = 1
        Me.Label64.Text = "Rollen:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(45, 28)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(92, 15)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Umschaltsperre:"
        '
        'TextBox50
        '
        Me.TextBox50.BackColor = System.Drawing.Color.White
        Me.TextBox50.Location = New System.Drawing.Point(164, 208)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.ReadOnly = True
        Me.TextBox50.Size = New System.Drawing.Size(301, 23)
        Me.TextBox50.TabIndex = 13
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.Color.White
        Me.TextBox49.Location = New System.Drawing.Point(164, 179)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.ReadOnly = True
        Me.TextBox49.Size = New System.Drawing.Size(301, 23)
        Me.TextBox49.TabIndex = 12
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.Color.White
        Me.TextBox48.Location = New System.Drawing.Point(164, 150)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.ReadOnly = True
        Me.TextBox48.Size = New System.Drawing.Size(301, 23)
        Me.TextBox48.TabIndex = 11
        '
        'TextBox47
        '
        Me.TextBox47.BackColor = System.Drawing.Color.White
        Me.TextBox47.Location = New System.Drawing.Point(164, 121)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.ReadOnly = True
        Me.TextBox47.Size = New System.Drawing.Size(301, 23)
        Me.TextBox47.TabIndex = 10
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.Color.White
        Me.TextBox46.Location = New System.Drawing.Point(164, 92)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.ReadOnly = True
        Me.TextBox46.Size = New System.Drawing.Size(301, 23)
        Me.TextBox46.TabIndex = 9
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.Color.White
        Me.TextBox45.Location = New System.Drawing.Point(164, 63)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.ReadOnly = True
        Me.TextBox45.Size = New System.Drawing.Size(301, 23)
        Me.TextBox45.TabIndex = 8
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.Color.White
        Me.TextBox44.Location = New System.Drawing.Point(164, 34)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.ReadOnly = True
        Me.TextBox44.Size = New System.Drawing.Size(301, 23)
        Me.TextBox44.TabIndex = 7
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(52, 213)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(60, 15)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "Hersteller:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(52, 183)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(21, 15)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "ID:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(52, 153)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(88, 15)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = "Seriennummer:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(52, 127)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(100, 15)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "Medium geladen:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(52, 95)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(58, 15)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "Laufwerk:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(52, 66)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(82, 15)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "Beschreibung:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(52, 37)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(42, 15)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Name:"
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.Color.White
        Me.TextBox43.Location = New System.Drawing.Point(161, 189)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ReadOnly = True
        Me.TextBox43.Size = New System.Drawing.Size(301, 23)
        Me.TextBox43.TabIndex = 11
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.White
        Me.TextBox42.Location = New System.Drawing.Point(161, 160)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.ReadOnly = True
        Me.TextBox42.Size = New System.Drawing.Size(301, 23)
        Me.TextBox42.TabIndex = 10
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.Color.White
        Me.TextBox41.Location = New System.Drawing.Point(161, 131)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.ReadOnly = True
        Me.TextBox41.Size = New System.Drawing.Size(301, 23)
        Me.TextBox41.TabIndex = 9
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.Color.White
        Me.TextBox40.Location = New System.Drawing.Point(161, 102)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.ReadOnly = True
        Me.TextBox40.Size = New System.Drawing.Size(301, 23)
        Me.TextBox40.TabIndex = 8
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.Color.White
        Me.TextBox39.Location = New System.Drawing.Point(161, 73)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ReadOnly = True
        Me.TextBox39.Size = New System.Drawing.Size(301, 23)
        Me.TextBox39.TabIndex = 7
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(62, 192)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(30, 15)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "Typ:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(62, 163)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(82, 15)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "Formatierung:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(62, 134)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(87, 15)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "Freier Speicher:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(62, 105)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(58, 15)
        Me.Label49.TabIndex = 3
        Me.Label49.Text = "Kapazität:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(62, 76)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(42, 15)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Name:"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(113, 26)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(211, 23)
        Me.ComboBox2.TabIndex = 1
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(43, 31)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(64, 15)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Laufwerke:"
        '
        'MetroProgress3
        '
        Me.MetroProgress3.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress3.Location = New System.Drawing.Point(227, 86)
        Me.MetroProgress3.Maximum = CType(100, Long)
        Me.MetroProgress3.Minimum = CType(0, Long)
        Me.MetroProgress3.Name = "MetroProgress3"
        Me.MetroProgress3.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress3.Size = New System.Drawing.Size(67, 134)
        Me.MetroProgress3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress3.TabIndex = 5
        Me.MetroProgress3.Value = CType(0, Long)
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(243, 223)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 15)
        Me.Label46.TabIndex = 3
        Me.Label46.Text = "100 %"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.White
        Me.TextBox38.Location = New System.Drawing.Point(140, 35)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(280, 23)
        Me.TextBox38.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(45, 38)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(66, 15)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Ladestatus:"
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.Color.White
        Me.TextBox33.Location = New System.Drawing.Point(185, 149)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.Size = New System.Drawing.Size(295, 23)
        Me.TextBox33.TabIndex = 9
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.White
        Me.TextBox32.Location = New System.Drawing.Point(185, 120)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(295, 23)
        Me.TextBox32.TabIndex = 8
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.White
        Me.TextBox31.Location = New System.Drawing.Point(185, 91)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(295, 23)
        Me.TextBox31.TabIndex = 7
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.Color.White
        Me.TextBox30.Location = New System.Drawing.Point(185, 62)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(295, 23)
        Me.TextBox30.TabIndex = 6
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.White
        Me.TextBox29.Location = New System.Drawing.Point(185, 33)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(295, 23)
        Me.TextBox29.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(55, 152)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(115, 15)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "Erscheinungsdatum:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(55, 123)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 15)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "Hersteller:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(55, 94)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 15)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Seriennummer:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(55, 65)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(49, 15)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "Version:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(55, 37)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 15)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Name:"
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.White
        Me.TextBox28.Location = New System.Drawing.Point(125, 192)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(346, 23)
        Me.TextBox28.TabIndex = 9
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.White
        Me.TextBox27.Location = New System.Drawing.Point(125, 153)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(346, 23)
        Me.TextBox27.TabIndex = 8
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.White
        Me.TextBox26.Location = New System.Drawing.Point(125, 105)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(346, 23)
        Me.TextBox26.TabIndex = 7
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.Color.White
        Me.TextBox25.Location = New System.Drawing.Point(125, 59)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(346, 23)
        Me.TextBox25.TabIndex = 6
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.White
        Me.TextBox24.Location = New System.Drawing.Point(125, 30)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(346, 23)
        Me.TextBox24.TabIndex = 5
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(47, 195)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 15)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Status:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(47, 143)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(66, 30)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Sekundärer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bus-Typ:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(47, 92)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(54, 30)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Primärer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bus-Typ:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(47, 63)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(21, 15)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "ID:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(47, 34)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(42, 15)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Name:"
        '
        'MetroProgress2
        '
        Me.MetroProgress2.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress2.Location = New System.Drawing.Point(61, 203)
        Me.MetroProgress2.Maximum = CType(100, Long)
        Me.MetroProgress2.Minimum = CType(0, Long)
        Me.MetroProgress2.Name = "MetroProgress2"
        Me.MetroProgress2.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress2.Size = New System.Drawing.Size(23, 223)
        Me.MetroProgress2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress2.TabIndex = 11
        Me.MetroProgress2.Value = CType(0, Long)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(90, 411)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(187, 15)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "0 MB von 0 MB werden verwendet"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(90, 390)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(0, 15)
        Me.Label28.TabIndex = 9
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.White
        Me.TextBox23.Location = New System.Drawing.Point(146, 150)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(334, 23)
        Me.TextBox23.TabIndex = 7
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.White
        Me.TextBox22.Location = New System.Drawing.Point(146, 111)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(334, 23)
        Me.TextBox22.TabIndex = 6
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.White
        Me.TextBox21.Location = New System.Drawing.Point(146, 71)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(334, 23)
        Me.TextBox21.TabIndex = 5
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.White
        Me.TextBox20.Location = New System.Drawing.Point(146, 32)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(334, 23)
        Me.TextBox20.TabIndex = 4
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(48, 140)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(78, 30)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Freier" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "virt. Speicher:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(49, 102)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 30)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Gesamter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "virt. Speicher:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(49, 62)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 30)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Freier " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "phys. Speicher:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(49, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(86, 30)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Gesamter " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "phys. Speicher:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(187, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 20)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Benutzergruppe"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(187, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 21)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Domäne"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(186, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(147, 30)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Benutzername"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'CPUCounter
        '
        Me.CPUCounter.CategoryName = "Processor"
        Me.CPUCounter.CounterName = "% Processor Time"
        Me.CPUCounter.InstanceName = "_Total"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(563, 503)
        Me.TabControl1.TabIndex = 49
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 44)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(555, 455)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Computer"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(142, 256)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(262, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TextBox15)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.TextBox13)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.TextBox12)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.TextBox11)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.TextBox10)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(555, 455)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Betriebssystem"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(71, 293)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(399, 150)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Location = New System.Drawing.Point(4, 44)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(555, 455)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Benutzer"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(31, 30)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(149, 148)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 6
        Me.PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox68)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.TextBox67)
        Me.TabPage4.Controls.Add(Me.Label75)
        Me.TabPage4.Controls.Add(Me.TextBox16)
        Me.TabPage4.Controls.Add(Me.Label74)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.TextBox66)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label73)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.MetroProgress1)
        Me.TabPage4.Controls.Add(Me.TextBox17)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.TextBox18)
        Me.TabPage4.Controls.Add(Me.TextBox19)
        Me.TabPage4.Controls.Add(Me.PictureBox4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 44)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(555, 455)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Prozessor"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(316, 218)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(200, 230)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 5
        Me.PictureBox4.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.MetroProgress2)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.TextBox23)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.TextBox22)
        Me.TabPage5.Controls.Add(Me.TextBox20)
        Me.TabPage5.Controls.Add(Me.TextBox21)
        Me.TabPage5.Location = New System.Drawing.Point(4, 44)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(555, 455)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Arbeitsspeicher"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TextBox28)
        Me.TabPage6.Controls.Add(Me.Label30)
        Me.TabPage6.Controls.Add(Me.TextBox27)
        Me.TabPage6.Controls.Add(Me.Label31)
        Me.TabPage6.Controls.Add(Me.TextBox26)
        Me.TabPage6.Controls.Add(Me.Label32)
        Me.TabPage6.Controls.Add(Me.TextBox25)
        Me.TabPage6.Controls.Add(Me.Label33)
        Me.TabPage6.Controls.Add(Me.TextBox24)
        Me.TabPage6.Controls.Add(Me.Label34)
        Me.TabPage6.Location = New System.Drawing.Point(4, 44)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(555, 455)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Hauptplatine"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TextBox33)
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.TabPage7.Controls.Add(Me.TextBox32)
        Me.TabPage7.Controls.Add(Me.Label36)
        Me.TabPage7.Controls.Add(Me.TextBox31)
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.TabPage7.Controls.Add(Me.TextBox30)
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.TabPage7.Controls.Add(Me.TextBox29)
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.TabPage7.Location = New System.Drawing.Point(4, 44)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(555, 455)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "BIOS"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TextBox65)
        Me.TabPage8.Controls.Add(Me.Label40)
        Me.TabPage8.Controls.Add(Me.ComboBox1)
        Me.TabPage8.Controls.Add(Me.Label41)
        Me.TabPage8.Controls.Add(Me.Label44)
        Me.TabPage8.Controls.Add(Me.Label42)
        Me.TabPage8.Controls.Add(Me.TextBox37)
        Me.TabPage8.Controls.Add(Me.Label43)
        Me.TabPage8.Controls.Add(Me.TextBox36)
        Me.TabPage8.Controls.Add(Me.TextBox34)
        Me.TabPage8.Controls.Add(Me.TextBox35)
        Me.TabPage8.Location = New System.Drawing.Point(4, 44)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(555, 455)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Grafik"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.MetroProgress3)
        Me.TabPage9.Controls.Add(Me.Label45)
        Me.TabPage9.Controls.Add(Me.TextBox38)
        Me.TabPage9.Controls.Add(Me.Label46)
        Me.TabPage9.Controls.Add(Me.PictureBox5)
        Me.TabPage9.Location = New System.Drawing.Point(4, 44)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(555, 455)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Akku"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(442, 21)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox5.TabIndex = 4
        Me.PictureBox5.TabStop = False
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.TextBox43)
        Me.TabPage10.Controls.Add(Me.Label47)
        Me.TabPage10.Controls.Add(Me.TextBox42)
        Me.TabPage10.Controls.Add(Me.ComboBox2)
        Me.TabPage10.Controls.Add(Me.TextBox41)
        Me.TabPage10.Controls.Add(Me.Label48)
        Me.TabPage10.Controls.Add(Me.TextBox40)
        Me.TabPage10.Controls.Add(Me.Label49)
        Me.TabPage10.Controls.Add(Me.TextBox39)
        Me.TabPage10.Controls.Add(Me.Label50)
        Me.TabPage10.Controls.Add(Me.Label52)
        Me.TabPage10.Controls.Add(Me.Label51)
        Me.TabPage10.Location = New System.Drawing.Point(4, 44)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(555, 455)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Laufwerke"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.TextBox50)
        Me.TabPage11.Controls.Add(Me.Label53)
        Me.TabPage11.Controls.Add(Me.TextBox49)
        Me.TabPage11.Controls.Add(Me.Label54)
        Me.TabPage11.Controls.Add(Me.TextBox48)
        Me.TabPage11.Controls.Add(Me.Label55)
        Me.TabPage11.Controls.Add(Me.TextBox47)
        Me.TabPage11.Controls.Add(Me.Label56)
        Me.TabPage11.Controls.Add(Me.TextBox46)
        Me.TabPage11.Controls.Add(Me.Label57)
        Me.TabPage11.Controls.Add(Me.TextBox45)
        Me.TabPage11.Controls.Add(Me.Label58)
        Me.TabPage11.Controls.Add(Me.TextBox44)
        Me.TabPage11.Controls.Add(Me.Label59)
        Me.TabPage11.Location = New System.Drawing.Point(4, 44)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(555, 455)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "DVD - Laufwerk"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.TextBox64)
        Me.TabPage12.Controls.Add(Me.Label60)
        Me.TabPage12.Controls.Add(Me.ComboBox4)
        Me.TabPage12.Controls.Add(Me.Label61)
        Me.TabPage12.Controls.Add(Me.Label62)
        Me.TabPage12.Controls.Add(Me.TextBox53)
        Me.TabPage12.Controls.Add(Me.TextBox51)
        Me.TabPage12.Controls.Add(Me.TextBox52)
        Me.TabPage12.Controls.Add(Me.Button1)
        Me.TabPage12.Location = New System.Drawing.Point(4, 44)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(555, 455)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Netzwerk"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(461, 53)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.TextBox58)
        Me.TabPage13.Controls.Add(Me.Label63)
        Me.TabPage13.Controls.Add(Me.TextBox57)
        Me.TabPage13.Controls.Add(Me.Label64)
        Me.TabPage13.Controls.Add(Me.TextBox56)
        Me.TabPage13.Controls.Add(Me.Label65)
        Me.TabPage13.Controls.Add(Me.TextBox55)
        Me.TabPage13.Controls.Add(Me.Label66)
        Me.TabPage13.Controls.Add(Me.TextBox54)
        Me.TabPage13.Controls.Add(Me.Label67)
        Me.TabPage13.Location = New System.Drawing.Point(4, 44)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(555, 455)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "Tastatur"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.TextBox59)
        Me.TabPage14.Controls.Add(Me.Label68)
        Me.TabPage14.Controls.Add(Me.ListBox3)
        Me.TabPage14.Location = New System.Drawing.Point(4, 44)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(555, 455)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "Drucker"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.PictureBox7)
        Me.TabPage15.Controls.Add(Me.ComboBox3)
        Me.TabPage15.Controls.Add(Me.PictureBox6)
        Me.TabPage15.Controls.Add(Me.Label69)
        Me.TabPage15.Controls.Add(Me.TextBox63)
        Me.TabPage15.Controls.Add(Me.Label70)
        Me.TabPage15.Controls.Add(Me.TextBox62)
        Me.TabPage15.Controls.Add(Me.Label71)
        Me.TabPage15.Controls.Add(Me.TextBox61)
        Me.TabPage15.Controls.Add(Me.Label72)
        Me.TabPage15.Controls.Add(Me.TextBox60)
        Me.TabPage15.Location = New System.Drawing.Point(4, 44)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(555, 455)
        Me.TabPage15.TabIndex = 14
        Me.TabPage15.Text = "Microsoft Office"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(30, 232)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(223, 64)
        Me.PictureBox7.TabIndex = 10
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(439, 21)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(52, 33)
        Me.PictureBox6.TabIndex = 9
        Me.PictureBox6.TabStop = False
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.ListView1)
        Me.TabPage16.Location = New System.Drawing.Point(4, 44)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(555, 455)
        Me.TabPage16.TabIndex = 15
        Me.TabPage16.Text = "Programme"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Location = New System.Drawing.Point(3, 3)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(549, 449)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeinstallierenToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(146, 26)
        '
        'DeinstallierenToolStripMenuItem
        '
        Me.DeinstallierenToolStripMenuItem.Name = "DeinstallierenToolStripMenuItem"
        Me.DeinstallierenToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.DeinstallierenToolStripMenuItem.Text = "Deinstallieren"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 503)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.GlassEnabled = False
        Me.GlassMargin = New System.Windows.Forms.Padding(0, 45, 0, 0)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informationen"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.CPUCounter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
End Class
End Namespace
