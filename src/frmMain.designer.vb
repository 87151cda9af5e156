<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMain
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		AddHandler SwitchButtonItem1.ValueChanged, AddressOf SwitchButtonItem1_ValueChanged
		AddHandler Timer2.Tick, AddressOf Timer2_Tick
		AddHandler Timer4.Tick, AddressOf Timer4_Tick
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents GaugeControl2 As DevComponents.Instrumentation.GaugeControl
	Friend WithEvents GaugeControl3 As DevComponents.Instrumentation.GaugeControl
	Friend WithEvents Label3 As DevComponents.DotNetBar.LabelX
	Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
	Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
	Friend WithEvents SwitchButtonItem1 As DevComponents.DotNetBar.SwitchButtonItem
	Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
	Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents StyleManager2 As DevComponents.DotNetBar.StyleManager
	Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
	Friend WithEvents Label7 As DevComponents.DotNetBar.LabelX
	Friend WithEvents Timer3 As System.Windows.Forms.Timer
	Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
	Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
	Friend WithEvents Timer4 As System.Windows.Forms.Timer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim Bar2 As DevComponents.DotNetBar.Bar
Dim GaugeCircularScale3 As DevComponents.Instrumentation.GaugeCircularScale
Dim GaugeCircularScale4 As DevComponents.Instrumentation.GaugeCircularScale
Dim Pointer4 As DevComponents.Instrumentation.GaugePointer
Dim Pointer1 As DevComponents.Instrumentation.GaugePointer
Dim Range4 As DevComponents.Instrumentation.GaugeRange
Dim Range1 As DevComponents.Instrumentation.GaugeRange
Dim GradientFillColor1 As DevComponents.Instrumentation.GradientFillColor
Dim GradientFillColor2 As DevComponents.Instrumentation.GradientFillColor
Dim GradientFillColor3 As DevComponents.Instrumentation.GradientFillColor
Dim GradientFillColor4 As DevComponents.Instrumentation.GradientFillColor
Dim GradientFillColor5 As DevComponents.Instrumentation.GradientFillColor
Dim GradientFillColor6 As DevComponents.Instrumentation.GradientFillColor
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
GaugeCircularScale3 = New DevComponents.Instrumentation.GaugeCircularScale
GradientFillColor1 = New DevComponents.Instrumentation.GradientFillColor
Pointer4 = New DevComponents.Instrumentation.GaugePointer
Range4 = New DevComponents.Instrumentation.GaugeRange
GradientFillColor2 = New DevComponents.Instrumentation.GradientFillColor
GradientFillColor4 = New DevComponents.Instrumentation.GradientFillColor
GaugeCircularScale4 = New DevComponents.Instrumentation.GaugeCircularScale
GradientFillColor3 = New DevComponents.Instrumentation.GradientFillColor
Pointer1 = New DevComponents.Instrumentation.GaugePointer
Range1 = New DevComponents.Instrumentation.GaugeRange
GradientFillColor5 = New DevComponents.Instrumentation.GradientFillColor
GradientFillColor6 = New DevComponents.Instrumentation.GradientFillColor
Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem
Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem
Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem
Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem
Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem
Me.SwitchButtonItem1 = New DevComponents.DotNetBar.SwitchButtonItem
Me.GaugeControl2 = New DevComponents.Instrumentation.GaugeControl
Me.GaugeControl3 = New DevComponents.Instrumentation.GaugeControl
Me.Label3 = New DevComponents.DotNetBar.LabelX
Me.Bar1 = New DevComponents.DotNetBar.Bar
Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem
Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
Me.StyleManager2 = New DevComponents.DotNetBar.StyleManager(Me.components)
Me.Label7 = New DevComponents.DotNetBar.LabelX
Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
Me.PictureBox1 = New System.Windows.Forms.PictureBox
Me.PictureBox2 = New System.Windows.Forms.PictureBox
Me.LabelX1 = New DevComponents.DotNetBar.LabelX
Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
Bar2 = New DevComponents.DotNetBar.Bar
CType(Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.GaugeControl2, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.GaugeControl3, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'Bar2
'
Bar2.AccessibleDescription = "Bar2 (Bar2)"
Bar2.AccessibleName = "Bar2"
Bar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
Bar2.AutoHideTabTextAlwaysVisible = True
Bar2.AutoSyncBarCaption = True
Bar2.CanAutoHide = False
Bar2.CanCustomize = False
Bar2.CanDockBottom = False
Bar2.CanDockLeft = False
Bar2.CanDockRight = False
Bar2.CanDockTab = False
Bar2.CanDockTop = False
Bar2.CanReorderTabs = False
Bar2.CanUndock = False
Bar2.Dock = System.Windows.Forms.DockStyle.Top
Bar2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1, Me.LabelItem2, Me.ButtonItem2, Me.LabelItem3, Me.ButtonItem3, Me.SwitchButtonItem1})
Bar2.ItemSpacing = 4
Bar2.Location = New System.Drawing.Point(0, 0)
Bar2.Margin = New System.Windows.Forms.Padding(2)
Bar2.Name = "Bar2"
Bar2.PaddingBottom = 3
Bar2.PaddingLeft = 4
Bar2.PaddingRight = 4
Bar2.PaddingTop = 3
Bar2.RoundCorners = False
Bar2.Size = New System.Drawing.Size(409, 29)
Bar2.Stretch = True
Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
Bar2.TabIndex = 36
Bar2.TabStop = False
Bar2.Text = "Bar2"
'
'ButtonItem1
'
Me.ButtonItem1.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
Me.ButtonItem1.Image = CType(resources.GetObject("ButtonItem1.Image"), System.Drawing.Image)
Me.ButtonItem1.Name = "ButtonItem1"
Me.ButtonItem1.Text = " About"
'
'LabelItem2
'
Me.LabelItem2.BeginGroup = True
Me.LabelItem2.Name = "LabelItem2"
'
'ButtonItem2
'
Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
Me.ButtonItem2.Image = CType(resources.GetObject("ButtonItem2.Image"), System.Drawing.Image)
Me.ButtonItem2.Name = "ButtonItem2"
Me.ButtonItem2.Text = " Help"
'
'LabelItem3
'
Me.LabelItem3.BeginGroup = True
Me.LabelItem3.Name = "LabelItem3"
'
'ButtonItem3
'
Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
Me.ButtonItem3.Name = "ButtonItem3"
Me.ButtonItem3.Text = " Sound Control"
'
'SwitchButtonItem1
'
Me.SwitchButtonItem1.ButtonHeight = 22
Me.SwitchButtonItem1.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
Me.SwitchButtonItem1.Name = "SwitchButtonItem1"
Me.SwitchButtonItem1.OffBackColor = System.Drawing.Color.LightCoral
'
'GaugeControl2
'
Me.GaugeControl2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
'
'GaugeCircularScale3
'
GaugeCircularScale3.Labels.Layout.Font = New System.Drawing.Font("Microsoft Sans Serif", 4.0!)
GaugeCircularScale3.Labels.Layout.ScaleOffset = 0.075!
GaugeCircularScale3.MajorTickMarks.Interval = 50
GaugeCircularScale3.MajorTickMarks.Layout.Length = 0.063!
GaugeCircularScale3.MajorTickMarks.Layout.Width = 0.033!
GaugeCircularScale3.MaxPin.EndOffset = 0.01!
GaugeCircularScale3.MaxPin.Length = 0.026!
GaugeCircularScale3.MaxPin.Name = "MaxPin"
GaugeCircularScale3.MaxPin.ScaleOffset = -0.06!
GaugeCircularScale3.MaxPin.Width = 0.026!
GaugeCircularScale3.MinorTickMarks.Interval = 10
GradientFillColor1.BorderColor = System.Drawing.Color.DimGray
GradientFillColor1.BorderWidth = 1
GradientFillColor1.Color1 = System.Drawing.Color.LightYellow
GaugeCircularScale3.MinorTickMarks.Layout.FillColor = GradientFillColor1
GaugeCircularScale3.MinorTickMarks.Layout.Length = 0.042!
GaugeCircularScale3.MinorTickMarks.Layout.Width = 0.013!
GaugeCircularScale3.MinPin.EndOffset = 0.01!
GaugeCircularScale3.MinPin.Length = 0.026!
GaugeCircularScale3.MinPin.Name = "MinPin"
GaugeCircularScale3.MinPin.ScaleOffset = -0.06!
GaugeCircularScale3.MinPin.Width = 0.026!
GaugeCircularScale3.Name = "Scale1"
GaugeCircularScale3.PivotPoint = CType(resources.GetObject("GaugeCircularScale3.PivotPoint"), System.Drawing.PointF)
Pointer4.CapFillColor.BorderColor = System.Drawing.Color.DimGray
Pointer4.CapFillColor.BorderWidth = 1
Pointer4.CapFillColor.Color1 = System.Drawing.Color.Gainsboro
Pointer4.CapFillColor.Color2 = System.Drawing.Color.Silver
Pointer4.CapWidth = 1.0!
Pointer4.FillColor.BorderColor = System.Drawing.Color.DimGray
Pointer4.FillColor.BorderWidth = 1
Pointer4.FillColor.Color1 = System.Drawing.Color.Black
Pointer4.Name = "Pointer1"
Pointer4.NeedleStyle = DevComponents.Instrumentation.NeedlePointerStyle.Style6
Pointer4.ScaleOffset = -0.057!
Pointer4.Style = DevComponents.Instrumentation.PointerStyle.Needle
Pointer4.Width = 0.032!
GaugeCircularScale3.Pointers.AddRange(New DevComponents.Instrumentation.GaugePointer() {Pointer4})
GaugeCircularScale3.Radius = 2.5!
Range4.EndValue = 100
Range4.EndWidth = 0.07!
Range4.FillColor.BorderColor = System.Drawing.Color.Gray
Range4.FillColor.BorderWidth = 1
Range4.FillColor.Color1 = System.Drawing.Color.Lime
Range4.FillColor.Color2 = System.Drawing.Color.Crimson
Range4.Name = "Range1"
Range4.ScaleOffset = 0.033!
Range4.StartValue = 0
Range4.StartWidth = 0.07!
GaugeCircularScale3.Ranges.AddRange(New DevComponents.Instrumentation.GaugeRange() {Range4})
GaugeCircularScale3.StartAngle = 240.0!
GaugeCircularScale3.SweepAngle = 60.0!
GaugeCircularScale3.Width = 0.011!
Me.GaugeControl2.CircularScales.AddRange(New DevComponents.Instrumentation.GaugeCircularScale() {GaugeCircularScale3})
'
'
'
Me.GaugeControl2.Frame.AddGlassEffect = True
GradientFillColor2.Color1 = System.Drawing.Color.Gainsboro
GradientFillColor2.Color2 = System.Drawing.Color.DarkGray
Me.GaugeControl2.Frame.BackColor = GradientFillColor2
GradientFillColor4.BorderColor = System.Drawing.Color.Gainsboro
GradientFillColor4.BorderWidth = 1
GradientFillColor4.Color1 = System.Drawing.Color.White
GradientFillColor4.Color2 = System.Drawing.Color.DimGray
Me.GaugeControl2.Frame.FrameColor = GradientFillColor4
Me.GaugeControl2.Frame.RoundRectangleArc = 0.22!
Me.GaugeControl2.Frame.Style = DevComponents.Instrumentation.GaugeFrameStyle.RoundedRectangular
Me.GaugeControl2.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
Me.GaugeControl2.Location = New System.Drawing.Point(16, 48)
Me.GaugeControl2.Name = "GaugeControl2"
Me.GaugeControl2.Size = New System.Drawing.Size(184, 64)
Me.GaugeControl2.TabIndex = 22
Me.GaugeControl2.Text = "GaugeControl2"
'
'GaugeCircularScale4
'
GaugeCircularScale4.Labels.Layout.Font = New System.Drawing.Font("Microsoft Sans Serif", 4.0!)
GaugeCircularScale4.Labels.Layout.ScaleOffset = 0.075!
GaugeCircularScale4.MajorTickMarks.Interval = 50
GaugeCircularScale4.MajorTickMarks.Layout.Length = 0.063!
GaugeCircularScale4.MajorTickMarks.Layout.Width = 0.033!
GaugeCircularScale4.MaxPin.EndOffset = 0.01!
GaugeCircularScale4.MaxPin.Length = 0.026!
GaugeCircularScale4.MaxPin.Name = "MaxPin"
GaugeCircularScale4.MaxPin.ScaleOffset = -0.06!
GaugeCircularScale4.MaxPin.Width = 0.026!
GaugeCircularScale4.MinorTickMarks.Interval = 10
GradientFillColor3.BorderColor = System.Drawing.Color.DimGray
GradientFillColor3.BorderWidth = 1
GradientFillColor3.Color1 = System.Drawing.Color.LightYellow
GaugeCircularScale4.MinorTickMarks.Layout.FillColor = GradientFillColor3
GaugeCircularScale4.MinorTickMarks.Layout.Length = 0.042!
GaugeCircularScale4.MinorTickMarks.Layout.Width = 0.013!
GaugeCircularScale4.MinPin.EndOffset = 0.01!
GaugeCircularScale4.MinPin.Length = 0.026!
GaugeCircularScale4.MinPin.Name = "MinPin"
GaugeCircularScale4.MinPin.ScaleOffset = -0.06!
GaugeCircularScale4.MinPin.Width = 0.026!
GaugeCircularScale4.Name = "Scale1"
GaugeCircularScale4.PivotPoint = CType(resources.GetObject("GaugeCircularScale4.PivotPoint"), System.Drawing.PointF)
Pointer1.CapFillColor.BorderColor = System.Drawing.Color.DimGray
Pointer1.CapFillColor.BorderWidth = 1
Pointer1.CapFillColor.Color1 = System.Drawing.Color.Gainsboro
Pointer1.CapFillColor.Color2 = System.Drawing.Color.Silver
Pointer1.FillColor.BorderColor = System.Drawing.Color.DimGray
Pointer1.FillColor.BorderWidth = 1
Pointer1.FillColor.Color1 = System.Drawing.Color.Black
Pointer1.Name = "Pointer1"
Pointer1.NeedleStyle = DevComponents.Instrumentation.NeedlePointerStyle.Style6
Pointer1.ScaleOffset = -0.057!
Pointer1.Style = DevComponents.Instrumentation.PointerStyle.Needle
Pointer1.Width = 0.032!
GaugeCircularScale4.Pointers.AddRange(New DevComponents.Instrumentation.GaugePointer() {Pointer1})
GaugeCircularScale4.Radius = 2.5!
Range1.EndValue = 100
Range1.EndWidth = 0.07!
Range1.FillColor.BorderColor = System.Drawing.Color.Gray
Range1.FillColor.BorderWidth = 1
Range1.FillColor.Color1 = System.Drawing.Color.Lime
Range1.FillColor.Color2 = System.Drawing.Color.Crimson
Range1.Name = "Range1"
Range1.ScaleOffset = 0.033!
Range1.StartValue = 0
Range1.StartWidth = 0.07!
GaugeCircularScale4.Ranges.AddRange(New DevComponents.Instrumentation.GaugeRange() {Range1})
GaugeCircularScale4.StartAngle = 240.0!
GaugeCircularScale4.SweepAngle = 60.0!
GaugeCircularScale4.Width = 0.011!
'
'GaugeControl3
'
Me.GaugeControl3.CircularScales.AddRange(New DevComponents.Instrumentation.GaugeCircularScale() {GaugeCircularScale4})
'
'
'
Me.GaugeControl3.Frame.AddGlassEffect = True
GradientFillColor5.Color1 = System.Drawing.Color.Gainsboro
GradientFillColor5.Color2 = System.Drawing.Color.DarkGray
Me.GaugeControl3.Frame.BackColor = GradientFillColor5
GradientFillColor6.BorderColor = System.Drawing.Color.Gainsboro
GradientFillColor6.BorderWidth = 1
GradientFillColor6.Color1 = System.Drawing.Color.White
GradientFillColor6.Color2 = System.Drawing.Color.DimGray
Me.GaugeControl3.Frame.FrameColor = GradientFillColor6
Me.GaugeControl3.Frame.RoundRectangleArc = 0.22!
Me.GaugeControl3.Frame.Style = DevComponents.Instrumentation.GaugeFrameStyle.RoundedRectangular
Me.GaugeControl3.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
Me.GaugeControl3.Location = New System.Drawing.Point(209, 48)
Me.GaugeControl3.Name = "GaugeControl3"
Me.GaugeControl3.Size = New System.Drawing.Size(183, 64)
Me.GaugeControl3.TabIndex = 24
Me.GaugeControl3.Text = "GaugeControl3"
'
'Label3
'
'
'
'
Me.Label3.BackgroundStyle.Class = ""
Me.Label3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
Me.Label3.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.Location = New System.Drawing.Point(24, 88)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(168, 16)
Me.Label3.TabIndex = 26
Me.Label3.Text = "Left"
Me.Label3.TextAlignment = System.Drawing.StringAlignment.Center
'
'Bar1
'
Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.StatusBar
Me.Bar1.CanUndock = False
Me.Bar1.ColorScheme.PredefinedColorScheme = DevComponents.DotNetBar.ePredefinedColorScheme.Silver2003
Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
Me.Bar1.DockedBorderStyle = DevComponents.DotNetBar.eBorderType.Etched
Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1})
Me.Bar1.Location = New System.Drawing.Point(0, 321)
Me.Bar1.Margin = New System.Windows.Forms.Padding(0)
Me.Bar1.Name = "Bar1"
Me.Bar1.PaddingLeft = 2
Me.Bar1.PaddingRight = 2
Me.Bar1.PaddingTop = 2
Me.Bar1.RoundCorners = False
Me.Bar1.Size = New System.Drawing.Size(409, 28)
Me.Bar1.Stretch = True
Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
Me.Bar1.TabIndex = 31
Me.Bar1.TabStop = False
Me.Bar1.Text = "Bar1"
'
'LabelItem1
'
Me.LabelItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelItem1.ForeColor = System.Drawing.Color.White
Me.LabelItem1.Image = CType(resources.GetObject("LabelItem1.Image"), System.Drawing.Image)
Me.LabelItem1.Name = "LabelItem1"
Me.LabelItem1.Stretch = True
Me.LabelItem1.TextAlignment = System.Drawing.StringAlignment.Center
'
'Timer2
'
Me.Timer2.Enabled = True
'
'StyleManager2
'
Me.StyleManager2.ManagerStyle = DevComponents.DotNetBar.eStyle.VisualStudio2010Blue
'
'Label7
'
'
'
'
Me.Label7.BackgroundStyle.Class = ""
Me.Label7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
Me.Label7.Font = New System.Drawing.Font("Verdana", 7.0!)
Me.Label7.Location = New System.Drawing.Point(216, 88)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(168, 16)
Me.Label7.TabIndex = 37
Me.Label7.Text = "Right"
Me.Label7.TextAlignment = System.Drawing.StringAlignment.Center
'
'Timer3
'
Me.Timer3.Interval = 750
'
'PictureBox1
'
Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
Me.PictureBox1.Location = New System.Drawing.Point(400, 136)
Me.PictureBox1.Name = "PictureBox1"
Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
Me.PictureBox1.TabIndex = 38
Me.PictureBox1.TabStop = False
Me.PictureBox1.Visible = False
'
'PictureBox2
'
Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
Me.PictureBox2.Location = New System.Drawing.Point(400, 208)
Me.PictureBox2.Name = "PictureBox2"
Me.PictureBox2.Size = New System.Drawing.Size(32, 24)
Me.PictureBox2.TabIndex = 39
Me.PictureBox2.TabStop = False
Me.PictureBox2.Visible = False
'
'LabelX1
'
Me.LabelX1.AutoSize = True
Me.LabelX1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
'
'
'
Me.LabelX1.BackgroundStyle.Class = ""
Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
Me.LabelX1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabelX1.ForeColor = System.Drawing.Color.White
Me.LabelX1.Location = New System.Drawing.Point(24, 128)
Me.LabelX1.MaximumSize = New System.Drawing.Size(368, 300)
Me.LabelX1.MinimumSize = New System.Drawing.Size(368, 184)
Me.LabelX1.Name = "LabelX1"
Me.LabelX1.Size = New System.Drawing.Size(368, 52)
Me.LabelX1.TabIndex = 41
Me.LabelX1.Text = "Automatic recording mode will detect when a preview is started and will begin rec" & _
    "ording automatically and will stop when the preview ends."
Me.LabelX1.WordWrap = True
'
'LinkLabel1
'
Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.MistyRose
Me.LinkLabel1.AutoSize = True
Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LinkLabel1.LinkColor = System.Drawing.Color.PowderBlue
Me.LinkLabel1.Location = New System.Drawing.Point(325, 308)
Me.LinkLabel1.Name = "LinkLabel1"
Me.LinkLabel1.Size = New System.Drawing.Size(80, 13)
Me.LinkLabel1.TabIndex = 42
Me.LinkLabel1.TabStop = True
Me.LinkLabel1.Text = "Purchase Now"
Me.LinkLabel1.Visible = False
Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.PowderBlue
'
'Timer4
'
Me.Timer4.Interval = 30000
'
'frmMain
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
Me.ClientSize = New System.Drawing.Size(409, 349)
Me.Controls.Add(Me.LinkLabel1)
Me.Controls.Add(Me.LabelX1)
Me.Controls.Add(Me.PictureBox2)
Me.Controls.Add(Me.PictureBox1)
Me.Controls.Add(Me.Label7)
Me.Controls.Add(Bar2)
Me.Controls.Add(Me.Bar1)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.GaugeControl3)
Me.Controls.Add(Me.GaugeControl2)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.DoubleBuffered = True
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(4, 23)
Me.MaximizeBox = False
Me.Name = "frmMain"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "iTunes Preview Recorder"
CType(Bar2, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.GaugeControl2, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.GaugeControl3, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
