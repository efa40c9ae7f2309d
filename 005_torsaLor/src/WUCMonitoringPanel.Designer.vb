<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WUCMonitoringPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WUCMonitoringPanel))
        Me.Dimmer = New LBSoft.IndustrialCtrls.Knobs.LBKnob()
        Me.IFormPanel1 = New iFormControls.iFormPanel()
        Me.IFormAlphaColor1 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor2 = New iFormControls.iFormAlphaColor()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt_timer = New LxControl.LxLedControl()
        Me.btnEnergyALL = New iFormControls.iFormGlassButton(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnEnergybyMonth = New iFormControls.iFormGlassButton(Me.components)
        Me.btnEnergybyDate = New iFormControls.iFormGlassButton(Me.components)
        Me.btnScenarios = New iFormControls.iFormGlassButton(Me.components)
        Me.ElementHost1 = New System.Windows.Forms.Integration.ElementHost()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.IFormCaption4 = New iFormControls.iFormCaption(Me.components)
        Me.IFormAlphaColor5 = New iFormControls.iFormAlphaColor()
        Me.IFormCaption2 = New iFormControls.iFormCaption(Me.components)
        Me.IFormCaption5 = New iFormControls.iFormCaption(Me.components)
        Me.IFormCaption6 = New iFormControls.iFormCaption(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.IFormCaption1 = New iFormControls.iFormCaption(Me.components)
        Me.btnOff = New iFormControls.iFormGlassButton(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOn = New iFormControls.iFormGlassButton(Me.components)
        Me.IFormCaption3 = New iFormControls.iFormCaption(Me.components)
        Me.IFormAlphaColor6 = New iFormControls.iFormAlphaColor()
        Me.ZonesPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.HomeButton = New iFormControls.iFormGlassButton(Me.components)
        Me.PlugsPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.IFormAlphaColor3 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor4 = New iFormControls.iFormAlphaColor()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HomeEnergy1 = New torsaLor.HomeEnergy()
        Me.ZoneEnergy1 = New torsaLor.ZoneEnergy()
        Me.PlugEnergy1 = New torsaLor.PlugEnergy()
        Me.IFormPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.txt_timer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dimmer
        '
        Me.Dimmer.BackColor = System.Drawing.Color.Transparent
        Me.Dimmer.ForeColor = System.Drawing.Color.Black
        Me.Dimmer.IndicatorColor = System.Drawing.Color.ForestGreen
        Me.Dimmer.IndicatorOffset = 10.0!
        Me.Dimmer.KnobColor = System.Drawing.Color.LightCyan
        Me.Dimmer.Location = New System.Drawing.Point(34, 541)
        Me.Dimmer.MaxValue = 100.0!
        Me.Dimmer.MinValue = 1.0!
        Me.Dimmer.Name = "Dimmer"
        Me.Dimmer.Renderer = Nothing
        Me.Dimmer.ScaleColor = System.Drawing.Color.White
        Me.Dimmer.Size = New System.Drawing.Size(78, 69)
        Me.Dimmer.StepValue = 0.1!
        Me.Dimmer.Style = LBSoft.IndustrialCtrls.Knobs.LBKnob.KnobStyle.Circular
        Me.Dimmer.TabIndex = 2
        Me.Dimmer.Value = 0.0!
        '
        'IFormPanel1
        '
        Me.IFormPanel1.BackColor = System.Drawing.Color.Transparent
        Me.IFormPanel1.Border = True
        Me.IFormPanel1.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor1)
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor2)
        Me.IFormPanel1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormPanel1.Controls.Add(Me.Panel3)
        Me.IFormPanel1.Controls.Add(Me.ElementHost1)
        Me.IFormPanel1.Controls.Add(Me.Panel1)
        Me.IFormPanel1.Controls.Add(Me.Panel2)
        Me.IFormPanel1.CornerRadius = 20
        Me.IFormPanel1.Corners = iFormControls.Corner.None
        Me.IFormPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IFormPanel1.Gradient = True
        Me.IFormPanel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormPanel1.GradientOffset = 1.0!
        Me.IFormPanel1.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormPanel1.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormPanel1.Grayscale = False
        Me.IFormPanel1.Image = Nothing
        Me.IFormPanel1.ImageAlpha = 75
        Me.IFormPanel1.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.IFormPanel1.ImagePosition = iFormControls.ImagePosition.Default
        Me.IFormPanel1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormPanel1.Location = New System.Drawing.Point(0, 0)
        Me.IFormPanel1.Name = "IFormPanel1"
        Me.IFormPanel1.Rounded = True
        Me.IFormPanel1.Size = New System.Drawing.Size(900, 609)
        Me.IFormPanel1.TabIndex = 3
        '
        'IFormAlphaColor1
        '
        Me.IFormAlphaColor1.Alpha = 255
        Me.IFormAlphaColor1.Color = System.Drawing.Color.Black
        Me.IFormAlphaColor1.Parent = Me.IFormPanel1
        '
        'IFormAlphaColor2
        '
        Me.IFormAlphaColor2.Alpha = 255
        Me.IFormAlphaColor2.Color = System.Drawing.Color.White
        Me.IFormAlphaColor2.Parent = Me.IFormPanel1
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.txt_timer)
        Me.Panel3.Controls.Add(Me.btnEnergyALL)
        Me.Panel3.Controls.Add(Me.btnEnergybyMonth)
        Me.Panel3.Controls.Add(Me.btnEnergybyDate)
        Me.Panel3.Controls.Add(Me.btnScenarios)
        Me.Panel3.Location = New System.Drawing.Point(697, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(203, 329)
        Me.Panel3.TabIndex = 24
        '
        'txt_timer
        '
        Me.txt_timer.BackColor = System.Drawing.Color.Transparent
        Me.txt_timer.BackColor_1 = System.Drawing.Color.Transparent
        Me.txt_timer.BackColor_2 = System.Drawing.Color.Transparent
        Me.txt_timer.BevelRate = 0.5!
        Me.txt_timer.BorderColor = System.Drawing.Color.Transparent
        Me.txt_timer.FadedColor = System.Drawing.Color.Transparent
        Me.txt_timer.ForeColor = System.Drawing.Color.Chartreuse
        Me.txt_timer.HighlightOpaque = CType(50, Byte)
        Me.txt_timer.Location = New System.Drawing.Point(0, 80)
        Me.txt_timer.Name = "txt_timer"
        Me.txt_timer.Size = New System.Drawing.Size(203, 34)
        Me.txt_timer.TabIndex = 26
        Me.txt_timer.Text = "LXLEDCONTROL1"
        Me.txt_timer.TotalCharCount = 10
        '
        'btnEnergyALL
        '
        Me.btnEnergyALL.BackColor = System.Drawing.Color.Chocolate
        Me.btnEnergyALL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnEnergyALL.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEnergyALL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnergyALL.ImageIndex = 2
        Me.btnEnergyALL.ImageList = Me.ImageList2
        Me.btnEnergyALL.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnEnergyALL.Location = New System.Drawing.Point(0, 143)
        Me.btnEnergyALL.Name = "btnEnergyALL"
        Me.btnEnergyALL.Size = New System.Drawing.Size(203, 62)
        Me.btnEnergyALL.SolidBackground = True
        Me.btnEnergyALL.TabIndex = 25
        Me.btnEnergyALL.Text = "All Energy"
        Me.btnEnergyALL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnergyALL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Empty
        Me.ImageList2.Images.SetKeyName(0, "Config.png")
        Me.ImageList2.Images.SetKeyName(1, "Config-Tools.png")
        Me.ImageList2.Images.SetKeyName(2, "Graph.png")
        Me.ImageList2.Images.SetKeyName(3, "Home.png")
        Me.ImageList2.Images.SetKeyName(4, "Resource-Hacker.png")
        '
        'btnEnergybyMonth
        '
        Me.btnEnergybyMonth.BackColor = System.Drawing.Color.Chocolate
        Me.btnEnergybyMonth.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnEnergybyMonth.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEnergybyMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnergybyMonth.ImageIndex = 2
        Me.btnEnergybyMonth.ImageList = Me.ImageList2
        Me.btnEnergybyMonth.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnEnergybyMonth.Location = New System.Drawing.Point(0, 205)
        Me.btnEnergybyMonth.Name = "btnEnergybyMonth"
        Me.btnEnergybyMonth.Size = New System.Drawing.Size(203, 62)
        Me.btnEnergybyMonth.SolidBackground = True
        Me.btnEnergybyMonth.TabIndex = 24
        Me.btnEnergybyMonth.Text = "Energy by Month"
        Me.btnEnergybyMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnergybyMonth.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnEnergybyDate
        '
        Me.btnEnergybyDate.BackColor = System.Drawing.Color.Chocolate
        Me.btnEnergybyDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnEnergybyDate.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEnergybyDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnergybyDate.ImageIndex = 2
        Me.btnEnergybyDate.ImageList = Me.ImageList2
        Me.btnEnergybyDate.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnEnergybyDate.Location = New System.Drawing.Point(0, 267)
        Me.btnEnergybyDate.Name = "btnEnergybyDate"
        Me.btnEnergybyDate.Size = New System.Drawing.Size(203, 62)
        Me.btnEnergybyDate.SolidBackground = True
        Me.btnEnergybyDate.TabIndex = 23
        Me.btnEnergybyDate.Text = "Energy by Date"
        Me.btnEnergybyDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnergybyDate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnScenarios
        '
        Me.btnScenarios.BackColor = System.Drawing.Color.Chocolate
        Me.btnScenarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnScenarios.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnScenarios.ImageKey = "Config.png"
        Me.btnScenarios.ImageList = Me.ImageList2
        Me.btnScenarios.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnScenarios.Location = New System.Drawing.Point(0, 0)
        Me.btnScenarios.Name = "btnScenarios"
        Me.btnScenarios.Size = New System.Drawing.Size(203, 62)
        Me.btnScenarios.SolidBackground = True
        Me.btnScenarios.TabIndex = 22
        Me.btnScenarios.Text = "Home Automation Scenarios"
        Me.btnScenarios.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ElementHost1
        '
        Me.ElementHost1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ElementHost1.Location = New System.Drawing.Point(144, 329)
        Me.ElementHost1.Name = "ElementHost1"
        Me.ElementHost1.Size = New System.Drawing.Size(756, 280)
        Me.ElementHost1.TabIndex = 23
        Me.ElementHost1.Text = "ElementHost1"
        Me.ElementHost1.Child = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.HomeEnergy1)
        Me.Panel1.Controls.Add(Me.ZoneEnergy1)
        Me.Panel1.Controls.Add(Me.PlugEnergy1)
        Me.Panel1.Controls.Add(Me.IFormCaption4)
        Me.Panel1.Controls.Add(Me.IFormCaption5)
        Me.Panel1.Controls.Add(Me.IFormCaption6)
        Me.Panel1.Location = New System.Drawing.Point(144, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(553, 329)
        Me.Panel1.TabIndex = 22
        '
        'IFormCaption4
        '
        Me.IFormCaption4.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption4.Border = False
        Me.IFormCaption4.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption4.CaptionText = "Home"
        Me.IFormCaption4.Colors.Add(Me.IFormAlphaColor5)
        Me.IFormCaption4.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption4.CornerRadius = 5
        Me.IFormCaption4.Corners = iFormControls.Corner.None
        Me.IFormCaption4.GlassAlpha = 100
        Me.IFormCaption4.GlassEffect = True
        Me.IFormCaption4.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Default
        Me.IFormCaption4.Gradient = False
        Me.IFormCaption4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption4.GradientOffset = 1.0!
        Me.IFormCaption4.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption4.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption4.Grayscale = False
        Me.IFormCaption4.Image = Nothing
        Me.IFormCaption4.ImageAlpha = 100
        Me.IFormCaption4.ImagePosition = iFormControls.CaptionImagePosition.Default
        Me.IFormCaption4.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption4.Location = New System.Drawing.Point(0, 0)
        Me.IFormCaption4.Name = "IFormCaption4"
        Me.IFormCaption4.Rounded = False
        Me.IFormCaption4.Size = New System.Drawing.Size(177, 25)
        Me.IFormCaption4.TabIndex = 19
        Me.IFormCaption4.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption4.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption4.TextGradient = False
        Me.IFormCaption4.TextShadow = True
        '
        'IFormAlphaColor5
        '
        Me.IFormAlphaColor5.Alpha = 255
        Me.IFormAlphaColor5.Color = System.Drawing.Color.Black
        Me.IFormAlphaColor5.Parent = Me.IFormCaption1
        '
        'IFormCaption2
        '
        Me.IFormCaption2.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption2.Border = False
        Me.IFormCaption2.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption2.CaptionText = "Plugs"
        Me.IFormCaption2.Colors.Add(Me.IFormAlphaColor5)
        Me.IFormCaption2.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption2.CornerRadius = 5
        Me.IFormCaption2.Corners = iFormControls.Corner.None
        Me.IFormCaption2.GlassAlpha = 100
        Me.IFormCaption2.GlassEffect = True
        Me.IFormCaption2.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Default
        Me.IFormCaption2.Gradient = False
        Me.IFormCaption2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption2.GradientOffset = 1.0!
        Me.IFormCaption2.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption2.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption2.Grayscale = False
        Me.IFormCaption2.Image = Nothing
        Me.IFormCaption2.ImageAlpha = 100
        Me.IFormCaption2.ImagePosition = iFormControls.CaptionImagePosition.Default
        Me.IFormCaption2.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption2.Location = New System.Drawing.Point(1, 254)
        Me.IFormCaption2.Name = "IFormCaption2"
        Me.IFormCaption2.Rounded = False
        Me.IFormCaption2.Size = New System.Drawing.Size(141, 25)
        Me.IFormCaption2.TabIndex = 4
        Me.IFormCaption2.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption2.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption2.TextGradient = False
        Me.IFormCaption2.TextShadow = True
        '
        'IFormCaption5
        '
        Me.IFormCaption5.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption5.Border = False
        Me.IFormCaption5.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption5.CaptionText = "Zone"
        Me.IFormCaption5.Colors.Add(Me.IFormAlphaColor5)
        Me.IFormCaption5.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption5.CornerRadius = 5
        Me.IFormCaption5.Corners = iFormControls.Corner.None
        Me.IFormCaption5.GlassAlpha = 100
        Me.IFormCaption5.GlassEffect = True
        Me.IFormCaption5.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Default
        Me.IFormCaption5.Gradient = False
        Me.IFormCaption5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption5.GradientOffset = 1.0!
        Me.IFormCaption5.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption5.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption5.Grayscale = False
        Me.IFormCaption5.Image = Nothing
        Me.IFormCaption5.ImageAlpha = 100
        Me.IFormCaption5.ImagePosition = iFormControls.CaptionImagePosition.Default
        Me.IFormCaption5.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption5.Location = New System.Drawing.Point(188, 0)
        Me.IFormCaption5.Name = "IFormCaption5"
        Me.IFormCaption5.Rounded = False
        Me.IFormCaption5.Size = New System.Drawing.Size(174, 25)
        Me.IFormCaption5.TabIndex = 20
        Me.IFormCaption5.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption5.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption5.TextGradient = False
        Me.IFormCaption5.TextShadow = True
        '
        'IFormCaption6
        '
        Me.IFormCaption6.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption6.Border = False
        Me.IFormCaption6.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption6.CaptionText = "Plug"
        Me.IFormCaption6.Colors.Add(Me.IFormAlphaColor5)
        Me.IFormCaption6.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption6.CornerRadius = 5
        Me.IFormCaption6.Corners = iFormControls.Corner.None
        Me.IFormCaption6.GlassAlpha = 100
        Me.IFormCaption6.GlassEffect = True
        Me.IFormCaption6.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Default
        Me.IFormCaption6.Gradient = False
        Me.IFormCaption6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption6.GradientOffset = 1.0!
        Me.IFormCaption6.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption6.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption6.Grayscale = False
        Me.IFormCaption6.Image = Nothing
        Me.IFormCaption6.ImageAlpha = 100
        Me.IFormCaption6.ImagePosition = iFormControls.CaptionImagePosition.Default
        Me.IFormCaption6.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption6.Location = New System.Drawing.Point(373, 0)
        Me.IFormCaption6.Name = "IFormCaption6"
        Me.IFormCaption6.Rounded = False
        Me.IFormCaption6.Size = New System.Drawing.Size(174, 25)
        Me.IFormCaption6.TabIndex = 21
        Me.IFormCaption6.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption6.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption6.TextGradient = False
        Me.IFormCaption6.TextShadow = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.IFormCaption1)
        Me.Panel2.Controls.Add(Me.Dimmer)
        Me.Panel2.Controls.Add(Me.btnOff)
        Me.Panel2.Controls.Add(Me.btnOn)
        Me.Panel2.Controls.Add(Me.IFormCaption3)
        Me.Panel2.Controls.Add(Me.IFormCaption2)
        Me.Panel2.Controls.Add(Me.ZonesPanel)
        Me.Panel2.Controls.Add(Me.HomeButton)
        Me.Panel2.Controls.Add(Me.PlugsPanel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(144, 609)
        Me.Panel2.TabIndex = 15
        '
        'IFormCaption1
        '
        Me.IFormCaption1.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption1.Border = False
        Me.IFormCaption1.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption1.CaptionText = "Zones"
        Me.IFormCaption1.Colors.Add(Me.IFormAlphaColor5)
        Me.IFormCaption1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption1.CornerRadius = 5
        Me.IFormCaption1.Corners = iFormControls.Corner.None
        Me.IFormCaption1.GlassAlpha = 100
        Me.IFormCaption1.GlassEffect = True
        Me.IFormCaption1.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Default
        Me.IFormCaption1.Gradient = False
        Me.IFormCaption1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption1.GradientOffset = 1.0!
        Me.IFormCaption1.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption1.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption1.Grayscale = False
        Me.IFormCaption1.Image = Nothing
        Me.IFormCaption1.ImageAlpha = 100
        Me.IFormCaption1.ImagePosition = iFormControls.CaptionImagePosition.Default
        Me.IFormCaption1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption1.Location = New System.Drawing.Point(0, 58)
        Me.IFormCaption1.Name = "IFormCaption1"
        Me.IFormCaption1.Rounded = False
        Me.IFormCaption1.Size = New System.Drawing.Size(141, 25)
        Me.IFormCaption1.TabIndex = 18
        Me.IFormCaption1.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption1.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption1.TextGradient = False
        Me.IFormCaption1.TextShadow = True
        '
        'btnOff
        '
        Me.btnOff.BackColor = System.Drawing.Color.Black
        Me.btnOff.ImageIndex = 19
        Me.btnOff.ImageList = Me.ImageList1
        Me.btnOff.Location = New System.Drawing.Point(76, 489)
        Me.btnOff.Name = "btnOff"
        Me.btnOff.Size = New System.Drawing.Size(63, 46)
        Me.btnOff.SolidBackground = False
        Me.btnOff.TabIndex = 17
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Empty
        Me.ImageList1.Images.SetKeyName(0, "Add.png")
        Me.ImageList1.Images.SetKeyName(1, "Alpha Dista Icon 80.png")
        Me.ImageList1.Images.SetKeyName(2, "Alpha Dista Icon 94.png")
        Me.ImageList1.Images.SetKeyName(3, "Config.png")
        Me.ImageList1.Images.SetKeyName(4, "Config-Tools.png")
        Me.ImageList1.Images.SetKeyName(5, "Delete.png")
        Me.ImageList1.Images.SetKeyName(6, "Delete (2).png")
        Me.ImageList1.Images.SetKeyName(7, "Edit.png")
        Me.ImageList1.Images.SetKeyName(8, "GenericDocument.png")
        Me.ImageList1.Images.SetKeyName(9, "Graph.png")
        Me.ImageList1.Images.SetKeyName(10, "Home.png")
        Me.ImageList1.Images.SetKeyName(11, "talraTro_Icon.png")
        Me.ImageList1.Images.SetKeyName(12, "Print.png")
        Me.ImageList1.Images.SetKeyName(13, "Resource-Hacker.png")
        Me.ImageList1.Images.SetKeyName(14, "Save.png")
        Me.ImageList1.Images.SetKeyName(15, "Save (2).png")
        Me.ImageList1.Images.SetKeyName(16, "WMP.png")
        Me.ImageList1.Images.SetKeyName(17, "talraTro_Icon.png")
        Me.ImageList1.Images.SetKeyName(18, "lamp.gif")
        Me.ImageList1.Images.SetKeyName(19, "lamp_off.gif")
        Me.ImageList1.Images.SetKeyName(20, "lamp_on.gif")
        '
        'btnOn
        '
        Me.btnOn.BackColor = System.Drawing.Color.Black
        Me.btnOn.ImageIndex = 20
        Me.btnOn.ImageList = Me.ImageList1
        Me.btnOn.Location = New System.Drawing.Point(3, 489)
        Me.btnOn.Name = "btnOn"
        Me.btnOn.Size = New System.Drawing.Size(65, 45)
        Me.btnOn.SolidBackground = False
        Me.btnOn.TabIndex = 16
        '
        'IFormCaption3
        '
        Me.IFormCaption3.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption3.Border = False
        Me.IFormCaption3.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption3.CaptionText = "Control Panel"
        Me.IFormCaption3.Colors.Add(Me.IFormAlphaColor6)
        Me.IFormCaption3.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption3.CornerRadius = 5
        Me.IFormCaption3.Corners = iFormControls.Corner.None
        Me.IFormCaption3.GlassAlpha = 100
        Me.IFormCaption3.GlassEffect = True
        Me.IFormCaption3.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Default
        Me.IFormCaption3.Gradient = False
        Me.IFormCaption3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption3.GradientOffset = 1.0!
        Me.IFormCaption3.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption3.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption3.Grayscale = False
        Me.IFormCaption3.Image = Nothing
        Me.IFormCaption3.ImageAlpha = 100
        Me.IFormCaption3.ImagePosition = iFormControls.CaptionImagePosition.Default
        Me.IFormCaption3.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption3.Location = New System.Drawing.Point(3, 458)
        Me.IFormCaption3.Name = "IFormCaption3"
        Me.IFormCaption3.Rounded = False
        Me.IFormCaption3.Size = New System.Drawing.Size(136, 25)
        Me.IFormCaption3.TabIndex = 6
        Me.IFormCaption3.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption3.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption3.TextGradient = False
        Me.IFormCaption3.TextShadow = True
        '
        'IFormAlphaColor6
        '
        Me.IFormAlphaColor6.Alpha = 255
        Me.IFormAlphaColor6.Color = System.Drawing.Color.Black
        Me.IFormAlphaColor6.Parent = Me.IFormCaption3
        '
        'ZonesPanel
        '
        Me.ZonesPanel.AutoScroll = True
        Me.ZonesPanel.Location = New System.Drawing.Point(3, 89)
        Me.ZonesPanel.Name = "ZonesPanel"
        Me.ZonesPanel.Size = New System.Drawing.Size(136, 160)
        Me.ZonesPanel.TabIndex = 1
        '
        'HomeButton
        '
        Me.HomeButton.BackColor = System.Drawing.Color.Black
        Me.HomeButton.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HomeButton.ImageIndex = 2
        Me.HomeButton.ImageList = Me.ImageList1
        Me.HomeButton.InnerBorderColor = System.Drawing.Color.Empty
        Me.HomeButton.Location = New System.Drawing.Point(3, 2)
        Me.HomeButton.Name = "HomeButton"
        Me.HomeButton.Size = New System.Drawing.Size(136, 50)
        Me.HomeButton.SolidBackground = True
        Me.HomeButton.TabIndex = 2
        Me.HomeButton.Text = "Home"
        Me.HomeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'PlugsPanel
        '
        Me.PlugsPanel.AutoScroll = True
        Me.PlugsPanel.Location = New System.Drawing.Point(3, 281)
        Me.PlugsPanel.Name = "PlugsPanel"
        Me.PlugsPanel.Size = New System.Drawing.Size(136, 171)
        Me.PlugsPanel.TabIndex = 5
        '
        'IFormAlphaColor3
        '
        Me.IFormAlphaColor3.Alpha = 255
        Me.IFormAlphaColor3.Color = System.Drawing.Color.Black
        Me.IFormAlphaColor3.Parent = Nothing
        '
        'IFormAlphaColor4
        '
        Me.IFormAlphaColor4.Alpha = 255
        Me.IFormAlphaColor4.Color = System.Drawing.SystemColors.Control
        Me.IFormAlphaColor4.Parent = Nothing
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'HomeEnergy1
        '
        Me.HomeEnergy1.BackColor = System.Drawing.Color.Transparent
        Me.HomeEnergy1.IsStarted = False
        Me.HomeEnergy1.Location = New System.Drawing.Point(3, 31)
        Me.HomeEnergy1.Name = "HomeEnergy1"
        Me.HomeEnergy1.Size = New System.Drawing.Size(174, 293)
        Me.HomeEnergy1.TabIndex = 0
        Me.HomeEnergy1.Type = Nothing
        '
        'ZoneEnergy1
        '
        Me.ZoneEnergy1.BackColor = System.Drawing.Color.Transparent
        Me.ZoneEnergy1.Location = New System.Drawing.Point(188, 31)
        Me.ZoneEnergy1.Name = "ZoneEnergy1"
        Me.ZoneEnergy1.Size = New System.Drawing.Size(174, 293)
        Me.ZoneEnergy1.TabIndex = 0
        Me.ZoneEnergy1.Type = Nothing
        Me.ZoneEnergy1.ZoneID = Nothing
        '
        'PlugEnergy1
        '
        Me.PlugEnergy1.BackColor = System.Drawing.Color.Transparent
        Me.PlugEnergy1.Location = New System.Drawing.Point(373, 31)
        Me.PlugEnergy1.Name = "PlugEnergy1"
        Me.PlugEnergy1.PlugID = Nothing
        Me.PlugEnergy1.PlugStatus = False
        Me.PlugEnergy1.Size = New System.Drawing.Size(174, 293)
        Me.PlugEnergy1.TabIndex = 0
        Me.PlugEnergy1.Type = Nothing
        '
        'WUCMonitoringPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.IFormPanel1)
        Me.Name = "WUCMonitoringPanel"
        Me.Size = New System.Drawing.Size(900, 609)
        Me.IFormPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.txt_timer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PlugEnergy1 As torsaLor.PlugEnergy
    Friend WithEvents ZoneEnergy1 As torsaLor.ZoneEnergy
    Friend WithEvents HomeEnergy1 As torsaLor.HomeEnergy
    Friend WithEvents Dimmer As LBSoft.IndustrialCtrls.Knobs.LBKnob
    Friend WithEvents IFormPanel1 As iFormControls.iFormPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents IFormCaption2 As iFormControls.iFormCaption
    Friend WithEvents ZonesPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents HomeButton As iFormControls.iFormGlassButton
    Friend WithEvents PlugsPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnOff As iFormControls.iFormGlassButton
    Friend WithEvents btnOn As iFormControls.iFormGlassButton
    Friend WithEvents IFormCaption3 As iFormControls.iFormCaption
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents IFormAlphaColor1 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor2 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor6 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor5 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor3 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor4 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormCaption6 As iFormControls.iFormCaption
    Friend WithEvents IFormCaption5 As iFormControls.iFormCaption
    Friend WithEvents IFormCaption4 As iFormControls.iFormCaption
    Friend WithEvents IFormCaption1 As iFormControls.iFormCaption
    Friend WithEvents ElementHost1 As System.Windows.Forms.Integration.ElementHost
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnScenarios As iFormControls.iFormGlassButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnEnergybyMonth As iFormControls.iFormGlassButton
    Friend WithEvents btnEnergybyDate As iFormControls.iFormGlassButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnEnergyALL As iFormControls.iFormGlassButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txt_timer As LxControl.LxLedControl

End Class
