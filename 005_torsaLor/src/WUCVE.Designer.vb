<Global.System.Runtime.InteropServices.ComVisibleAttribute(True)> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Security.Permissions.PermissionSet(Global.System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Partial Class WUCVE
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
        Me.WebMap = New System.Windows.Forms.WebBrowser
        Me.IFormAlphaColor1 = New iFormControls.iFormAlphaColor
        Me.IFormAlphaColor2 = New iFormControls.iFormAlphaColor
        Me.SuspendLayout()
        '
        'WebMap
        '
        Me.WebMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebMap.Location = New System.Drawing.Point(0, 0)
        Me.WebMap.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebMap.Name = "WebMap"
        Me.WebMap.Size = New System.Drawing.Size(675, 532)
        Me.WebMap.TabIndex = 5
        '
        'IFormAlphaColor1
        '
        Me.IFormAlphaColor1.Alpha = 255
        Me.IFormAlphaColor1.Color = System.Drawing.Color.Transparent
        Me.IFormAlphaColor1.Parent = Nothing
        '
        'IFormAlphaColor2
        '
        Me.IFormAlphaColor2.Alpha = 255
        Me.IFormAlphaColor2.Color = System.Drawing.Color.Transparent
        Me.IFormAlphaColor2.Parent = Nothing
        '
        'WUCVE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.WebMap)
        Me.Name = "WUCVE"
        Me.Size = New System.Drawing.Size(675, 532)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebMap As System.Windows.Forms.WebBrowser
    Friend WithEvents IFormAlphaColor1 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor2 As iFormControls.iFormAlphaColor

End Class
