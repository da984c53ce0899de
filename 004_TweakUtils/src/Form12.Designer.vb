Namespace TweakUtils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form12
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form12))
        Me.MetroProgress1 = New UIFramework.Progressbar()
        Me.MetroProgress2 = New UIFramework.Progressbar()
        Me.MetroProgress3 = New UIFramework.Progressbar()
        Me.MetroProgress4 = New UIFramework.Progressbar()
        Me.MetroProgress5 = New UIFramework.Progressbar()
        Me.MetroProgress6 = New UIFramework.Progressbar()
        Me.MetroProgress7 = New UIFramework.Progressbar()
        Me.MetroProgress8 = New UIFramework.Progressbar()
        Me.MetroLabel20 = New Windows.Forms.MetroLabel()
        Me.MetroLabel19 = New Windows.Forms.MetroLabel()
        Me.MetroLabel18 = New Windows.Forms.MetroLabel()
        Me.MetroLabel17 = New Windows.Forms.MetroLabel()
        Me.MetroProgress9 = New UIFramework.Progressbar()
        Me.MetroLabel16 = New Windows.Forms.MetroLabel()
        Me.MetroLabel9 = New Windows.Forms.MetroLabel()
        Me.MetroLabel15 = New Windows.Forms.MetroLabel()
        Me.MetroLabel8 = New Windows.Forms.MetroLabel()
        Me.MetroLabel14 = New Windows.Forms.MetroLabel()
        Me.MetroLabel1 = New Windows.Forms.MetroLabel()
        Me.MetroLabel13 = New Windows.Forms.MetroLabel()
        Me.MetroLabel7 = New Windows.Forms.MetroLabel()
        Me.MetroLabel12 = New Windows.Forms.MetroLabel()
        Me.MetroLabel11 = New Windows.Forms.MetroLabel()
        Me.MetroLabel6 = New Windows.Forms.MetroLabel()
        Me.MetroLabel10 = New Windows.Forms.MetroLabel()
        Me.MetroLabel5 = New Windows.Forms.MetroLabel()
        Me.MetroLabel4 = New Windows.Forms.MetroLabel()
        Me.MetroLabel3 = New Windows.Forms.MetroLabel()
        Me.MetroLabel2 = New Windows.Forms.MetroLabel()
        Me.CPU1 = New System.Diagnostics.PerformanceCounter()
        Me.CPU2 = New System.Diagnostics.PerformanceCounter()
        Me.CPU3 = New System.Diagnostics.PerformanceCounter()
        Me.CPU4 = New System.Diagnostics.PerformanceCounter()
        Me.CPU5 = New System.Diagnostics.PerformanceCounter()
        Me.CPU6 = New System.Diagnostics.PerformanceCounter()
        Me.CPU7 = New System.Diagnostics.PerformanceCounter()
        Me.CPU8 = New System.Diagnostics.PerformanceCounter()
        Me.CPUTotal = New System.Diagnostics.PerformanceCounter()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MetroProgress10 = New UIFramework.Progressbar()
        Me.MetroLabel21 = New Windows.Forms.MetroLabel()
        Me.MetroLabel22 = New Windows.Forms.MetroLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MetroLabel23 = New Windows.Forms.MetroLabel()
        Me.MetroLabel24 = New Windows.Forms.MetroLabel()
        CType(Me.CPU1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPU2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPU3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPU4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPU5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPU6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPU7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPU8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPUTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MetroProgress1
        '
        Me.MetroProgress1.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress1.Location = New System.Drawing.Point(27, 18)
        Me.MetroProgress1.Maximum = 100
        Me.MetroProgress1.Minimum = 0
        Me.MetroProgress1.Name = "MetroProgress1"
        Me.MetroProgress1.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress1.Size = New System.Drawing.Size(108, 13)
        Me.MetroProgress1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress1.TabIndex = 0
        Me.MetroProgress1.Value = 50L
        '
        'MetroProgress2
        '
        Me.MetroProgress2.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress2.Location = New System.Drawing.Point(27, 37)
        Me.MetroProgress2.Maximum = 100
        Me.MetroProgress2.Minimum = 0
        Me.MetroProgress2.Name = "MetroProgress2"
        Me.MetroProgress2.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress2.Size = New System.Drawing.Size(108, 13)
        Me.MetroProgress2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress2.TabIndex = 1
        Me.MetroProgress2.Value = 50L
        '
        'MetroProgress3
        '
        Me.MetroProgress3.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress3.Location = New System.Drawing.Point(27, 56)
        Me.MetroProgress3.Maximum = 100
        Me.MetroProgress3.Minimum = 0
        Me.MetroProgress3.Name = "MetroProgress3"
        Me.MetroProgress3.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress3.Size = New System.Drawing.Size(108, 13)
        Me.MetroProgress3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress3.TabIndex = 2
        Me.MetroProgress3.Value = 50L
        '
        'MetroProgress4
        '
        Me.MetroProgress4.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress4.Location = New System.Drawing.Point(27, 75)
        Me.MetroProgress4.Maximum = 100
        Me.MetroProgress4.Minimum = 0
        Me.MetroProgress4.Name = "MetroProgress4"
        Me.MetroProgress4.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress4.Size = New System.Drawing.Size(108, 13)
        Me.MetroProgress4.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress4.TabIndex = 3
        Me.MetroProgress4.Value = 50L
        '
        'MetroProgress5
        '
        Me.MetroProgress5.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress5.Location = New System.Drawing.Point(27, 94)
        Me.MetroProgress5.Maximum = 100
        Me.MetroProgress5.Minimum = 0
        Me.MetroProgress5.Name = "MetroProgress5"
        Me.MetroProgress5.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress5.Size = New System.Drawing.Size(108, 13)
        Me.MetroProgress5.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress5.TabIndex = 4
        Me.MetroProgress5.Value = 50L
        '
        'MetroProgress6
        '
        Me.MetroProgress6.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress6.Location = New System.Drawing.Point(27, 113)
        Me.MetroProgress6.Maximum = 100
        Me.MetroProgress6.Minimum = 0
        Me.MetroProgress6.Name = "MetroProgress6"
        Me.MetroProgress6.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress6.Size = New System.Drawing.Size(108, 13)
        Me.MetroProgress6.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress6.TabIndex = 5
        Me.MetroProgress6.Value = 50L
        '
        'MetroProgress7
        '
        Me.MetroProgress7.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress7.Location = New System.Drawing.Point(27, 132)
        Me.MetroProgress7.Maximum = 100
        Me.MetroProgress7.Minimum = 0
        Me.MetroProgress7.Name = "MetroProgress7"
        Me.MetroProgress7.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress7.Size = New System.Drawing.Size(108, 13)
        Me.MetroProgress7.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress7.TabIndex = 6
        Me.MetroProgress7.Value = 50L
        '
        'MetroProgress8
        '
        Me.MetroProgress8.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress8.Location = New System.Drawing.Point(27, 151)
        Me.MetroProgress8.Maximum = 100
        Me.MetroProgress8.Minimum = 0
        Me.MetroProgress8.Name = "MetroProgress8"
        Me.MetroProgress8.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress8.Size = New System.Drawing.Size(108, 13)
        Me.MetroProgress8.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress8.TabIndex = 7
        Me.MetroProgress8.Value = 50L
        '
        'MetroLabel20
        '
        Me.MetroLabel20.AutoSize = True
        Me.MetroLabel20.Location = New System.Drawing.Point(183, 56)
        Me.MetroLabel20.Name = "MetroLabel20"
        Me.MetroLabel20.Size = New System.Drawing.Size(63, 13)
        Me.MetroLabel20.TabIndex = 28
        Me.MetroLabel20.Text = "8 log. CPUs"
        '
        'MetroLabel19
        '
        Me.MetroLabel19.AutoSize = True
        Me.MetroLabel19.Location = New System.Drawing.Point(183, 37)
        Me.MetroLabel19.Name = "MetroLabel19"
        Me.MetroLabel19.Size = New System.Drawing.Size(44, 13)
        Me.MetroLabel19.TabIndex = 27
        Me.MetroLabel19.Text = "4 Kerne"
        '
        'MetroLabel18
        '
        Me.MetroLabel18.AutoSize = True
        Me.MetroLabel18.Location = New System.Drawing.Point(183, 18)
        Me.MetroLabel18.Name = "MetroLabel18"
        Me.MetroLabel18.Size = New System.Drawing.Size(52, 13)
        Me.MetroLabel18.TabIndex = 26
        Me.MetroLabel18.Text = "T = 50 °C"
        '
        'MetroLabel17
        '
        Me.MetroLabel17.AutoSize = True
        Me.MetroLabel17.Location = New System.Drawing.Point(141, 170)
        Me.MetroLabel17.Name = "MetroLabel17"
        Me.MetroLabel17.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel17.TabIndex = 25
        Me.MetroLabel17.Text = "100 %"
        '
        'MetroProgress9
        '
        Me.MetroProgress9.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress9.Location = New System.Drawing.Point(12, 170)
        Me.MetroProgress9.Maximum = 100
        Me.MetroProgress9.Minimum = 0
        Me.MetroProgress9.Name = "MetroProgress9"
        Me.MetroProgress9.Orientation = UIFramework.BarOrientation.Horizontal
        Me.MetroProgress9.Size = New System.Drawing.Size(123, 16)
        Me.MetroProgress9.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress9.TabIndex = 24
        Me.MetroProgress9.Value = 0L
        '
        'MetroLabel16
        '
        Me.MetroLabel16.AutoSize = True
        Me.MetroLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel16.Location = New System.Drawing.Point(141, 151)
        Me.MetroLabel16.Name = "MetroLabel16"
        Me.MetroLabel16.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel16.TabIndex = 23
        Me.MetroLabel16.Text = "100 %"
        '
        'MetroLabel9
        '
        Me.MetroLabel9.AutoSize = True
        Me.MetroLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel9.Location = New System.Drawing.Point(141, 18)
        Me.MetroLabel9.Name = "MetroLabel9"
        Me.MetroLabel9.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel9.TabIndex = 16
        Me.MetroLabel9.Text = "100 %"
        '
        'MetroLabel15
        '
        Me.MetroLabel15.AutoSize = True
        Me.MetroLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel15.Location = New System.Drawing.Point(141, 132)
        Me.MetroLabel15.Name = "MetroLabel15"
        Me.MetroLabel15.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel15.TabIndex = 22
        Me.MetroLabel15.Text = "100 %"
        '
        'MetroLabel8
        '
        Me.MetroLabel8.AutoSize = True
        Me.MetroLabel8.Location = New System.Drawing.Point(12, 151)
        Me.MetroLabel8.Name = "MetroLabel8"
        Me.MetroLabel8.Size = New System.Drawing.Size(13, 13)
        Me.MetroLabel8.TabIndex = 15
        Me.MetroLabel8.Text = "8"
        '
        'MetroLabel14
        '
        Me.MetroLabel14.AutoSize = True
        Me.MetroLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel14.Location = New System.Drawing.Point(141, 113)
        Me.MetroLabel14.Name = "MetroLabel14"
        Me.MetroLabel14.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel14.TabIndex = 21
        Me.MetroLabel14.Text = "100 %"
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Location = New System.Drawing.Point(12, 18)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(13, 13)
        Me.MetroLabel1.TabIndex = 8
        Me.MetroLabel1.Text = "1"
        '
        'MetroLabel13
        '
        Me.MetroLabel13.AutoSize = True
        Me.MetroLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel13.Location = New System.Drawing.Point(141, 94)
        Me.MetroLabel13.Name = "MetroLabel13"
        Me.MetroLabel13.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel13.TabIndex = 20
        Me.MetroLabel13.Text = "100 %"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Location = New System.Drawing.Point(12, 132)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(13, 13)
        Me.MetroLabel7.TabIndex = 14
        Me.MetroLabel7.Text = "7"
        '
        'MetroLabel12
        '
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel12.Location = New System.Drawing.Point(141, 75)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel12.TabIndex = 19
        Me.MetroLabel12.Text = "100 %"
        '
        'MetroLabel11
        '
        Me.MetroLabel11.AutoSize = True
        Me.MetroLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel11.Location = New System.Drawing.Point(141, 56)
        Me.MetroLabel11.Name = "MetroLabel11"
        Me.MetroLabel11.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel11.TabIndex = 18
        Me.MetroLabel11.Text = "100 %"
        '
        'MetroLabel6
        '
        Me.MetroLabel6.AutoSize = True
        Me.MetroLabel6.Location = New System.Drawing.Point(12, 113)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(13, 13)
        Me.MetroLabel6.TabIndex = 13
        Me.MetroLabel6.Text = "6"
        '
        'MetroLabel10
        '
        Me.MetroLabel10.AutoSize = True
        Me.MetroLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel10.Location = New System.Drawing.Point(141, 37)
        Me.MetroLabel10.Name = "MetroLabel10"
        Me.MetroLabel10.Size = New System.Drawing.Size(36, 13)
        Me.MetroLabel10.TabIndex = 17
        Me.MetroLabel10.Text = "100 %"
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Location = New System.Drawing.Point(12, 94)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(13, 13)
        Me.MetroLabel5.TabIndex = 12
        Me.MetroLabel5.Text = "5"
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Location = New System.Drawing.Point(12, 75)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(13, 13)
        Me.MetroLabel4.TabIndex = 11
        Me.MetroLabel4.Text = "4"
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.Location = New System.Drawing.Point(12, 56)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(13, 13)
        Me.MetroLabel3.TabIndex = 10
        Me.MetroLabel3.Text = "3"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Location = New System.Drawing.Point(12, 37)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(13, 13)
        Me.MetroLabel2.TabIndex = 9
        Me.MetroLabel2.Text = "2"
        '
        'CPU1
        '
        Me.CPU1.CategoryName = "Processor"
        Me.CPU1.CounterName = "% Processor Time"
        Me.CPU1.InstanceName = "0"
        '
        'CPU2
        '
        Me.CPU2.CategoryName = "Processor"
        Me.CPU2.CounterName = "% Processor Time"
        Me.CPU2.InstanceName = "1"
        '
        'CPU3
        '
        Me.CPU3.CategoryName = "Processor"
        Me.CPU3.CounterName = "% Processor Time"
        Me.CPU3.InstanceName = "2"
        '
        'CPU4
        '
        Me.CPU4.CategoryName = "Processor"
        Me.CPU4.CounterName = "% Processor Time"
        Me.CPU4.InstanceName = "3"
        '
        'CPU5
        '
        Me.CPU5.CategoryName = "Processor"
        Me.CPU5.CounterName = "% Processor Time"
        Me.CPU5.InstanceName = "4"
        '
        'CPU6
        '
        Me.CPU6.CategoryName = "Processor"
        Me.CPU6.CounterName = "% Processor Time"
        Me.CPU6.InstanceName = "5"
        '
        'CPU7
        '
        Me.CPU7.CategoryName = "Processor"
        Me.CPU7.CounterName = "% Processor Time"
        Me.CPU7.InstanceName = "6"
        '
        'CPU8
        '
        Me.CPU8.CategoryName = "Processor"
        Me.CPU8.CounterName = "% Processor Time"
        Me.CPU8.InstanceName = "7"
        '
        'CPUTotal
        '
        Me.CPUTotal.CategoryName = "Processor"
        Me.CPUTotal.CounterName = "% Processor Time"
        Me.CPUTotal.InstanceName = "_Total"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 400
        '
        'MetroProgress10
        '
        Me.MetroProgress10.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress10.Location = New System.Drawing.Point(265, 20)
        Me.MetroProgress10.Maximum = 100
        Me.MetroProgress10.Minimum = 0
        Me.MetroProgress10.Name = "MetroProgress10"
        Me.MetroProgress10.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress10.Size = New System.Drawing.Size(13, 165)
        Me.MetroProgress10.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress10.TabIndex = 0
        Me.MetroProgress10.Value = 0L
        '
        'MetroLabel21
        '
        Me.MetroLabel21.AutoSize = True
        Me.MetroLabel21.Location = New System.Drawing.Point(283, 139)
        Me.MetroLabel21.Name = "MetroLabel21"
        Me.MetroLabel21.Size = New System.Drawing.Size(72, 13)
        Me.MetroLabel21.TabIndex = 1
        Me.MetroLabel21.Text = "MetroLabel21"
        '
        'MetroLabel22
        '
        Me.MetroLabel22.AutoSize = True
        Me.MetroLabel22.Location = New System.Drawing.Point(283, 158)
        Me.MetroLabel22.Name = "MetroLabel22"
        Me.MetroLabel22.Size = New System.Drawing.Size(72, 13)
        Me.MetroLabel22.TabIndex = 2
        Me.MetroLabel22.Text = "MetroLabel22"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(253, -4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 215)
        Me.Label1.TabIndex = 29
        '
        'MetroLabel23
        '
        Me.MetroLabel23.AutoSize = True
        Me.MetroLabel23.Location = New System.Drawing.Point(5, 0)
        Me.MetroLabel23.Name = "MetroLabel23"
        Me.MetroLabel23.Size = New System.Drawing.Size(56, 13)
        Me.MetroLabel23.TabIndex = 30
        Me.MetroLabel23.Text = "Prozessor:"
        '
        'MetroLabel24
        '
        Me.MetroLabel24.AutoSize = True
        Me.MetroLabel24.Location = New System.Drawing.Point(260, 0)
        Me.MetroLabel24.Name = "MetroLabel24"
        Me.MetroLabel24.Size = New System.Drawing.Size(82, 13)
        Me.MetroLabel24.TabIndex = 31
        Me.MetroLabel24.Text = "Arbeitsspeicher:"
        '
        'Form12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 189)
        Me.ControlBox = False
        Me.Controls.Add(Me.MetroLabel24)
        Me.Controls.Add(Me.MetroLabel23)
        Me.Controls.Add(Me.MetroLabel22)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MetroLabel21)
        Me.Controls.Add(Me.MetroLabel20)
        Me.Controls.Add(Me.MetroProgress10)
        Me.Controls.Add(Me.MetroLabel19)
        Me.Controls.Add(Me.MetroLabel18)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.MetroLabel17)
        Me.Controls.Add(Me.MetroProgress5)
        Me.Controls.Add(Me.MetroProgress9)
        Me.Controls.Add(Me.MetroProgress4)
        Me.Controls.Add(Me.MetroLabel16)
        Me.Controls.Add(Me.MetroProgress6)
        Me.Controls.Add(Me.MetroLabel9)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.MetroLabel15)
        Me.Controls.Add(Me.MetroProgress3)
        Me.Controls.Add(Me.MetroLabel8)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.MetroLabel14)
        Me.Controls.Add(Me.MetroProgress7)
        Me.Controls.Add(Me.MetroLabel4)
        Me.Controls.Add(Me.MetroLabel13)
        Me.Controls.Add(Me.MetroProgress2)
        Me.Controls.Add(Me.MetroLabel7)
        Me.Controls.Add(Me.MetroLabel5)
        Me.Controls.Add(Me.MetroLabel12)
        Me.Controls.Add(Me.MetroProgress8)
        Me.Controls.Add(Me.MetroProgress1)
        Me.Controls.Add(Me.MetroLabel10)
        Me.Controls.Add(Me.MetroLabel11)
        Me.Controls.Add(Me.MetroLabel6)
        Me.FullGlass = True
        Me.GlassEnabled = False
        Me.GlassMargin = New System.Windows.Forms.Padding(-1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(387, 205)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(387, 205)
        Me.Name = "Form12"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.CPU1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CPU2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CPU3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CPU4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CPU5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CPU6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CPU7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CPU8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CPUTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MetroProgress1 As UIFramework.Progressbar
    Friend WithEvents MetroProgress2 As UIFramework.Progressbar
    Friend WithEvents MetroProgress3 As UIFramework.Progressbar
    Friend WithEvents MetroProgress4 As UIFramework.Progressbar
    Friend WithEvents MetroProgress5 As UIFramework.Progressbar
    Friend WithEvents MetroProgress6 As UIFramework.Progressbar
    Friend WithEvents MetroProgress7 As UIFramework.Progressbar
    Friend WithEvents MetroProgress8 As UIFramework.Progressbar
    Friend WithEvents MetroLabel17 As Windows.Forms.MetroLabel
    Friend WithEvents MetroProgress9 As UIFramework.Progressbar
    Friend WithEvents MetroLabel16 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel9 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel15 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel8 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel14 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel1 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel13 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel7 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel12 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel11 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel6 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel10 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel5 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel4 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel3 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel2 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel20 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel19 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel18 As Windows.Forms.MetroLabel
    Friend WithEvents CPU1 As System.Diagnostics.PerformanceCounter
    Friend WithEvents CPU2 As System.Diagnostics.PerformanceCounter
    Friend WithEvents CPU3 As System.Diagnostics.PerformanceCounter
    Friend WithEvents CPU4 As System.Diagnostics.PerformanceCounter
    Friend WithEvents CPU5 As System.Diagnostics.PerformanceCounter
    Friend WithEvents CPU6 As System.Diagnostics.PerformanceCounter
    Friend WithEvents CPU7 As System.Diagnostics.PerformanceCounter
    Friend WithEvents CPU8 As System.Diagnostics.PerformanceCounter
    Friend WithEvents CPUTotal As System.Diagnostics.PerformanceCounter
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MetroLabel21 As Windows.Forms.MetroLabel
    Friend WithEvents MetroProgress10 As UIFramework.Progressbar
    Friend WithEvents MetroLabel22 As Windows.Forms.MetroLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MetroLabel23 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel24 As Windows.Forms.MetroLabel
End Class
End Namespace
