<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WF_PlugEnd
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
        Me.IFormPanel1 = New iFormControls.iFormPanel()
        Me.SimpleButton1 = New iFormControls.iFormGlassButton(Me.components)
        Me.txt_descr = New iFormControls.iFormTextBox(Me.components)
        Me.txt_watt = New iFormControls.iFormTextBox(Me.components)
        Me.txt_Code = New iFormControls.iFormTextBox(Me.components)
        Me.IFormAlphaColor2 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor3 = New iFormControls.iFormAlphaColor()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.IFormPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'IFormPanel1
        '
        Me.IFormPanel1.BackColor = System.Drawing.Color.Transparent
        Me.IFormPanel1.Border = True
        Me.IFormPanel1.BorderColor = System.Drawing.Color.Transparent
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor2)
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor3)
        Me.IFormPanel1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormPanel1.Controls.Add(Me.Label3)
        Me.IFormPanel1.Controls.Add(Me.Label2)
        Me.IFormPanel1.Controls.Add(Me.Label1)
        Me.IFormPanel1.Controls.Add(Me.txt_Code)
        Me.IFormPanel1.Controls.Add(Me.txt_watt)
        Me.IFormPanel1.Controls.Add(Me.txt_descr)
        Me.IFormPanel1.Controls.Add(Me.SimpleButton1)
        Me.IFormPanel1.CornerRadius = 10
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
        Me.IFormPanel1.ImagePosition = iFormControls.ImagePosition.Stretched
        Me.IFormPanel1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormPanel1.Location = New System.Drawing.Point(0, 0)
        Me.IFormPanel1.Name = "IFormPanel1"
        Me.IFormPanel1.Rounded = True
        Me.IFormPanel1.Size = New System.Drawing.Size(307, 174)
        Me.IFormPanel1.TabIndex = 1
        '
        'SimpleButton1
        '
        Me.SimpleButton1.BackColor = System.Drawing.Color.DarkOrange
        Me.SimpleButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.SimpleButton1.ForeColor = System.Drawing.Color.Navy
        Me.SimpleButton1.Location = New System.Drawing.Point(106, 123)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(94, 39)
        Me.SimpleButton1.SolidBackground = False
        Me.SimpleButton1.TabIndex = 0
        Me.SimpleButton1.Text = "Save"
        '
        'txt_descr
        '
        Me.txt_descr.ClearOnFocus = True
        Me.txt_descr.isNumeric = False
        Me.txt_descr.Location = New System.Drawing.Point(97, 18)
        Me.txt_descr.Name = "txt_descr"
        Me.txt_descr.NumericType = iFormControls.iFormTextBox.NumType.Text
        Me.txt_descr.Size = New System.Drawing.Size(200, 20)
        Me.txt_descr.TabIndex = 4
        Me.txt_descr.WaterColor = System.Drawing.SystemColors.GrayText
        Me.txt_descr.WaterFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txt_descr.WaterText = ""
        '
        'txt_watt
        '
        Me.txt_watt.ClearOnFocus = True
        Me.txt_watt.isNumeric = True
        Me.txt_watt.Location = New System.Drawing.Point(97, 49)
        Me.txt_watt.Name = "txt_watt"
        Me.txt_watt.NumericType = iFormControls.iFormTextBox.NumType.Watt
        Me.txt_watt.Size = New System.Drawing.Size(200, 20)
        Me.txt_watt.TabIndex = 5
        Me.txt_watt.WaterColor = System.Drawing.SystemColors.GrayText
        Me.txt_watt.WaterFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txt_watt.WaterText = ""
        '
        'txt_Code
        '
        Me.txt_Code.ClearOnFocus = True
        Me.txt_Code.isNumeric = True
        Me.txt_Code.Location = New System.Drawing.Point(97, 80)
        Me.txt_Code.Name = "txt_Code"
        Me.txt_Code.NumericType = iFormControls.iFormTextBox.NumType.Code
        Me.txt_Code.Size = New System.Drawing.Size(200, 20)
        Me.txt_Code.TabIndex = 6
        Me.txt_Code.WaterColor = System.Drawing.SystemColors.GrayText
        Me.txt_Code.WaterFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txt_Code.WaterText = ""
        '
        'IFormAlphaColor2
        '
        Me.IFormAlphaColor2.Alpha = 255
        Me.IFormAlphaColor2.Color = System.Drawing.Color.Green
        Me.IFormAlphaColor2.Parent = Me.IFormPanel1
        '
        'IFormAlphaColor3
        '
        Me.IFormAlphaColor3.Alpha = 255
        Me.IFormAlphaColor3.Color = System.Drawing.Color.Honeydew
        Me.IFormAlphaColor3.Parent = Me.IFormPanel1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Description"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Watt"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Code"
        '
        'WF_PlugEnd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 174)
        Me.Controls.Add(Me.IFormPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(0, 400)
        Me.Name = "WF_PlugEnd"
        Me.Opacity = 0.8R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plug End"
        Me.IFormPanel1.ResumeLayout(False)
        Me.IFormPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IFormPanel1 As iFormControls.iFormPanel
    Friend WithEvents SimpleButton1 As iFormControls.iFormGlassButton
    Friend WithEvents txt_Code As iFormControls.iFormTextBox
    Friend WithEvents txt_watt As iFormControls.iFormTextBox
    Friend WithEvents txt_descr As iFormControls.iFormTextBox
    Friend WithEvents IFormAlphaColor2 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor3 As iFormControls.iFormAlphaColor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
