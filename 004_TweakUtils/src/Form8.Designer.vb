Namespace TweakUtils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form8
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form8))
        Me.MetroProgress1 = New UIFramework.Progressbar()
        Me.MetroLabel1 = New Windows.Forms.MetroLabel()
        Me.MetroProgress2 = New UIFramework.Progressbar()
        Me.MetroProgress3 = New UIFramework.Progressbar()
        Me.MetroProgress4 = New UIFramework.Progressbar()
        Me.MetroProgress5 = New UIFramework.Progressbar()
        Me.MetroProgress6 = New UIFramework.Progressbar()
        Me.MetroProgress7 = New UIFramework.Progressbar()
        Me.MetroProgress8 = New UIFramework.Progressbar()
        Me.MetroLabel2 = New Windows.Forms.MetroLabel()
        Me.MetroLabel3 = New Windows.Forms.MetroLabel()
        Me.MetroLabel4 = New Windows.Forms.MetroLabel()
        Me.MetroLabel5 = New Windows.Forms.MetroLabel()
        Me.MetroLabel6 = New Windows.Forms.MetroLabel()
        Me.MetroLabel7 = New Windows.Forms.MetroLabel()
        Me.MetroLabel8 = New Windows.Forms.MetroLabel()
        Me.MetroLabel9 = New Windows.Forms.MetroLabel()
        Me.MetroLabel10 = New Windows.Forms.MetroLabel()
        Me.MetroLabel11 = New Windows.Forms.MetroLabel()
        Me.MetroLabel12 = New Windows.Forms.MetroLabel()
        Me.MetroLabel13 = New Windows.Forms.MetroLabel()
        Me.MetroLabel14 = New Windows.Forms.MetroLabel()
        Me.MetroLabel15 = New Windows.Forms.MetroLabel()
        Me.MetroLabel16 = New Windows.Forms.MetroLabel()
        Me.Core1 = New System.Diagnostics.PerformanceCounter()
        Me.Core2 = New System.Diagnostics.PerformanceCounter()
        Me.Core3 = New System.Diagnostics.PerformanceCounter()
        Me.Core4 = New System.Diagnostics.PerformanceCounter()
        Me.Core5 = New System.Diagnostics.PerformanceCounter()
        Me.Core6 = New System.Diagnostics.PerformanceCounter()
        Me.Core7 = New System.Diagnostics.PerformanceCounter()
        Me.Core8 = New System.Diagnostics.PerformanceCounter()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Core1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Core2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Core3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Core4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Core5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Core6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Core7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Core8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MetroProgress1
        '
        Me.MetroProgress1.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress1.Location = New System.Drawing.Point(19, 29)
        Me.MetroProgress1.Maximum = 100
        Me.MetroProgress1.Minimum = 0
        Me.MetroProgress1.Name = "MetroProgress1"
        Me.MetroProgress1.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress1.Size = New System.Drawing.Size(23, 216)
        Me.MetroProgress1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress1.TabIndex = 0
        Me.MetroProgress1.Value = 0
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel1.Location = New System.Drawing.Point(11, 7)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(39, 15)
        Me.MetroLabel1.TabIndex = 1
        Me.MetroLabel1.Text = "CPU 1"
        '
        'MetroProgress2
        '
        Me.MetroProgress2.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress2.Location = New System.Drawing.Point(64, 29)
        Me.MetroProgress2.Maximum = 100
        Me.MetroProgress2.Minimum = 0
        Me.MetroProgress2.Name = "MetroProgress2"
        Me.MetroProgress2.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress2.Size = New System.Drawing.Size(23, 216)
        Me.MetroProgress2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress2.TabIndex = 2
        Me.MetroProgress2.Value = 0
        '
        'MetroProgress3
        '
        Me.MetroProgress3.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress3.Location = New System.Drawing.Point(107, 29)
        Me.MetroProgress3.Maximum = 100
        Me.MetroProgress3.Minimum = 0
        Me.MetroProgress3.Name = "MetroProgress3"
        Me.MetroProgress3.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress3.Size = New System.Drawing.Size(23, 216)
        Me.MetroProgress3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress3.TabIndex = 3
        Me.MetroProgress3.Value = 0
        '
        'MetroProgress4
        '
        Me.MetroProgress4.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress4.Location = New System.Drawing.Point(151, 29)
        Me.MetroProgress4.Maximum = 100
        Me.MetroProgress4.Minimum = 0
        Me.MetroProgress4.Name = "MetroProgress4"
        Me.MetroProgress4.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress4.Size = New System.Drawing.Size(23, 216)
        Me.MetroProgress4.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress4.TabIndex = 4
        Me.MetroProgress4.Value = 0
        '
        'MetroProgress5
        '
        Me.MetroProgress5.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress5.Location = New System.Drawing.Point(195, 29)
        Me.MetroProgress5.Maximum = 100
        Me.MetroProgress5.Minimum = 0
        Me.MetroProgress5.Name = "MetroProgress5"
        Me.MetroProgress5.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress5.Size = New System.Drawing.Size(23, 216)
        Me.MetroProgress5.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress5.TabIndex = 5
        Me.MetroProgress5.Value = 0
        '
        'MetroProgress6
        '
        Me.MetroProgress6.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress6.Location = New System.Drawing.Point(239, 29)
        Me.MetroProgress6.Maximum = 100
        Me.MetroProgress6.Minimum = 0
        Me.MetroProgress6.Name = "MetroProgress6"
        Me.MetroProgress6.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress6.Size = New System.Drawing.Size(23, 216)
        Me.MetroProgress6.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress6.TabIndex = 6
        Me.MetroProgress6.Value = 0
        '
        'MetroProgress7
        '
        Me.MetroProgress7.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress7.Location = New System.Drawing.Point(286, 29)
        Me.MetroProgress7.Maximum = 100
        Me.MetroProgress7.Minimum = 0
        Me.MetroProgress7.Name = "MetroProgress7"
        Me.MetroProgress7.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress7.Size = New System.Drawing.Size(23, 216)
        Me.MetroProgress7.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress7.TabIndex = 7
        Me.MetroProgress7.Value = 0
        '
        'MetroProgress8
        '
        Me.MetroProgress8.BarColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.MetroProgress8.Location = New System.Drawing.Point(333, 29)
        Me.MetroProgress8.Maximum = 100
        Me.MetroProgress8.Minimum = 0
        Me.MetroProgress8.Name = "MetroProgress8"
        Me.MetroProgress8.Orientation = UIFramework.BarOrientation.Vertical
        Me.MetroProgress8.Size = New System.Drawing.Size(23, 216)
        Me.MetroProgress8.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.MetroProgress8.TabIndex = 8
        Me.MetroProgress8.Value = 0
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel2.Location = New System.Drawing.Point(55, 7)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(39, 15)
        Me.MetroLabel2.TabIndex = 9
        Me.MetroLabel2.Text = "CPU 2"
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel3.Location = New System.Drawing.Point(99, 7)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(39, 15)
        Me.MetroLabel3.TabIndex = 10
        Me.MetroLabel3.Text = "CPU 3"
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel4.Location = New System.Drawing.Point(143, 7)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(39, 15)
        Me.MetroLabel4.TabIndex = 11
        Me.MetroLabel4.Text = "CPU 4"
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel5.Location = New System.Drawing.Point(187, 7)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(39, 15)
        Me.MetroLabel5.TabIndex = 12
        Me.MetroLabel5.Text = "CPU 5"
        '
        'MetroLabel6
        '
        Me.MetroLabel6.AutoSize = True
        Me.MetroLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel6.Location = New System.Drawing.Point(231, 7)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(39, 15)
        Me.MetroLabel6.TabIndex = 13
        Me.MetroLabel6.Text = "CPU 6"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel7.Location = New System.Drawing.Point(278, 7)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(39, 15)
        Me.MetroLabel7.TabIndex = 13
        Me.MetroLabel7.Text = "CPU 7"
        '
        'MetroLabel8
        '
        Me.MetroLabel8.AutoSize = True
        Me.MetroLabel8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel8.Location = New System.Drawing.Point(325, 7)
        Me.MetroLabel8.Name = "MetroLabel8"
        Me.MetroLabel8.Size = New System.Drawing.Size(39, 15)
        Me.MetroLabel8.TabIndex = 14
        Me.MetroLabel8.Text = "CPU 8"
        '
        'MetroLabel9
        '
        Me.MetroLabel9.AutoSize = True
        Me.MetroLabel9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel9.Location = New System.Drawing.Point(11, 246)
        Me.MetroLabel9.Name = "MetroLabel9"
        Me.MetroLabel9.Size = New System.Drawing.Size(38, 15)
        Me.MetroLabel9.TabIndex = 15
        Me.MetroLabel9.Text = "100 %"
        '
        'MetroLabel10
        '
        Me.MetroLabel10.AutoSize = True
        Me.MetroLabel10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel10.Location = New System.Drawing.Point(55, 246)
        Me.MetroLabel10.Name = "MetroLabel10"
        Me.MetroLabel10.Size = New System.Drawing.Size(38, 15)
        Me.MetroLabel10.TabIndex = 16
        Me.MetroLabel10.Text = "100 %"
        '
        'MetroLabel11
        '
        Me.MetroLabel11.AutoSize = True
        Me.MetroLabel11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel11.Location = New System.Drawing.Point(99, 246)
        Me.MetroLabel11.Name = "MetroLabel11"
        Me.MetroLabel11.Size = New System.Drawing.Size(38, 15)
        Me.MetroLabel11.TabIndex = 17
        Me.MetroLabel11.Text = "100 %"
        '
        'MetroLabel12
        '
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel12.Location = New System.Drawing.Point(143, 246)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(38, 15)
        Me.MetroLabel12.TabIndex = 18
        Me.MetroLabel12.Text = "100 %"
        '
        'MetroLabel13
        '
        Me.MetroLabel13.AutoSize = True
        Me.MetroLabel13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel13.Location = New System.Drawing.Point(187, 246)
        Me.MetroLabel13.Name = "MetroLabel13"
        Me.MetroLabel13.Size = New System.Drawing.Size(38, 15)
        Me.MetroLabel13.TabIndex = 19
        Me.MetroLabel13.Text = "100 %"
        '
        'MetroLabel14
        '
        Me.MetroLabel14.AutoSize = True
        Me.MetroLabel14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel14.Location = New System.Drawing.Point(231, 246)
        Me.MetroLabel14.Name = "MetroLabel14"
        Me.MetroLabel14.Size = New System.Drawing.Size(38, 15)
        Me.MetroLabel14.TabIndex = 20
        Me.MetroLabel14.Text = "100 %"
        '
        'MetroLabel15
        '
        Me.MetroLabel15.AutoSize = True
        Me.MetroLabel15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel15.Location = New System.Drawing.Point(278, 246)
        Me.MetroLabel15.Name = "MetroLabel15"
        Me.MetroLabel15.Size = New System.Drawing.Size(38, 15)
        Me.MetroLabel15.TabIndex = 21
        Me.MetroLabel15.Text = "100 %"
        '
        'MetroLabel16
        '
        Me.MetroLabel16.AutoSize = True
        Me.MetroLabel16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel16.Location = New System.Drawing.Point(325, 246)
        Me.MetroLabel16.Name = "MetroLabel16"
        Me.MetroLabel16.Size = New System.Drawing.Size(38, 15)
        Me.MetroLabel16.TabIndex = 22
        Me.MetroLabel16.Text = "100 %"
        '
        'Core1
        '
        Me.Core1.CategoryName = "Processor"
        Me.Core1.CounterName = "% Processor Time"
        Me.Core1.InstanceName = "0"
        '
        'Core2
        '
        Me.Core2.CategoryName = "Processor"
        Me.Core2.CounterName = "% Processor Time"
        Me.Core2.InstanceName = "1"
        '
        'Core3
        '
        Me.Core3.CategoryName = "Processor"
        Me.Core3.CounterName = "% Processor Time"
        Me.Core3.InstanceName = "2"
        '
        'Core4
        '
        Me.Core4.CategoryName = "Processor"
        Me.Core4.CounterName = "% Processor Time"
        Me.Core4.InstanceName = "3"
        '
        'Core5
        '
        Me.Core5.CategoryName = "Processor"
        Me.Core5.CounterName = "% Processor Time"
        Me.Core5.InstanceName = "4"
        '
        'Core6
        '
        Me.Core6.CategoryName = "Processor"
        Me.Core6.CounterName = "% Processor Time"
        Me.Core6.InstanceName = "5"
        '
        'Core7
        '
        Me.Core7.CategoryName = "Processor"
        Me.Core7.CounterName = "% Processor Time"
        Me.Core7.InstanceName = "6"
        '
        'Core8
        '
        Me.Core8.CategoryName = "Processor"
        Me.Core8.CounterName = "% Processor Time"
        Me.Core8.InstanceName = "7"
        '
        'Timer1
        '
        Me.Timer1.Interval = 400
        '
        'Form8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 273)
        Me.Controls.Add(Me.MetroLabel16)
        Me.Controls.Add(Me.MetroLabel15)
        Me.Controls.Add(Me.MetroLabel14)
        Me.Controls.Add(Me.MetroLabel13)
        Me.Controls.Add(Me.MetroLabel12)
        Me.Controls.Add(Me.MetroLabel11)
        Me.Controls.Add(Me.MetroLabel10)
        Me.Controls.Add(Me.MetroLabel9)
        Me.Controls.Add(Me.MetroLabel8)
        Me.Controls.Add(Me.MetroLabel7)
        Me.Controls.Add(Me.MetroLabel6)
        Me.Controls.Add(Me.MetroLabel5)
        Me.Controls.Add(Me.MetroLabel4)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.MetroProgress8)
        Me.Controls.Add(Me.MetroProgress7)
        Me.Controls.Add(Me.MetroProgress6)
        Me.Controls.Add(Me.MetroProgress5)
        Me.Controls.Add(Me.MetroProgress4)
        Me.Controls.Add(Me.MetroProgress3)
        Me.Controls.Add(Me.MetroProgress2)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.MetroProgress1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.FullGlass = True
        Me.GlassEnabled = False
        Me.GlassMargin = New System.Windows.Forms.Padding(-1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Prozessor-Auslastung"
        CType(Me.Core1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Core2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Core3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Core4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Core5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Core6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Core7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Core8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MetroProgress1 As UIFramework.Progressbar
    Friend WithEvents MetroLabel1 As Windows.Forms.MetroLabel
    Friend WithEvents MetroProgress2 As UIFramework.Progressbar
    Friend WithEvents MetroProgress3 As UIFramework.Progressbar
    Friend WithEvents MetroProgress4 As UIFramework.Progressbar
    Friend WithEvents MetroProgress5 As UIFramework.Progressbar
    Friend WithEvents MetroProgress6 As UIFramework.Progressbar
    Friend WithEvents MetroProgress7 As UIFramework.Progressbar
    Friend WithEvents MetroProgress8 As UIFramework.Progressbar
    Friend WithEvents MetroLabel2 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel3 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel4 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel5 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel6 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel7 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel8 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel9 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel10 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel11 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel12 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel13 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel14 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel15 As Windows.Forms.MetroLabel
    Friend WithEvents MetroLabel16 As Windows.Forms.MetroLabel
    Friend WithEvents Core1 As System.Diagnostics.PerformanceCounter
    Friend WithEvents Core2 As System.Diagnostics.PerformanceCounter
    Friend WithEvents Core3 As System.Diagnostics.PerformanceCounter
    Friend WithEvents Core4 As System.Diagnostics.PerformanceCounter
    Friend WithEvents Core5 As System.Diagnostics.PerformanceCounter
    Friend WithEvents Core6 As System.Diagnostics.PerformanceCounter
    Friend WithEvents Core7 As System.Diagnostics.PerformanceCounter
    Friend WithEvents Core8 As System.Diagnostics.PerformanceCounter
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
End Namespace
