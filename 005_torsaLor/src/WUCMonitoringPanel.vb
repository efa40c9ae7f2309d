' A Windows Forms control for browsing zones and plugs stored in the talraTroEntities database,
' showing a hosted diagram of the chosen zone, and switching or dimming one plug. Zone buttons and
' plug buttons are rebuilt from the database. Picking a zone sets iZone, reloads "Zone<n>.xml"
' into the diagram and rebuilds the plug buttons. Picking a plug, by button or by diagram item,
' sets PlugID and matches the On/Off buttons to the stored status. The On, Off, dimmer and
' scenario handlers then act on iZone and PlugID, and each navigation handler stops the other two
' energy views before starting its own.
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.ServiceModel
Imports LBSoft.IndustrialCtrls.Knobs

Public Class WUCMonitoringPanel
    Dim iHouse As talraTroModel.House
    ''' <summary>
    ''' Starts at 1, so the plug list and the diagram file name use zone 1 until a zone button is
    ''' clicked.
    ''' </summary>
    Dim iZone As Integer = 1
    ''' <summary>
    ''' Stays Nothing until a plug button or a diagram item is picked; the On, Off and dimmer
    ''' handlers exit early while it is Nothing.
    ''' </summary>
    Dim PlugID As String
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses for getPlugStatus and onSelectItem below are
    ''' bound to this instance.
    ''' </summary>
    Private WithEvents Drawfrm As DiagramDesigner.UC_Home

    ''' <summary>
    ''' Creates the diagram once, hosts it, starts the whole-home energy view and subscribes to the
    ''' scenario events so that scenario switching refreshes the diagram.
    ''' </summary>
    Private Sub WUCMonitoringPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Drawfrm = New DiagramDesigner.UC_Home
        ElementHost1.Child = Drawfrm
        HomeEnergy1.StartMonitoring()
        AddHandler ScenariosMonitor.PlugON, AddressOf Scenario_PlugON
        AddHandler ScenariosMonitor.PlugOFF, AddressOf Scenario_PlugOFF
    End Sub

    Private Sub HomeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeButton.Click
        LoadZonestoNavBar()
        LoadSocketstoNavBar()
        PlugEnergy1.StopMonitoring()
        ZoneEnergy1.StopMonitoring()
        ' Starting is skipped when the home view already runs, so repeated clicks do not start it
        ' twice.
        If HomeEnergy1.IsStarted = False Then
            HomeEnergy1.StartMonitoring()
        End If
    End Sub

    Private Sub LoadZonestoNavBar()
        ' The buttons are rebuilt on every call, so reloading does not add duplicates.
        ' The old buttons are disposed, not only removed, so their window handles are freed.
        For Each btn In ZonesPanel.Controls.Cast(Of Control).ToList
            btn.Dispose()
        Next
        ZonesPanel.Controls.Clear()
        ' The context is disposed at End Using, so the query is enumerated inside the block while
        ' the buttons are built.
        Using _talraTroEntities As New talraTroModel.talraTroEntities
            Dim ZONElst = From c In _talraTroEntities.ZONES
            Dim iframeBTN As iFormControls.iFormGlassButton
            For Each i In ZONElst
                iframeBTN = New iFormControls.iFormGlassButton
                iframeBTN.Text = "Zone " + i.ID.ToString
                ' The zone ID kept in Tag is what ZoneItemClicked parses back into iZone.
                iframeBTN.Tag = i.ID
                iframeBTN.Size = New Size(100, 40)
                iframeBTN.ImageList = ImageList1
                iframeBTN.ImageIndex = 10
                iframeBTN.TextImageRelation = TextImageRelation.ImageBeforeText
                ZonesPanel.Controls.Add(iframeBTN)
                AddHandler iframeBTN.Click, AddressOf ZoneItemClicked
            Next
        End Using
    End Sub

    Private Sub ZoneItemClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim PNL As iFormControls.iFormGlassButton = CType(sender, iFormControls.iFormGlassButton)
        ' Tag holds ZONES.ID from LoadZonestoNavBar, so the "Zone 3" button gives iZone 3 and the
        ' file "Zone3.xml".
        iZone = Integer.Parse(PNL.Tag)
        ' Sets the diagram as the host's child again before loading the zone file into it.
        ElementHost1.Child = Drawfrm
        Drawfrm.MonitorFile("Zone" + iZone.ToString + ".xml")
        ' The plug list is filtered by iZone, so it must be rebuilt after iZone is assigned.
        LoadSocketstoNavBar()
        Constants.InitializeList()
        HomeEnergy1.StopMonitoring()
        PlugEnergy1.StopMonitoring()
        ' ZoneID is set before StartMonitoring so the zone view starts on the new zone.
        ZoneEnergy1.ZoneID = iZone
        ZoneEnergy1.StartMonitoring()
    End Sub

    Private Sub LoadSocketstoNavBar()
        ' The old buttons are disposed, not only removed, so their window handles are freed.
        For Each btn In PlugsPanel.Controls.Cast(Of Control).ToList
            btn.Dispose()
        Next
        PlugsPanel.Controls.Clear()
        Using _talraTroEntities As New talraTroModel.talraTroEntities
            ' Only plugs whose zone matches the current iZone are listed.
            Dim PlugsLst = From c In _talraTroEntities.PLUGS Where c.ZONES.ID = iZone
            Dim iframeBTN As iFormControls.iFormGlassButton
            For Each i In PlugsLst
                'Load Plug Button N Links
                iframeBTN = New iFormControls.iFormGlassButton
                iframeBTN.Text = i.NAME.ToString
                ' The plug ID kept in Tag is read back as a string by PlugItemClicked.
                iframeBTN.Tag = i.ID
                iframeBTN.Size = New Size(100, 40)
                iframeBTN.ImageList = ImageList1
                iframeBTN.ImageIndex = 18
                iframeBTN.TextImageRelation = TextImageRelation.ImageBeforeText
                PlugsPanel.Controls.Add(iframeBTN)
                AddHandler iframeBTN.Click, AddressOf PlugItemClicked
            Next
        End Using
    End Sub

    Private Sub PlugItemClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim PNL As iFormControls.iFormGlassButton = CType(sender, iFormControls.iFormGlassButton)
        PlugID = PNL.Tag.ToString
        Using _talraTroEntities As New talraTroModel.talraTroEntities
            ' First throws when no plug has this ID, so a stale button fails here.
            Dim oPlug = (From c In _talraTroEntities.PLUGS Where c.ID = PlugID).First
            ' An On plug enables only Off, and an Off plug enables only On.
            If oPlug.STATUS = True Then
                btnOn.Enabled = False
                btnOff.Enabled = True
            Else
                btnOn.Enabled = True
                btnOff.Enabled = False
            End If
        End Using

        ZoneEnergy1.StopMonitoring()
        HomeEnergy1.StopMonitoring()
        PlugEnergy1.PlugID = PlugID
        ' btnOff.Enabled is True exactly when the stored STATUS is True, so the plug view receives
        ' the current on/off state.
        PlugEnergy1.PlugStatus = btnOff.Enabled
        PlugEnergy1.StartMonitoring()
    End Sub

    ''' <summary>
    ''' Answers the diagram's request with the stored status of the requested plug.
    ''' </summary>
    Private Sub Drawfrm_getPlugStatus(ByVal Plug_ID As String) Handles Drawfrm.getPlugStatus
        Using _talraTroEntities As New talraTroModel.talraTroEntities
            Dim oPlug = (From c In _talraTroEntities.PLUGS Where c.ID = Plug_ID).First
            Drawfrm.SetActivePlugID(oPlug.STATUS)
        End Using
    End Sub

    ''' <summary>
    ''' Follows the same steps as PlugItemClicked, but the plug ID comes from the selected diagram
    ''' item.
    ''' </summary>
    Private Sub Drawfrm_onSelectItem(ByVal item As DiagramDesigner.DesignerItem) Handles Drawfrm.onSelectItem
        PlugID = item.ID.ToString
        Using _talraTroEntities As New talraTroModel.talraTroEntities
            Dim oPlug = (From c In _talraTroEntities.PLUGS Where c.ID = PlugID).First
            If oPlug.STATUS = True Then
                btnOn.Enabled = False
                btnOff.Enabled = True
            Else
                btnOn.Enabled = True
                btnOff.Enabled = False
            End If
        End Using
        ZoneEnergy1.StopMonitoring()
        HomeEnergy1.StopMonitoring()
        PlugEnergy1.PlugID = PlugID
        PlugEnergy1.PlugStatus = btnOff.Enabled
        PlugEnergy1.StartMonitoring()
    End Sub

    ''' <summary>
    ''' Does nothing until PlugID is set by a plug button or a diagram selection.
    ''' </summary>
    Private Sub btnOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOn.Click
        ' CODE is copied out of the entity so it is still usable after the context is disposed.
        Dim Plug_CODE As Integer
        If Me.PlugID Is Nothing Then Exit Sub
        Using _talraTroEntities As New talraTroModel.talraTroEntities
            Dim oPlug = (From c In _talraTroEntities.PLUGS Where c.ID = Me.PlugID).First
            ' The new status and an ENERGY row with ACTION True and the current time are written
            ' together by one SaveChanges.
            oPlug.STATUS = True
            Plug_CODE = oPlug.CODE
            Dim oENERGY As New talraTroModel.ENERGY
            oENERGY.ACTION = True
            oENERGY.DATE = Date.Now
            oPlug.ENERGY.Add(oENERGY)
            _talraTroEntities.SaveChanges()
        End Using
        ' The diagram is reloaded only after the change is saved, and then the buttons are flipped
        ' and the command is sent with the zone and the plug CODE.
        Drawfrm.MonitorFile("Zone" + iZone.ToString + ".xml")
        btnOn.Enabled = False
        btnOff.Enabled = True
        x10Controlling.PlugON(iZone, Plug_CODE)
    End Sub

    Private Sub btnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOff.Click
        Dim Plug_CODE As Integer
        If Me.PlugID Is Nothing Then Exit Sub
        Using _talraTroEntities As New talraTroModel.talraTroEntities
            Dim oPlug = (From c In _talraTroEntities.PLUGS Where c.ID = Me.PlugID).First
            ' Mirrors btnOn_Click with STATUS and ACTION False.
            oPlug.STATUS = False
            Plug_CODE = oPlug.CODE
            Dim oENERGY As New talraTroModel.ENERGY
            oENERGY.ACTION = False
            oENERGY.DATE = Date.Now
            oPlug.ENERGY.Add(oENERGY)
            _talraTroEntities.SaveChanges()
        End Using
        Drawfrm.MonitorFile("Zone" + iZone.ToString + ".xml")
        btnOn.Enabled = True
        btnOff.Enabled = False
        x10Controlling.PlugOFF(iZone, Plug_CODE)
    End Sub

    Private Sub Dimmer_KnobChangeValue(ByVal sender As Object, ByVal e As LBSoft.IndustrialCtrls.Knobs.LBKnobEventArgs) Handles Dimmer.KnobChangeValue
        Dim Plug_CODE As Integer
        ' No plug is picked yet: there is nothing to dim.
        If Me.PlugID Is Nothing Then Exit Sub
        ' Only CODE is read here; dimming writes no status and no ENERGY row.
        Using _talraTroEntities As New talraTroModel.talraTroEntities
            Dim oPlug = (From c In _talraTroEntities.PLUGS Where c.ID = Me.PlugID).First
            Plug_CODE = oPlug.CODE
        End Using
        ' CInt rounds a fractional knob value to the nearest whole number, with halves going to
        ' the even one, so 42.5 becomes 42.
        x10Controlling.Dimmer(iZone, Plug_CODE, CInt(Dimmer.Value))
    End Sub

    Private Sub btnScenarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScenarios.Click
        Dim frm As WF_Scenarios = New WF_Scenarios
        ' The values are handed over through WF_Scenarios members before the dialog opens; PlugID
        ' can still be Nothing here.
        WF_Scenarios.NewPlugID = PlugID
        WF_Scenarios.iZone = iZone
        frm.ShowDialog()
        ' The modal form is disposed once the dialog closes.
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Both scenario handlers ignore their arguments and reload the diagram of the current zone;
    ''' the check skips the reload when Drawfrm has not been created.
    ''' </summary>
    Private Sub Scenario_PlugON(ByVal ZoneID As Integer, ByVal PlugID As String)
        If iZone > 0 AndAlso Drawfrm IsNot Nothing Then
            Drawfrm.MonitorFile("Zone" + iZone.ToString + ".xml")
        End If
    End Sub

    Private Sub Scenario_PlugOFF(ByVal ZoneID As Integer, ByVal PlugID As String)
        If iZone > 0 AndAlso Drawfrm IsNot Nothing Then
            Drawfrm.MonitorFile("Zone" + iZone.ToString + ".xml")
        End If
    End Sub

    Private Sub btnEnergybyDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnergybyDate.Click
        ' All three views get the same mode, so the running view and any view started later agree.
        HomeEnergy1.Type = "DATE"
        ZoneEnergy1.Type = "DATE"
        PlugEnergy1.Type = "DATE"
    End Sub

    Private Sub btnEnergybyMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnergybyMonth.Click
        HomeEnergy1.Type = "MONTH"
        ZoneEnergy1.Type = "MONTH"
        PlugEnergy1.Type = "MONTH"
    End Sub

    Private Sub btnEnergyALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnergyALL.Click
        HomeEnergy1.Type = "ALL"
        ZoneEnergy1.Type = "ALL"
        PlugEnergy1.Type = "ALL"
    End Sub

    ''' <summary>
    ''' Shows the current time as a clock, refreshed on each timer tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        txt_timer.Text = DateTime.Now.ToLongTimeString
    End Sub

End Class
