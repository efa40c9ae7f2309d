Public Class WF_PlugEnd
    Public iZone As Integer
    Public PlugItem As DiagramDesigner.DesignerItem

    Private Sub SimpleButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Try
            Using db As New talraTroModel.talraTroEntities
                Dim oPlugs As New talraTroModel.PLUGS
                ' PlugItem must be assigned before Save is clicked.
                oPlugs.ID = PlugItem.ID.ToString
                oPlugs.NAME = txt_descr.Text
                ' Parse throws on empty or non-numeric input: the message is shown and the form
                ' stays open, with the plug not yet added.
                oPlugs.WATT = CDec(Double.Parse(txt_watt.Text))
                oPlugs.CODE = Integer.Parse(txt_Code.Text)
                oPlugs.STATUS = False
                NewPlugs.Add(oPlugs)
            End Using
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Source & ":" & ex.Message)
        End Try
    End Sub

End Class
