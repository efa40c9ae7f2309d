<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WUCHomeSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WUCHomeSettings))
        Me.txt_zonefloor = New System.Windows.Forms.ComboBox()
        Me.ElementHost1 = New System.Windows.Forms.Integration.ElementHost()
        Me.IFormPanel1 = New iFormControls.iFormPanel()
        Me.IFormAlphaColor1 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor2 = New iFormControls.iFormAlphaColor()
        Me.WucHome1 = New torsaLor.WUCVE()
        Me.IFormPanel2 = New iFormControls.iFormPanel()
        Me.IFormAlphaColor8 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor9 = New iFormControls.iFormAlphaColor()
        Me.txtLon = New iFormControls.iFormTextBox(Me.components)
        Me.txtLat = New iFormControls.iFormTextBox(Me.components)
        Me.txtFloors = New iFormControls.iFormTextBox(Me.components)
        Me.IFormCaption4 = New iFormControls.iFormCaption(Me.components)
        Me.IFormAlphaColor3 = New iFormControls.iFormAlphaColor()
        Me.IFormCaption7 = New iFormControls.iFormCaption(Me.components)
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.IFormCaption3 = New iFormControls.iFormCaption(Me.components)
        Me.IFormCaption2 = New iFormControls.iFormCaption(Me.components)
        Me.IFormCaption5 = New iFormControls.iFormCaption(Me.components)
        Me.btnZoneDelete = New iFormControls.iFormGlassButton(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.HomeButton = New iFormControls.iFormGlassButton(Me.components)
        Me.btnZoneSave = New iFormControls.iFormGlassButton(Me.components)
        Me.btnSaveHome = New iFormControls.iFormGlassButton(Me.components)
        Me.ZonesPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnZoneAdd = New iFormControls.iFormGlassButton(Me.components)
        Me.PlugsPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.IFormCaption1 = New iFormControls.iFormCaption(Me.components)
        Me.IFormAlphaColor6 = New iFormControls.iFormAlphaColor()
        Me.IFormCaption6 = New iFormControls.iFormCaption(Me.components)
        Me.IFormAlphaColor4 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor5 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor7 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor11 = New iFormControls.iFormAlphaColor()
        Me.IFormPanel1.SuspendLayout()
        Me.IFormPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_zonefloor
        '
        Me.txt_zonefloor.FormattingEnabled = True
        Me.txt_zonefloor.Location = New System.Drawing.Point(93, 217)
        Me.txt_zonefloor.Name = "txt_zonefloor"
        Me.txt_zonefloor.Size = New System.Drawing.Size(56, 21)
        Me.txt_zonefloor.TabIndex = 8
        '
        'ElementHost1
        '
        Me.ElementHost1.Location = New System.Drawing.Point(149, 178)
        Me.ElementHost1.Name = "ElementHost1"
        Me.ElementHost1.Size = New System.Drawing.Size(599, 385)
        Me.ElementHost1.TabIndex = 2
        Me.ElementHost1.Text = "ElementHost1"
        Me.ElementHost1.Visible = False
        Me.ElementHost1.Child = Nothing
        '
        'IFormPanel1
        '
        Me.IFormPanel1.BackColor = System.Drawing.Color.Transparent
        Me.IFormPanel1.Border = True
        Me.IFormPanel1.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor1)
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor2)
        Me.IFormPanel1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormPanel1.Controls.Add(Me.WucHome1)
        Me.IFormPanel1.Controls.Add(Me.ElementHost1)
        Me.IFormPanel1.Controls.Add(Me.IFormPanel2)
        Me.IFormPanel1.CornerRadius = 20
        Me.IFormPanel1.Corners = CType(0, iFormControls.Corner)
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
        Me.IFormPanel1.ImagePosition = iFormControls.ImagePosition.MiddleCenter
        Me.IFormPanel1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormPanel1.Location = New System.Drawing.Point(0, 0)
        Me.IFormPanel1.Name = "IFormPanel1"
        Me.IFormPanel1.Rounded = True
        Me.IFormPanel1.Size = New System.Drawing.Size(748, 563)
        Me.IFormPanel1.TabIndex = 3
        '
        'IFormAlphaColor1
        '
        Me.IFormAlphaColor1.Alpha = 255
        Me.IFormAlphaColor1.Color = System.Drawing.Color.DarkGreen
        Me.IFormAlphaColor1.Parent = Me.IFormPanel1
        '
        'IFormAlphaColor2
        '
        Me.IFormAlphaColor2.Alpha = 255
        Me.IFormAlphaColor2.Color = System.Drawing.Color.White
        Me.IFormAlphaColor2.Parent = Me.IFormPanel1
        '
        'WucHome1
        '
        Me.WucHome1.BackColor = System.Drawing.Color.Transparent
        Me.WucHome1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WucHome1.Location = New System.Drawing.Point(149, 0)
        Me.WucHome1.Name = "WucHome1"
        Me.WucHome1.Size = New System.Drawing.Size(599, 563)
        Me.WucHome1.TabIndex = 19
        '
        'IFormPanel2
        '
        Me.IFormPanel2.BackColor = System.Drawing.Color.Transparent
        Me.IFormPanel2.Border = True
        Me.IFormPanel2.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.IFormPanel2.Colors.Add(Me.IFormAlphaColor8)
        Me.IFormPanel2.Colors.Add(Me.IFormAlphaColor9)
        Me.IFormPanel2.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormPanel2.Controls.Add(Me.txtLon)
        Me.IFormPanel2.Controls.Add(Me.txtLat)
        Me.IFormPanel2.Controls.Add(Me.txtFloors)
        Me.IFormPanel2.Controls.Add(Me.IFormCaption4)
        Me.IFormPanel2.Controls.Add(Me.txtName)
        Me.IFormPanel2.Controls.Add(Me.IFormCaption3)
        Me.IFormPanel2.Controls.Add(Me.txt_zonefloor)
        Me.IFormPanel2.Controls.Add(Me.IFormCaption2)
        Me.IFormPanel2.Controls.Add(Me.IFormCaption5)
        Me.IFormPanel2.Controls.Add(Me.btnZoneDelete)
        Me.IFormPanel2.Controls.Add(Me.HomeButton)
        Me.IFormPanel2.Controls.Add(Me.btnZoneSave)
        Me.IFormPanel2.Controls.Add(Me.btnSaveHome)
        Me.IFormPanel2.Controls.Add(Me.ZonesPanel)
        Me.IFormPanel2.Controls.Add(Me.btnZoneAdd)
        Me.IFormPanel2.Controls.Add(Me.PlugsPanel)
        Me.IFormPanel2.Controls.Add(Me.IFormCaption1)
        Me.IFormPanel2.Controls.Add(Me.IFormCaption6)
        Me.IFormPanel2.Controls.Add(Me.IFormCaption7)
        Me.IFormPanel2.CornerRadius = 20
        Me.IFormPanel2.Corners = CType(0, iFormControls.Corner)
        Me.IFormPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.IFormPanel2.Gradient = True
        Me.IFormPanel2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormPanel2.GradientOffset = 1.0!
        Me.IFormPanel2.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormPanel2.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormPanel2.Grayscale = False
        Me.IFormPanel2.Image = Nothing
        Me.IFormPanel2.ImageAlpha = 75
        Me.IFormPanel2.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.IFormPanel2.ImagePosition = iFormControls.ImagePosition.MiddleCenter
        Me.IFormPanel2.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormPanel2.Location = New System.Drawing.Point(0, 0)
        Me.IFormPanel2.Name = "IFormPanel2"
        Me.IFormPanel2.Rounded = True
        Me.IFormPanel2.Size = New System.Drawing.Size(149, 563)
        Me.IFormPanel2.TabIndex = 17
        '
        'IFormAlphaColor8
        '
        Me.IFormAlphaColor8.Alpha = 255
        Me.IFormAlphaColor8.Color = System.Drawing.Color.DarkGreen
        Me.IFormAlphaColor8.Parent = Me.IFormPanel2
        '
        'IFormAlphaColor9
        '
        Me.IFormAlphaColor9.Alpha = 255
        Me.IFormAlphaColor9.Color = System.Drawing.Color.Honeydew
        Me.IFormAlphaColor9.Parent = Me.IFormPanel2
        '
        'txtLon
        '
        Me.txtLon.ClearOnFocus = True
        Me.txtLon.isNumeric = True
        Me.txtLon.Location = New System.Drawing.Point(77, 123)
        Me.txtLon.Name = "txtLon"
        Me.txtLon.NumericType = iFormControls.iFormTextBox.NumType.Decimal
        Me.txtLon.Size = New System.Drawing.Size(69, 20)
        Me.txtLon.TabIndex = 20
        Me.txtLon.WaterColor = System.Drawing.SystemColors.GrayText
        Me.txtLon.WaterFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtLon.WaterText = ""
        '
        'txtLat
        '
        Me.txtLat.ClearOnFocus = True
        Me.txtLat.isNumeric = True
        Me.txtLat.Location = New System.Drawing.Point(77, 100)
        Me.txtLat.Name = "txtLat"
        Me.txtLat.NumericType = iFormControls.iFormTextBox.NumType.Decimal
        Me.txtLat.Size = New System.Drawing.Size(69, 20)
        Me.txtLat.TabIndex = 19
        Me.txtLat.WaterColor = System.Drawing.SystemColors.GrayText
        Me.txtLat.WaterFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtLat.WaterText = ""
        '
        'txtFloors
        '
        Me.txtFloors.ClearOnFocus = True
        Me.txtFloors.isNumeric = True
        Me.txtFloors.Location = New System.Drawing.Point(43, 76)
        Me.txtFloors.Name = "txtFloors"
        Me.txtFloors.NumericType = iFormControls.iFormTextBox.NumType.Integer
        Me.txtFloors.Size = New System.Drawing.Size(103, 20)
        Me.txtFloors.TabIndex = 16
        Me.txtFloors.WaterColor = System.Drawing.SystemColors.GrayText
        Me.txtFloors.WaterFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtFloors.WaterText = ""
        '
        'IFormCaption4
        '
        Me.IFormCaption4.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption4.Border = False
        Me.IFormCaption4.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption4.CaptionText = "Floors:"
        Me.IFormCaption4.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption4.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption4.CornerRadius = 5
        Me.IFormCaption4.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption4.GlassAlpha = 100
        Me.IFormCaption4.GlassEffect = False
        Me.IFormCaption4.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Bottom
        Me.IFormCaption4.Gradient = False
        Me.IFormCaption4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption4.GradientOffset = 1.0!
        Me.IFormCaption4.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption4.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption4.Grayscale = False
        Me.IFormCaption4.Image = Nothing
        Me.IFormCaption4.ImageAlpha = 100
        Me.IFormCaption4.ImagePosition = iFormControls.CaptionImagePosition.Left
        Me.IFormCaption4.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption4.Location = New System.Drawing.Point(-9, 76)
        Me.IFormCaption4.Name = "IFormCaption4"
        Me.IFormCaption4.Rounded = False
        Me.IFormCaption4.Size = New System.Drawing.Size(58, 21)
        Me.IFormCaption4.TabIndex = 15
        Me.IFormCaption4.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption4.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption4.TextGradient = False
        Me.IFormCaption4.TextShadow = True
        '
        'IFormAlphaColor3
        '
        Me.IFormAlphaColor3.Alpha = 0
        Me.IFormAlphaColor3.Color = System.Drawing.Color.Black
        Me.IFormAlphaColor3.Parent = Me.IFormCaption6
        '
        'IFormCaption7
        '
        Me.IFormCaption7.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption7.Border = False
        Me.IFormCaption7.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption7.CaptionText = "Lon"
        Me.IFormCaption7.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption7.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption7.CornerRadius = 5
        Me.IFormCaption7.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption7.GlassAlpha = 100
        Me.IFormCaption7.GlassEffect = False
        Me.IFormCaption7.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Bottom
        Me.IFormCaption7.Gradient = False
        Me.IFormCaption7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption7.GradientOffset = 1.0!
        Me.IFormCaption7.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption7.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption7.Grayscale = False
        Me.IFormCaption7.Image = Nothing
        Me.IFormCaption7.ImageAlpha = 100
        Me.IFormCaption7.ImagePosition = iFormControls.CaptionImagePosition.Left
        Me.IFormCaption7.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption7.Location = New System.Drawing.Point(39, 122)
        Me.IFormCaption7.Name = "IFormCaption7"
        Me.IFormCaption7.Rounded = False
        Me.IFormCaption7.Size = New System.Drawing.Size(37, 21)
        Me.IFormCaption7.TabIndex = 18
        Me.IFormCaption7.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption7.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption7.TextGradient = False
        Me.IFormCaption7.TextShadow = True
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(43, 53)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(103, 20)
        Me.txtName.TabIndex = 14
        '
        'IFormCaption3
        '
        Me.IFormCaption3.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption3.Border = False
        Me.IFormCaption3.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption3.CaptionText = "Name:"
        Me.IFormCaption3.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption3.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption3.CornerRadius = 5
        Me.IFormCaption3.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption3.GlassAlpha = 100
        Me.IFormCaption3.GlassEffect = False
        Me.IFormCaption3.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Bottom
        Me.IFormCaption3.Gradient = False
        Me.IFormCaption3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption3.GradientOffset = 1.0!
        Me.IFormCaption3.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption3.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption3.Grayscale = False
        Me.IFormCaption3.Image = Nothing
        Me.IFormCaption3.ImageAlpha = 100
        Me.IFormCaption3.ImagePosition = iFormControls.CaptionImagePosition.Left
        Me.IFormCaption3.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption3.Location = New System.Drawing.Point(-9, 53)
        Me.IFormCaption3.Name = "IFormCaption3"
        Me.IFormCaption3.Rounded = False
        Me.IFormCaption3.Size = New System.Drawing.Size(58, 21)
        Me.IFormCaption3.TabIndex = 13
        Me.IFormCaption3.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption3.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption3.TextGradient = False
        Me.IFormCaption3.TextShadow = True
        '
        'IFormCaption2
        '
        Me.IFormCaption2.BackColor = System.Drawing.Color.Black
        Me.IFormCaption2.Border = False
        Me.IFormCaption2.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption2.CaptionText = "Plugs"
        Me.IFormCaption2.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption2.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption2.CornerRadius = 5
        Me.IFormCaption2.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption2.GlassAlpha = 100
        Me.IFormCaption2.GlassEffect = True
        Me.IFormCaption2.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Bottom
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
        Me.IFormCaption2.Location = New System.Drawing.Point(0, 387)
        Me.IFormCaption2.Name = "IFormCaption2"
        Me.IFormCaption2.Rounded = False
        Me.IFormCaption2.Size = New System.Drawing.Size(149, 25)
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
        Me.IFormCaption5.CaptionText = "Zone Floor:"
        Me.IFormCaption5.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption5.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption5.CornerRadius = 5
        Me.IFormCaption5.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption5.GlassAlpha = 100
        Me.IFormCaption5.GlassEffect = False
        Me.IFormCaption5.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Bottom
        Me.IFormCaption5.Gradient = False
        Me.IFormCaption5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption5.GradientOffset = 1.0!
        Me.IFormCaption5.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption5.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption5.Grayscale = False
        Me.IFormCaption5.Image = Nothing
        Me.IFormCaption5.ImageAlpha = 100
        Me.IFormCaption5.ImagePosition = iFormControls.CaptionImagePosition.Left
        Me.IFormCaption5.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption5.Location = New System.Drawing.Point(4, 217)
        Me.IFormCaption5.Name = "IFormCaption5"
        Me.IFormCaption5.Rounded = False
        Me.IFormCaption5.Size = New System.Drawing.Size(73, 21)
        Me.IFormCaption5.TabIndex = 12
        Me.IFormCaption5.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption5.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption5.TextGradient = False
        Me.IFormCaption5.TextShadow = True
        '
        'btnZoneDelete
        '
        Me.btnZoneDelete.BackColor = System.Drawing.Color.DarkOrange
        Me.btnZoneDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnZoneDelete.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnZoneDelete.ImageIndex = 6
        Me.btnZoneDelete.ImageList = Me.ImageList1
        Me.btnZoneDelete.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnZoneDelete.Location = New System.Drawing.Point(103, 174)
        Me.btnZoneDelete.Name = "btnZoneDelete"
        Me.btnZoneDelete.Size = New System.Drawing.Size(45, 42)
        Me.btnZoneDelete.SolidBackground = True
        Me.btnZoneDelete.TabIndex = 11
        Me.btnZoneDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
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
        '
        'HomeButton
        '
        Me.HomeButton.BackColor = System.Drawing.Color.DarkOrange
        Me.HomeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.HomeButton.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.HomeButton.ImageIndex = 2
        Me.HomeButton.ImageList = Me.ImageList1
        Me.HomeButton.InnerBorderColor = System.Drawing.Color.Empty
        Me.HomeButton.Location = New System.Drawing.Point(1, 1)
        Me.HomeButton.Name = "HomeButton"
        Me.HomeButton.Size = New System.Drawing.Size(146, 50)
        Me.HomeButton.SolidBackground = True
        Me.HomeButton.TabIndex = 2
        Me.HomeButton.Text = "IFormGlassButton1"
        Me.HomeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnZoneSave
        '
        Me.btnZoneSave.BackColor = System.Drawing.Color.DarkOrange
        Me.btnZoneSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnZoneSave.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnZoneSave.ImageIndex = 14
        Me.btnZoneSave.ImageList = Me.ImageList1
        Me.btnZoneSave.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnZoneSave.Location = New System.Drawing.Point(52, 174)
        Me.btnZoneSave.Name = "btnZoneSave"
        Me.btnZoneSave.Size = New System.Drawing.Size(45, 42)
        Me.btnZoneSave.SolidBackground = True
        Me.btnZoneSave.TabIndex = 10
        Me.btnZoneSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnSaveHome
        '
        Me.btnSaveHome.BackColor = System.Drawing.Color.DarkOrange
        Me.btnSaveHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnSaveHome.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnSaveHome.ImageIndex = 14
        Me.btnSaveHome.ImageList = Me.ImageList1
        Me.btnSaveHome.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnSaveHome.Location = New System.Drawing.Point(3, 102)
        Me.btnSaveHome.Name = "btnSaveHome"
        Me.btnSaveHome.Size = New System.Drawing.Size(45, 40)
        Me.btnSaveHome.SolidBackground = True
        Me.btnSaveHome.TabIndex = 7
        Me.btnSaveHome.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ZonesPanel
        '
        Me.ZonesPanel.AutoScroll = True
        Me.ZonesPanel.Location = New System.Drawing.Point(0, 244)
        Me.ZonesPanel.Name = "ZonesPanel"
        Me.ZonesPanel.Size = New System.Drawing.Size(149, 142)
        Me.ZonesPanel.TabIndex = 1
        '
        'btnZoneAdd
        '
        Me.btnZoneAdd.BackColor = System.Drawing.Color.DarkOrange
        Me.btnZoneAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnZoneAdd.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnZoneAdd.ImageIndex = 8
        Me.btnZoneAdd.ImageList = Me.ImageList1
        Me.btnZoneAdd.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnZoneAdd.Location = New System.Drawing.Point(1, 174)
        Me.btnZoneAdd.Name = "btnZoneAdd"
        Me.btnZoneAdd.Size = New System.Drawing.Size(45, 42)
        Me.btnZoneAdd.SolidBackground = True
        Me.btnZoneAdd.TabIndex = 9
        Me.btnZoneAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'PlugsPanel
        '
        Me.PlugsPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PlugsPanel.AutoScroll = True
        Me.PlugsPanel.Location = New System.Drawing.Point(-2, 413)
        Me.PlugsPanel.Name = "PlugsPanel"
        Me.PlugsPanel.Size = New System.Drawing.Size(153, 151)
        Me.PlugsPanel.TabIndex = 5
        '
        'IFormCaption1
        '
        Me.IFormCaption1.BackColor = System.Drawing.Color.Black
        Me.IFormCaption1.Border = False
        Me.IFormCaption1.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption1.CaptionText = "Zones"
        Me.IFormCaption1.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption1.Colors.Add(Me.IFormAlphaColor6)
        Me.IFormCaption1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption1.CornerRadius = 5
        Me.IFormCaption1.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption1.GlassAlpha = 100
        Me.IFormCaption1.GlassEffect = True
        Me.IFormCaption1.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Bottom
        Me.IFormCaption1.Gradient = True
        Me.IFormCaption1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption1.GradientOffset = 1.0!
        Me.IFormCaption1.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption1.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption1.Grayscale = False
        Me.IFormCaption1.Image = Nothing
        Me.IFormCaption1.ImageAlpha = 100
        Me.IFormCaption1.ImagePosition = iFormControls.CaptionImagePosition.Left
        Me.IFormCaption1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption1.Location = New System.Drawing.Point(0, 147)
        Me.IFormCaption1.Name = "IFormCaption1"
        Me.IFormCaption1.Rounded = False
        Me.IFormCaption1.Size = New System.Drawing.Size(149, 25)
        Me.IFormCaption1.TabIndex = 3
        Me.IFormCaption1.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption1.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption1.TextGradient = False
        Me.IFormCaption1.TextShadow = True
        '
        'IFormAlphaColor6
        '
        Me.IFormAlphaColor6.Alpha = 0
        Me.IFormAlphaColor6.Color = System.Drawing.Color.White
        Me.IFormAlphaColor6.Parent = Me.IFormCaption1
        '
        'IFormCaption6
        '
        Me.IFormCaption6.BackColor = System.Drawing.Color.Transparent
        Me.IFormCaption6.Border = False
        Me.IFormCaption6.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption6.CaptionText = "Lat"
        Me.IFormCaption6.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption6.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption6.CornerRadius = 5
        Me.IFormCaption6.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption6.GlassAlpha = 100
        Me.IFormCaption6.GlassEffect = False
        Me.IFormCaption6.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Bottom
        Me.IFormCaption6.Gradient = False
        Me.IFormCaption6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption6.GradientOffset = 1.0!
        Me.IFormCaption6.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption6.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption6.Grayscale = False
        Me.IFormCaption6.Image = Nothing
        Me.IFormCaption6.ImageAlpha = 100
        Me.IFormCaption6.ImagePosition = iFormControls.CaptionImagePosition.Left
        Me.IFormCaption6.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption6.Location = New System.Drawing.Point(40, 99)
        Me.IFormCaption6.Name = "IFormCaption6"
        Me.IFormCaption6.Rounded = False
        Me.IFormCaption6.Size = New System.Drawing.Size(36, 21)
        Me.IFormCaption6.TabIndex = 17
        Me.IFormCaption6.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption6.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption6.TextGradient = False
        Me.IFormCaption6.TextShadow = True
        '
        'IFormAlphaColor4
        '
        Me.IFormAlphaColor4.Alpha = 255
        Me.IFormAlphaColor4.Color = System.Drawing.Color.ForestGreen
        Me.IFormAlphaColor4.Parent = Nothing
        '
        'IFormAlphaColor5
        '
        Me.IFormAlphaColor5.Alpha = 255
        Me.IFormAlphaColor5.Color = System.Drawing.SystemColors.Control
        Me.IFormAlphaColor5.Parent = Nothing
        '
        'IFormAlphaColor7
        '
        Me.IFormAlphaColor7.Alpha = 0
        Me.IFormAlphaColor7.Color = System.Drawing.Color.Transparent
        Me.IFormAlphaColor7.Parent = Nothing
        '
        'IFormAlphaColor11
        '
        Me.IFormAlphaColor11.Alpha = 255
        Me.IFormAlphaColor11.Color = System.Drawing.Color.Transparent
        Me.IFormAlphaColor11.Parent = Nothing
        '
        'WUCHomeSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.IFormPanel1)
        Me.Name = "WUCHomeSettings"
        Me.Size = New System.Drawing.Size(748, 563)
        Me.IFormPanel1.ResumeLayout(False)
        Me.IFormPanel2.ResumeLayout(False)
        Me.IFormPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ElementHost1 As System.Windows.Forms.Integration.ElementHost
    Friend WithEvents txt_zonefloor As System.Windows.Forms.ComboBox
    Friend WithEvents IFormPanel1 As iFormControls.iFormPanel
    Friend WithEvents IFormAlphaColor1 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor2 As iFormControls.iFormAlphaColor
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ZonesPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PlugsPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents IFormCaption2 As iFormControls.iFormCaption
    Friend WithEvents IFormAlphaColor3 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormCaption1 As iFormControls.iFormCaption
    Friend WithEvents HomeButton As iFormControls.iFormGlassButton
    Friend WithEvents IFormAlphaColor4 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor5 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormCaption5 As iFormControls.iFormCaption
    Friend WithEvents btnZoneDelete As iFormControls.iFormGlassButton
    Friend WithEvents btnZoneSave As iFormControls.iFormGlassButton
    Friend WithEvents btnZoneAdd As iFormControls.iFormGlassButton
    Friend WithEvents btnSaveHome As iFormControls.iFormGlassButton
    Friend WithEvents IFormAlphaColor6 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor7 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormPanel2 As iFormControls.iFormPanel
    Friend WithEvents IFormAlphaColor8 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor9 As iFormControls.iFormAlphaColor
    Friend WithEvents WucHome1 As torsaLor.WUCVE
    Friend WithEvents IFormAlphaColor11 As iFormControls.iFormAlphaColor
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents IFormCaption3 As iFormControls.iFormCaption
    Friend WithEvents txtLat As iFormControls.iFormTextBox
    Friend WithEvents IFormCaption7 As iFormControls.iFormCaption
    Friend WithEvents IFormCaption6 As iFormControls.iFormCaption
    Friend WithEvents txtFloors As iFormControls.iFormTextBox
    Friend WithEvents IFormCaption4 As iFormControls.iFormCaption
    Friend WithEvents txtLon As iFormControls.iFormTextBox

End Class
