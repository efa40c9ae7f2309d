' A settings control that edits the single House record, manages zones and their plugs, and shows
' either a map or a diagram designer in the same area. Text boxes are filled from the first House
' row and written back to it, and the map position follows the latitude and longitude text. Zones
' appear as generated buttons; clicking one sets iZone, loads that zone's diagram from a file
' named "Zone<id>.xml", and lists its plugs. iZone is shared state: saving, deleting, loading the
' diagram file and listing plugs all key off it. LoadControl must run first, because it creates
' the designer the zone handlers use.
Imports torsaLor.talraTroModel
Public Class WUCHomeSettings
    ''' <summary>
    ''' Holds the House entity last read or saved; its FLOORS value sets how many entries the floor
    ''' list gets.
    ''' </summary>
    Dim iHouse As talraTroModel.House
    ''' <summary>
    ''' Current zone ID; it picks the diagram file name and the rows queried, saved and deleted.
    ''' </summary>
    Dim iZone As Integer = 1
    Dim iSocket As Integer
    ''' <summary>
    ''' Declared WithEvents so the onAddPlug, onDeletePlug and onSelectItem handlers attach as soon
    ''' as LoadControl assigns it.
    ''' </summary>
    Dim WithEvents Drawfrm As DiagramDesigner.UC_HomeDesigner

    Public Sub LoadControl()
        WucHome1.LoadMap()

        ' A blank House is assigned first so iHouse is not Nothing if SelectHome fails, since its
        ' exception is caught there and the caption line still reads iHouse.NAME.
        iHouse = New talraTroModel.House()
        SelectHome()

        HomeButton.Text = iHouse.NAME

        ' Zone handlers call Drawfrm, so they depend on this line having run.
        Drawfrm = New DiagramDesigner.UC_HomeDesigner()
        ElementHost1.Child = Drawfrm

        StartScenarios()
    End Sub

    Sub SelectHome()
        Try
            Using db As New torsaLor.talraTroModel.talraTroEntities

                ' First throws on an empty House table; the Catch shows the message and iHouse
                ' keeps the blank placeholder.
                Dim item = (From c In db.House).First
                txtName.Text = item.NAME
                txtFloors.Text = item.FLOORS.ToString
                txtLat.Text = item.lat
                txtLon.Text = item.lon
                WucHome1.UpdatePosition(txtLat.Text, txtLon.Text)
                iHouse = item

            End Using
        Catch ex As Exception
            MsgBox(ex.Source & ":" & ex.Message)
        End Try
    End Sub

    Sub SaveHome()
        Try
            Using db As New torsaLor.talraTroModel.talraTroEntities
                ' Parsing happens before SaveChanges, so a value such as "abc" in the floors box
                ' throws, nothing is written, and iHouse is left unchanged.
                Dim item = (From c In db.House).First
                item.NAME = txtName.Text
                item.FLOORS = Integer.Parse(txtFloors.Text)
                item.lat = Double.Parse(txtLat.Text)
                item.lon = Double.Parse(txtLon.Text)
                db.SaveChanges()
                WucHome1.UpdatePosition(txtLat.Text, txtLon.Text)
                iHouse = item
            End Using
        Catch ex As Exception
            MsgBox(ex.Source & ":" & ex.Message)
        End Try
    End Sub

    Private Sub btnSaveHome_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveHome.Click
        Try

            SaveHome()
            ' Runs even when SaveHome failed, in which case the caption shows the unchanged iHouse
            ' name.
            HomeButton.Text = iHouse.NAME

            LoadZonestoNavBar()

        Catch ex As Exception
            MsgBox(ex.Source & ":" & ex.Message)
        End Try
    End Sub

    Private Sub HomeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeButton.Click
        LoadZonestoNavBar()
        ElementHost1.Visible = False
        ElementHost1.Dock = DockStyle.None
        WucHome1.Dock = DockStyle.Fill
        WucHome1.BringToFront()
        WucHome1.Visible = True
    End Sub

    ''' <summary>
    ''' A map click only updates the text boxes; the coordinates reach the database when the Save
    ''' button runs SaveHome.
    ''' </summary>
    Private Sub WucHome1_EventPoint(ByVal lat As Decimal, ByVal lon As Decimal) Handles WucHome1.EventPoint
        txtLat.Text = lat.ToString
        txtLon.Text = lon.ToString
    End Sub

    Private Sub LoadZonestoNavBar()
        ' The old buttons are disposed, not only removed, so their window handles are freed.
        For Each btn In ZonesPanel.Controls.Cast(Of Control).ToList
            btn.Dispose()
        Next
        ZonesPanel.Controls.Clear()

        'Load Zones
        Using db As New torsaLor.talraTroModel.talraTroEntities
            Dim qZones = From c In db.ZONES
            For Each iZ In qZones
                ' Each zone button keeps its ID in Tag, which ZoneItemClicked reads back.
                Dim btn = New iFormControls.iFormGlassButton
                btn.Text = "Zone " & iZ.ID.ToString
                btn.Tag = iZ.ID
                btn.Size = New Drawing.Size(120, 40)
                btn.ImageList = ImageList1
                btn.ImageIndex = 10
                btn.TextImageRelation = TextImageRelation.ImageBeforeText

                ZonesPanel.Controls.Add(btn)
                AddHandler btn.Click, AddressOf ZoneItemClicked

            Next

        End Using

        txt_zonefloor.Items.Clear()
        ' With FLOORS below 1 (or no House row) the list stays empty and nothing is selected.
        For I As Integer = 1 To iHouse.FLOORS
            txt_zonefloor.Items.Add(I.ToString)
        Next
        If txt_zonefloor.Items.Count > 0 Then txt_zonefloor.SelectedIndex = 0

        ' After a rebuild no zone is being edited, so saving stays off until a zone is opened or
        ' added.
        btnZoneSave.Enabled = False
    End Sub

    Private Sub ZoneItemClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn = CType(sender, iFormControls.iFormGlassButton)
        ' Tag holds the zone ID set in LoadZonestoNavBar; Integer.Parse converts it through its
        ' string form.
        iZone = Integer.Parse(btn.Tag)

        WucHome1.Visible = False
        WucHome1.Dock = DockStyle.None
        ElementHost1.Dock = DockStyle.Fill

        ElementHost1.BringToFront()
        ElementHost1.Visible = True

        ' The layout file name is built from the ID, so zone 3 loads "Zone3.xml" from the current
        ' working directory.
        Drawfrm.OpenFile("Zone" & iZone.ToString & ".xml")
        btnZoneSave.Enabled = True
        LoadSocketstoNavBar()

        'Get Zone Info
        Using db As New torsaLor.talraTroModel.talraTroEntities
            Dim qZoneInfo = From c In db.ZONES Where c.ID = iZone
            ' First expects the zone row to exist, as the button was built from ZONES.
            Dim mz = qZoneInfo.First
            txt_zonefloor.Text = mz.FLOOR_ID.ToString
        End Using

        InitializeList()

    End Sub

    Private Sub btnZoneAdd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoneAdd.Click
        Using db As New talraTroModel.talraTroEntities

            ' The new ID is the highest existing ID plus one, so IDs 1, 2 and 5 give 6, and an
            ' empty table gives 1. No row is written until btnZoneSave is clicked.
            Dim qZones = From c In db.ZONES Order By c.ID Descending Take 1
            If qZones.Count > 0 Then
                iZone = qZones.First.ID + 1
            Else
                iZone = 1
            End If

        End Using

        WucHome1.Visible = False
        WucHome1.Dock = DockStyle.None
        ElementHost1.Dock = DockStyle.Fill

        ElementHost1.BringToFront()
        ElementHost1.Visible = True

        InitializeList()
        Drawfrm.NewFile()
        btnZoneSave.Enabled = True

    End Sub

    Private Sub btnZoneSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoneSave.Click
        Dim IdFloor As Integer = 0
        'Save File
        Drawfrm.SaveFile("Zone" & iZone.ToString & ".xml")

        Dim bolExists As Boolean = False
        'Save Zone to database
        Using db As New torsaLor.talraTroModel.talraTroEntities
            Dim qZone = From z In db.ZONES Where z.ID = iZone
            ' Whether a row with this ID exists decides between inserting a new zone and updating
            ' the existing one.
            If qZone.Count > 0 Then
                bolExists = True
            End If

            If Not bolExists Then
                ' The floor comes from the floor list text; non-numeric text makes Integer.Parse
                ' throw.
                Dim mz = ZONES.CreateZONES(iZone, Integer.Parse(Me.txt_zonefloor.Text))

                ' NewPlugs is attached to the zone in both the insert and the update branch.
                For I As Integer = 0 To NewPlugs.Count - 1
                    mz.PLUGS.Add(NewPlugs.Item(I))
                Next

                db.AddToZONES(mz)
                db.SaveChanges()

            Else
                Dim mz = qZone.First
                mz.FLOOR_ID = Integer.Parse(Me.txt_zonefloor.Text)
                For I As Integer = 0 To NewPlugs.Count - 1
                    mz.PLUGS.Add(NewPlugs.Item(I))
                Next

                db.SaveChanges()

            End If

        End Using

        ' Both lists are rebuilt so the saved zone and its plugs appear at once.
        LoadZonestoNavBar()
        LoadSocketstoNavBar()
    End Sub

    Private Sub btnZoneDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoneDelete.Click
        Dim qZone As IQueryable(Of talraTroModel.ZONES)
        Dim iZ As talraTroModel.ZONES

        Using db As New talraTroModel.talraTroEntities
            'Delete Object
            qZone = From z In db.ZONES Where z.ID = iZone
            ' Every row with the current ID is marked for deletion, then removed by one
            ' SaveChanges call.
            For Each iZ In qZone
                db.DeleteObject(iZ)
            Next
            db.SaveChanges()

        End Using


        'Delete File 
        System.IO.File.Delete("Zone" & iZone.ToString & ".xml")

        LoadZonestoNavBar()
        LoadSocketstoNavBar()
        ' The designer is cleared, but iZone still holds the deleted ID until another zone is
        ' chosen.
        Drawfrm.NewFile()
        btnZoneSave.Enabled = False

    End Sub


    Private Sub LoadSocketstoNavBar()
        ' The old buttons are disposed, not only removed, so their window handles are freed.
        For Each btn In PlugsPanel.Controls.Cast(Of Control).ToList
            btn.Dispose()
        Next
        PlugsPanel.Controls.Clear()

        Using db As New talraTroModel.talraTroEntities
            ' Plugs are matched through their ZONES navigation to the current iZone.
            Dim qplugs = From c In db.PLUGS Where c.ZONES.ID = iZone
            For Each iPlug In qplugs
                Dim btn As New iFormControls.iFormGlassButton
                btn.Text = iPlug.NAME.ToString
                btn.Tag = iPlug.ID
                btn.Size = New Drawing.Size(120, 40)
                btn.ImageList = ImageList1
                btn.ImageIndex = 18
                btn.TextImageRelation = TextImageRelation.ImageBeforeText
                PlugsPanel.Controls.Add(btn)

            Next
        End Using

    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using db As New talraTroModel.talraTroEntities
            ' Removes the plug whose ID equals iSocket.
            Dim qplugs = From p In db.PLUGS Where p.ID = iSocket

            For Each phi In qplugs
                db.DeleteObject(phi)
            Next
            db.SaveChanges()
        End Using


    End Sub

    Private Sub Drawfrm_onAddPlug(ByVal item As DiagramDesigner.DesignerItem) Handles Drawfrm.onAddPlug
        ' The dialog receives the current zone and the dropped designer item; it is modal and is
        ' disposed once closed.
        Dim frm As New WF_PlugEnd()
        frm.iZone = iZone
        frm.PlugItem = item
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub Drawfrm_onDeletePlug(ByVal item As DiagramDesigner.DesignerItem) Handles Drawfrm.onDeletePlug

    End Sub

    Private Sub Drawfrm_onSelectItem(ByVal item As DiagramDesigner.DesignerItem) Handles Drawfrm.onSelectItem

    End Sub

    Private Sub StartScenarios()
        ' A new monitor is created each time LoadControl runs, replacing whatever MonScenarios
        ' referred to before.
        MonScenarios = New ScenariosMonitor
        MonScenarios.StartScenarios()
    End Sub
End Class
