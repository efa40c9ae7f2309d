<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WF_Scenarios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WF_Scenarios))
        Me.IFormPanel1 = New iFormControls.iFormPanel()
        Me.IFormAlphaColor2 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor1 = New iFormControls.iFormAlphaColor()
        Me.btnActivePlug = New iFormControls.iFormGlassButton(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.IFormCaption2 = New iFormControls.iFormCaption(Me.components)
        Me.IFormAlphaColor4 = New iFormControls.iFormAlphaColor()
        Me.pnl_plugs = New System.Windows.Forms.FlowLayoutPanel()
        Me.txtActivePlugID = New System.Windows.Forms.Label()
        Me.chcEnabled = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.IFormCaption1 = New iFormControls.iFormCaption(Me.components)
        Me.IFormAlphaColor3 = New iFormControls.iFormAlphaColor()
        Me.pnl_scenarios = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnExit = New iFormControls.iFormGlassButton(Me.components)
        Me.txt_time = New System.Windows.Forms.DateTimePicker()
        Me.txt_action = New System.Windows.Forms.ComboBox()
        Me.btnDelete = New iFormControls.iFormGlassButton(Me.components)
        Me.btnSave = New iFormControls.iFormGlassButton(Me.components)
        Me.btnAdd = New iFormControls.iFormGlassButton(Me.components)
        Me.IFormAlphaColor5 = New iFormControls.iFormAlphaColor()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.IFormPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'IFormPanel1
        '
        Me.IFormPanel1.BackColor = System.Drawing.Color.Transparent
        Me.IFormPanel1.Border = True
        Me.IFormPanel1.BorderColor = System.Drawing.Color.Transparent
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor2)
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor1)
        Me.IFormPanel1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormPanel1.Controls.Add(Me.Label2)
        Me.IFormPanel1.Controls.Add(Me.Label1)
        Me.IFormPanel1.Controls.Add(Me.btnActivePlug)
        Me.IFormPanel1.Controls.Add(Me.Panel2)
        Me.IFormPanel1.Controls.Add(Me.txtActivePlugID)
        Me.IFormPanel1.Controls.Add(Me.chcEnabled)
        Me.IFormPanel1.Controls.Add(Me.Panel1)
        Me.IFormPanel1.Controls.Add(Me.btnExit)
        Me.IFormPanel1.Controls.Add(Me.txt_time)
        Me.IFormPanel1.Controls.Add(Me.txt_action)
        Me.IFormPanel1.Controls.Add(Me.btnDelete)
        Me.IFormPanel1.Controls.Add(Me.btnSave)
        Me.IFormPanel1.Controls.Add(Me.btnAdd)
        Me.IFormPanel1.CornerRadius = 10
        Me.IFormPanel1.Corners = CType(15, iFormControls.Corner)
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
        Me.IFormPanel1.ImagePosition = iFormControls.ImagePosition.Top
        Me.IFormPanel1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormPanel1.Location = New System.Drawing.Point(0, 0)
        Me.IFormPanel1.Name = "IFormPanel1"
        Me.IFormPanel1.Rounded = True
        Me.IFormPanel1.Size = New System.Drawing.Size(496, 216)
        Me.IFormPanel1.TabIndex = 1
        '
        'IFormAlphaColor2
        '
        Me.IFormAlphaColor2.Alpha = 255
        Me.IFormAlphaColor2.Color = System.Drawing.Color.DarkOrange
        Me.IFormAlphaColor2.Parent = Me.IFormPanel1
        '
        'IFormAlphaColor1
        '
        Me.IFormAlphaColor1.Alpha = 255
        Me.IFormAlphaColor1.Color = System.Drawing.Color.Sienna
        Me.IFormAlphaColor1.Parent = Me.IFormPanel1
        '
        'btnActivePlug
        '
        Me.btnActivePlug.BackColor = System.Drawing.Color.DarkOrange
        Me.btnActivePlug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnActivePlug.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnActivePlug.ImageIndex = 0
        Me.btnActivePlug.ImageList = Me.ImageList1
        Me.btnActivePlug.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnActivePlug.Location = New System.Drawing.Point(294, 162)
        Me.btnActivePlug.Name = "btnActivePlug"
        Me.btnActivePlug.Size = New System.Drawing.Size(45, 42)
        Me.btnActivePlug.SolidBackground = True
        Me.btnActivePlug.TabIndex = 26
        Me.btnActivePlug.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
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
        Me.ImageList1.Images.SetKeyName(19, "Symbol-Delete.png")
        Me.ImageList1.Images.SetKeyName(20, "Symbol-Restricted.png")
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.IFormCaption2)
        Me.Panel2.Controls.Add(Me.pnl_plugs)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(141, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(141, 216)
        Me.Panel2.TabIndex = 25
        '
        'IFormCaption2
        '
        Me.IFormCaption2.BackColor = System.Drawing.Color.Gray
        Me.IFormCaption2.Border = False
        Me.IFormCaption2.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption2.CaptionText = "Plugs"
        Me.IFormCaption2.Colors.Add(Me.IFormAlphaColor4)
        Me.IFormCaption2.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption2.CornerRadius = 5
        Me.IFormCaption2.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption2.Dock = System.Windows.Forms.DockStyle.Top
        Me.IFormCaption2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption2.GlassAlpha = 100
        Me.IFormCaption2.GlassEffect = True
        Me.IFormCaption2.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Inner
        Me.IFormCaption2.Gradient = False
        Me.IFormCaption2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption2.GradientOffset = 1.0!
        Me.IFormCaption2.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption2.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption2.Grayscale = False
        Me.IFormCaption2.Image = Nothing
        Me.IFormCaption2.ImageAlpha = 100
        Me.IFormCaption2.ImagePosition = iFormControls.CaptionImagePosition.OpticalTopLeft
        Me.IFormCaption2.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption2.Location = New System.Drawing.Point(0, 0)
        Me.IFormCaption2.Name = "IFormCaption2"
        Me.IFormCaption2.Rounded = False
        Me.IFormCaption2.Size = New System.Drawing.Size(139, 25)
        Me.IFormCaption2.TabIndex = 19
        Me.IFormCaption2.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption2.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption2.TextGradient = False
        Me.IFormCaption2.TextShadow = True
        '
        'IFormAlphaColor4
        '
        Me.IFormAlphaColor4.Alpha = 255
        Me.IFormAlphaColor4.Color = System.Drawing.Color.DarkGreen
        Me.IFormAlphaColor4.Parent = Me.IFormCaption2
        '
        'pnl_plugs
        '
        Me.pnl_plugs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_plugs.AutoScroll = True
        Me.pnl_plugs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_plugs.Location = New System.Drawing.Point(3, 24)
        Me.pnl_plugs.Name = "pnl_plugs"
        Me.pnl_plugs.Size = New System.Drawing.Size(140, 190)
        Me.pnl_plugs.TabIndex = 20
        '
        'txtActivePlugID
        '
        Me.txtActivePlugID.AutoSize = True
        Me.txtActivePlugID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtActivePlugID.ForeColor = System.Drawing.Color.White
        Me.txtActivePlugID.Location = New System.Drawing.Point(291, 141)
        Me.txtActivePlugID.Name = "txtActivePlugID"
        Me.txtActivePlugID.Size = New System.Drawing.Size(99, 17)
        Me.txtActivePlugID.TabIndex = 24
        Me.txtActivePlugID.Text = "ActivePlugID"
        '
        'chcEnabled
        '
        Me.chcEnabled.AutoSize = True
        Me.chcEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chcEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.chcEnabled.ForeColor = System.Drawing.Color.White
        Me.chcEnabled.Location = New System.Drawing.Point(291, 101)
        Me.chcEnabled.Name = "chcEnabled"
        Me.chcEnabled.Size = New System.Drawing.Size(91, 21)
        Me.chcEnabled.TabIndex = 23
        Me.chcEnabled.Text = "Enabled:"
        Me.chcEnabled.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.IFormCaption1)
        Me.Panel1.Controls.Add(Me.pnl_scenarios)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(141, 216)
        Me.Panel1.TabIndex = 22
        '
        'IFormCaption1
        '
        Me.IFormCaption1.BackColor = System.Drawing.Color.Gray
        Me.IFormCaption1.Border = False
        Me.IFormCaption1.BorderColor = System.Drawing.Color.Black
        Me.IFormCaption1.CaptionText = "Scenarios"
        Me.IFormCaption1.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormCaption1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormCaption1.CornerRadius = 5
        Me.IFormCaption1.Corners = CType(0, iFormControls.Corner)
        Me.IFormCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IFormCaption1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.IFormCaption1.GlassAlpha = 100
        Me.IFormCaption1.GlassEffect = True
        Me.IFormCaption1.GlassStyle = iFormControls.iFormCaption.iFormGlassStyle.Inner
        Me.IFormCaption1.Gradient = False
        Me.IFormCaption1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormCaption1.GradientOffset = 1.0!
        Me.IFormCaption1.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormCaption1.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormCaption1.Grayscale = False
        Me.IFormCaption1.Image = Nothing
        Me.IFormCaption1.ImageAlpha = 100
        Me.IFormCaption1.ImagePosition = iFormControls.CaptionImagePosition.OpticalTopLeft
        Me.IFormCaption1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IFormCaption1.Name = "IFormCaption1"
        Me.IFormCaption1.Rounded = False
        Me.IFormCaption1.Size = New System.Drawing.Size(139, 25)
        Me.IFormCaption1.TabIndex = 17
        Me.IFormCaption1.TextColor1 = System.Drawing.Color.White
        Me.IFormCaption1.TextColor2 = System.Drawing.Color.Silver
        Me.IFormCaption1.TextGradient = False
        Me.IFormCaption1.TextShadow = True
        '
        'IFormAlphaColor3
        '
        Me.IFormAlphaColor3.Alpha = 255
        Me.IFormAlphaColor3.Color = System.Drawing.Color.DarkGreen
        Me.IFormAlphaColor3.Parent = Me.IFormCaption1
        '
        'pnl_scenarios
        '
        Me.pnl_scenarios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_scenarios.AutoScroll = True
        Me.pnl_scenarios.Location = New System.Drawing.Point(0, 24)
        Me.pnl_scenarios.Name = "pnl_scenarios"
        Me.pnl_scenarios.Size = New System.Drawing.Size(139, 190)
        Me.pnl_scenarios.TabIndex = 18
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.DarkOrange
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnExit.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnExit.ImageIndex = 19
        Me.btnExit.ImageList = Me.ImageList1
        Me.btnExit.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnExit.Location = New System.Drawing.Point(441, 1)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(52, 41)
        Me.btnExit.SolidBackground = True
        Me.btnExit.TabIndex = 21
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'txt_time
        '
        Me.txt_time.CustomFormat = ""
        Me.txt_time.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.txt_time.Location = New System.Drawing.Point(365, 75)
        Me.txt_time.Name = "txt_time"
        Me.txt_time.Size = New System.Drawing.Size(96, 20)
        Me.txt_time.TabIndex = 16
        '
        'txt_action
        '
        Me.txt_action.FormattingEnabled = True
        Me.txt_action.Items.AddRange(New Object() {"ON", "OFF"})
        Me.txt_action.Location = New System.Drawing.Point(365, 48)
        Me.txt_action.Name = "txt_action"
        Me.txt_action.Size = New System.Drawing.Size(70, 21)
        Me.txt_action.TabIndex = 15
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.DarkOrange
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnDelete.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnDelete.ImageIndex = 6
        Me.btnDelete.ImageList = Me.ImageList1
        Me.btnDelete.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnDelete.Location = New System.Drawing.Point(390, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(45, 42)
        Me.btnDelete.SolidBackground = True
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.DarkOrange
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnSave.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnSave.ImageIndex = 14
        Me.btnSave.ImageList = Me.ImageList1
        Me.btnSave.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnSave.Location = New System.Drawing.Point(339, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(45, 42)
        Me.btnSave.SolidBackground = True
        Me.btnSave.TabIndex = 13
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.DarkOrange
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnAdd.GlowColor = System.Drawing.Color.PaleTurquoise
        Me.btnAdd.ImageIndex = 8
        Me.btnAdd.ImageList = Me.ImageList1
        Me.btnAdd.InnerBorderColor = System.Drawing.Color.Empty
        Me.btnAdd.Location = New System.Drawing.Point(288, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(45, 42)
        Me.btnAdd.SolidBackground = True
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'IFormAlphaColor5
        '
        Me.IFormAlphaColor5.Alpha = 255
        Me.IFormAlphaColor5.Color = System.Drawing.Color.DarkOrange
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(291, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Action"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(290, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 17)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Time"
        '
        'WF_Scenarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 216)
        Me.Controls.Add(Me.IFormPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(0, 400)
        Me.Name = "WF_Scenarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Plug End"
        Me.IFormPanel1.ResumeLayout(False)
        Me.IFormPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IFormPanel1 As iFormControls.iFormPanel
    Friend WithEvents IFormAlphaColor2 As iFormControls.iFormAlphaColor
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnDelete As iFormControls.iFormGlassButton
    Friend WithEvents btnSave As iFormControls.iFormGlassButton
    Friend WithEvents btnAdd As iFormControls.iFormGlassButton
    Friend WithEvents txt_time As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_action As System.Windows.Forms.ComboBox
    Friend WithEvents IFormCaption1 As iFormControls.iFormCaption
    Friend WithEvents IFormCaption2 As iFormControls.iFormCaption
    Friend WithEvents pnl_plugs As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnl_scenarios As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnExit As iFormControls.iFormGlassButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chcEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtActivePlugID As System.Windows.Forms.Label
    Friend WithEvents IFormAlphaColor1 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor3 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor4 As iFormControls.iFormAlphaColor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnActivePlug As iFormControls.iFormGlassButton
    Friend WithEvents IFormAlphaColor5 As iFormControls.iFormAlphaColor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
