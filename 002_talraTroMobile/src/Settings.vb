''' <summary>
''' Edits the server address kept in My.Settings.ServiceIP: loading shows the saved value, OK trims
''' and saves it before closing, and Cancel closes without saving, so the previous address stays.
''' </summary>
Public Class Settings

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtServer.Text = My.Settings.ServiceIP
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Kept across restarts; the next Connect uses it.
        My.Settings.ServiceIP = txtServer.Text.Trim
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
