<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HomeEnergy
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.IFormPanel1 = New iFormControls.iFormPanel()
        Me.IFormAlphaColor1 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor2 = New iFormControls.iFormAlphaColor()
        Me.cost = New LxControl.LxLedControl()
        Me.led = New LxControl.LxLedControl()
        Me.meter = New LBSoft.IndustrialCtrls.Meters.LBAnalogMeter()
        Me.IFormCaption1 = New iFormControls.iFormCaption(Me.components)
        Me.IFormAlphaColor3 = New iFormControls.iFormAlphaColor()
        Me.IFormCaption2 = New iFormControls.iFormCaption(Me.components)
        Me.IFormPanel1.SuspendLayout()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'IFormPanel1
        '
        Me.IFormPanel1.BackColor = System.Drawing.Color.Transparent
        Me.IFormPanel1.Border = True
        Me.IFormPanel1.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor1)
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor2)
        Me.IFormPanel1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormPanel1.Controls.Add(Me.IFormCaption2)
        Me.IFormPanel1.Controls.Add(Me.IFormCaption1)
        Me.IFormPanel1.Controls.Add(Me.cost)
        Me.IFormPanel1.Controls.Add(Me.led)
        Me.IFormPanel1.Controls.Add(Me.meter)
        Me.IFormPanel1.CornerRadius = 20
        Me.IFormPanel1.Corners = CType((((iFormControls.Corner.TopLeft Or iFormControls.Corner.TopRight) _
            Or iFormControls.Corner.BottomLeft) _
            Or iFormControls.Corner.BottomRight), iFormControls.Corner)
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
        Me.IFormPanel1.ImagePosition = iFormControls.ImagePosition.Right
        Me.IFormPanel1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormPanel1.Location = New System.Drawing.Point(0, 0)
        Me.IFormPanel1.Name = "IFormPanel1"
        Me.IFormPanel1.Rounded = True
        Me.IFormPanel1.Size = New System.Drawing.Size(172, 299)
        Me.IFormPanel1.TabIndex = 2
        '
        'IFormAlphaColor1
        '
        Me.IFormAlphaColor1.Alpha = 255
        Me.IFormAlphaColor1.Color = System.Drawing.Color.DarkOrange
        Me.IFormAlphaColor1.Parent = Me.IFormPanel1
        '
        'IFormAlphaColor2
        '
        Me.IFormAlphaColor2.Alpha = 255
        Me.IFormAlphaColor2.Color = System.Drawing.Color.Wheat
        Me.IFormAlphaColor2.Parent = Me.IFormPanel1
        '
        'cost
        '
        Me.cost.BackColor = System.Drawing.Color.Transparent
        Me.cost.BackColor_1 = System.Drawing.Color.Transparent
        Me.cost.BackColor_2 = System.Drawing.Color.Transparent
        Me.cost.BevelRate = 0.2!
        Me.cost.BorderColor = System.Drawing.Color.Transparent
        Me.cost.FadedColor = System.Drawing.Color.Transparent
        Me.cost.ForeColor = System.Drawing.Color.Green
        Me.cost.HighlightOpaque = CType(50, Byte)
        Me.cost.Location = New System.Drawing.Point(15, 257)
        Me.cost.Name = "cost"
        Me.cost.SegmentIntervalRatio = 30
        Me.cost.SegmentWidthRatio = 80
        Me.cost.Size = New System.Drawing.Size(154, 30)
        Me.cost.TabIndex = 6
        Me.cost.Text = "0"
        Me.cost.TotalCharCount = 10
        '
        'led
        '
        Me.led.BackColor = System.Drawing.Color.Transparent
        Me.led.BackColor_1 = System.Drawing.Color.Transparent
        Me.led.BackColor_2 = System.Drawing.Color.Transparent
        Me.led.BevelRate = 0.2!
        Me.led.BorderColor = System.Drawing.Color.Transparent
        Me.led.Cursor = System.Windows.Forms.Cursors.Default
        Me.led.FadedColor = System.Drawing.Color.Transparent
        Me.led.ForeColor = System.Drawing.Color.Green
        Me.led.HighlightOpaque = CType(50, Byte)
        Me.led.Location = New System.Drawing.Point(15, 197)
        Me.led.Name = "led"
        Me.led.SegmentIntervalRatio = 30
        Me.led.SegmentWidthRatio = 80
        Me.led.Size = New System.Drawing.Size(154, 30)
        Me.led.TabIndex = 3
        Me.led.Text = "0"
        Me.led.TotalCharCount = 10
        '
        'meter
        '
        Me.meter.BackColor = System.Drawing.Color.Transparent
        Me.meter.BodyColor = System.Drawing.Color.Green
        Me.meter.Location = New System.Drawing.Point(0, 0)
        Me.meter.Margin = New System.Windows.Forms.Padding(4)
        Me.meter.MaxValue = 600.0R
        Me.meter.MeterStyle = LBSoft.IndustrialCtrls.Meters.LBAnalogMeter.AnalogMeterStyle.Circular
        Me.meter.MinValue = 0.0R
        Me.meter.Name = "meter"
        Me.meter.NeedleColor = System.Drawing.Color.Yellow
        Me.meter.Renderer = Nothing
        Me.meter.ScaleColor = System.Drawing.Color.White
        Me.meter.ScaleDivisions = 10
        Me.meter.ScaleSubDivisions = 10
        Me.meter.Size = New System.Drawing.Size(169, 172)
        Me.meter.TabIndex = 1
        Me.meter.Value = 0.0R
        Me.meter.ViewGlass = True
        '
        'IFormCaption1
        '
        Me.IFormCaption1.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption1.Border = False
        Me.IFormCaption1.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption1.CaptionText = "Total Watts"
        Me.IFormCaption1.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption1.CornerRadius = 5
        Me.IFormCaption1.Corners = iFormControls.Corner.None
        Me.IFormCaption1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption1.GlassAlpha = 100
        Me.IFormCaption1.GlassEffect = True
        Me.IFormCaption1.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Rounded
        Me.IFormCaption1.Gradient = False
        Me.IFormCaption1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption1.GradientOffset = 1.0!
        Me.IFormCaption1.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption1.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption1.Grayscale = False
        Me.IFormCaption1.Image = Nothing
        Me.IFormCaption1.ImageAlpha = 100
        Me.IFormCaption1.ImagePosition = iFormControls.CaptionImagePosition.Left
        Me.IFormCaption1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption1.Location = New System.Drawing.Point(0, 171)
        Me.IFormCaption1.Name = "IFormCaption1"
        Me.IFormCaption1.Rounded = False
        Me.IFormCaption1.Size = New System.Drawing.Size(172, 25)
        Me.IFormCaption1.TabIndex = 7
        Me.IFormCaption1.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption1.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption1.TextGradient = False
        Me.IFormCaption1.TextShadow = True
        '
        'IFormAlphaColor3
        '
        Me.IFormAlphaColor3.Alpha = 255
        Me.IFormAlphaColor3.Color = System.Drawing.Color.DarkGreen
        Me.IFormAlphaColor3.Parent = Me.IFormCaption2
        '
        'IFormCaption2
        '
        Me.IFormCaption2.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption2.Border = False
        Me.IFormCaption2.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption2.CaptionText = "Total Cost"
        Me.IFormCaption2.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption2.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption2.CornerRadius = 5
        Me.IFormCaption2.Corners = iFormControls.Corner.None
        Me.IFormCaption2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption2.GlassAlpha = 100
        Me.IFormCaption2.GlassEffect = True
        Me.IFormCaption2.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Rounded
        Me.IFormCaption2.Gradient = False
        Me.IFormCaption2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption2.GradientOffset = 1.0!
        Me.IFormCaption2.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption2.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption2.Grayscale = False
        Me.IFormCaption2.Image = Nothing
        Me.IFormCaption2.ImageAlpha = 100
        Me.IFormCaption2.ImagePosition = iFormControls.CaptionImagePosition.Left
        Me.IFormCaption2.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption2.Location = New System.Drawing.Point(0, 230)
        Me.IFormCaption2.Name = "IFormCaption2"
        Me.IFormCaption2.Rounded = False
        Me.IFormCaption2.Size = New System.Drawing.Size(172, 25)
        Me.IFormCaption2.TabIndex = 8
        Me.IFormCaption2.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption2.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption2.TextGradient = False
        Me.IFormCaption2.TextShadow = True
        '
        'HomeEnergy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.IFormPanel1)
        Me.Name = "HomeEnergy"
        Me.Size = New System.Drawing.Size(172, 299)
        Me.IFormPanel1.ResumeLayout(False)
        CType(Me.cost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.led, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents IFormPanel1 As iFormControls.iFormPanel
    Friend WithEvents IFormAlphaColor1 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor2 As iFormControls.iFormAlphaColor
    Friend WithEvents meter As LBSoft.IndustrialCtrls.Meters.LBAnalogMeter
    Friend WithEvents cost As LxControl.LxLedControl
    Friend WithEvents led As LxControl.LxLedControl
    Friend WithEvents IFormCaption2 As iFormControls.iFormCaption
    Friend WithEvents IFormAlphaColor3 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormCaption1 As iFormControls.iFormCaption

End Class
