' Keeps a list of stored scenarios as buttons. Clicking one shows its action, time and enabled
' flag, and the form can create, update or delete scenarios through the entity context. When a
' plug has been made active, saving links that plug to the scenario as a scenario unit. iScenario
' is the shared state: a scenario button or Add sets it, and Save, Delete and the plug panel read
' it. On close, the running scenario monitor is stopped and replaced by a freshly started one.
Imports torsaLor.talraTroModel

Public Class WF_Scenarios
    ''' <summary>
    ''' Set from outside the form. Load reads it to show the plug name, but Save links it only after
    ''' btnActivePlug copies it into ActivePlug.
    ''' </summary>
    Public Shared NewPlugID As String = ""
    ''' <summary>
    ''' ID of the selected or pending scenario; 0 until a scenario button or Add sets it.
    ''' </summary>
    Private iScenario As Integer

    Private ActivePlug As String = ""
    ''' <summary>
    ''' Written as ZONE_ID on every scenario unit that Save creates.
    ''' </summary>
    Public Shared iZone As Integer = 0

    Private Sub WF_Scenarios_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The old monitor is stopped before its replacement is created and started, so the two
        ' never run together.
        MonScenarios.StopScenarios()
        MonScenarios = New ScenariosMonitor

        MonScenarios.StartScenarios()
    End Sub

    Private Sub WF_Scenarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dbq As IQueryable(Of PLUGS)
        Dim dbp As PLUGS

        LoadScenarios()
        ''get name of plug with current id

        Using context = New talraTroEntities

            dbq = From c1 In context.PLUGS Where c1.ID = NewPlugID
            ' With no plug matching NewPlugID, including when it is empty, the label is cleared.
            If dbq.Count > 0 Then
                dbp = dbq.First
                txtActivePlugID.Text = "Active Plug: " & dbp.NAME
            Else
                txtActivePlugID.Text = ""
            End If
        End Using

    End Sub

    Private Sub LoadScenarios()
        Dim dbq As IQueryable(Of SCENARIOS)

        ' Clearing first keeps a reload after Save or Delete from duplicating buttons.
        pnl_scenarios.Controls.Clear()
        Dim btn As iFormControls.iFormGlassButton
        Using context = New talraTroEntities
            dbq = From c In context.SCENARIOSSet
            For Each dbp In dbq
                btn = New iFormControls.iFormGlassButton
                btn.Text = "Scenario " & dbp.ID.ToString()
                ' The scenario ID rides in Tag and ScenarioItemClicked turns it back into an
                ' Integer via CStr and Integer.Parse.
                btn.Tag = dbp.ID
                btn.Size = New System.Drawing.Size(100, 40)
                btn.ImageList = Me.ImageList1

                btn.ImageIndex = 10
                btn.TextImageRelation = TextImageRelation.ImageBeforeText

                pnl_scenarios.Controls.Add(btn)
                AddHandler btn.Click, AddressOf ScenarioItemClicked
            Next
        End Using

        ' Save stays disabled until a scenario is picked or Add is pressed, so it never runs with
        ' no target ID.
        btnSave.Enabled = False
    End Sub

    Private Sub ScenarioItemClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As iFormControls.iFormGlassButton
        Dim dbq As IQueryable(Of SCENARIOS)
        Dim dbp As SCENARIOS

        btn = CType(sender, iFormControls.iFormGlassButton)
        iScenario = Integer.Parse(CStr(btn.Tag))
        btnSave.Enabled = True
        LoadPlugstoNavBar()
        Using context = New talraTroEntities

            dbq = From c In context.SCENARIOSSet Where c.ID = iScenario
            ' First throws if the scenario was removed after the button list was built.
            dbp = dbq.First
            txt_action.Text = dbp.ACTION.ToString
            txt_time.Value = dbp.TIME
            chcEnabled.Checked = dbp.ENABLED
        End Using

    End Sub

    Private Sub LoadPlugstoNavBar()
        Dim dbq As IQueryable(Of SCENARIO_UNITS)
        Dim dbp As SCENARIO_UNITS
        Dim btn As iFormControls.iFormGlassButton

        pnl_plugs.Controls.Clear()
        Using context = New talraTroEntities
            ' Each unit's plug is looked up in its own context and First throws if the plug row is
            ' missing; these buttons get no click handler.
            dbq = From c In context.SCENARIO_UNITSSet Where c.SCENARIOS.ID = iScenario

            For Each dbp In dbq
                Dim ip As String
                ip = dbp.PLUG_ID
                Using context1 = New talraTroEntities
                    Dim dbq1 = From c1 In context1.PLUGS Where c1.ID = ip
                    Dim dbp1 As PLUGS = dbq1.First
                    btn = New iFormControls.iFormGlassButton
                    btn.Text = dbp1.NAME.ToString
                    btn.Tag = dbp1.ID
                    btn.Size = New System.Drawing.Size(100, 40)
                    btn.ImageList = Me.ImageList1


                    btn.ImageIndex = 18
                    btn.TextImageRelation = TextImageRelation.ImageBeforeText

                    pnl_plugs.Controls.Add(btn)
                End Using
            Next
        End Using
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Using context As New talraTroEntities

            ' The next ID is the highest existing ID plus one, e.g. IDs 3 and 7 give 8, and an
            ' empty table gives 1; nothing is written until Save.
            Dim dbq3 = From c In context.SCENARIOSSet Order By c.ID Descending Take (1)
            If dbq3.Count > 0 Then
                iScenario = dbq3.First.ID + 1
            Else
                iScenario = 1
            End If

        End Using

        txt_action.Text = ""
        txt_time.Value = Now
        chcEnabled.Checked = False
        btnSave.Enabled = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim bFound As Boolean = False
        Dim id As Integer
        Using context As New talraTroEntities
            Dim dbq = From z In context.SCENARIOSSet Where z.ID = iScenario
            ' An existing row with this ID means the fields are updated; otherwise a new scenario
            ' is inserted.
            If dbq.Count > 0 Then
                bFound = True
            End If
            If bFound = False Then
                Dim dbp = SCENARIOS.CreateSCENARIOS(iScenario, txt_action.Text, txt_time.Value, chcEnabled.Checked)
                ' A unit is created only after btnActivePlug has set ActivePlug.
                If ActivePlug <> "" Then
                    Dim dbp1 As New SCENARIO_UNITS()

                    ' Unit IDs use the same highest-plus-one rule, e.g. highest 12 gives 13.
                    Dim sq = From c In context.SCENARIO_UNITSSet Order By c.ID Descending Take (1)
                    If sq.Count > 0 Then
                        id = sq.First.ID + 1
                    Else
                        id = 1
                    End If
                    dbp1.ID = id
                    dbp1.PLUG_ID = ActivePlug
                    dbp1.ZONE_ID = iZone

                    dbp.SCENARIO_UNITS.Add(dbp1)
                End If

                ' The unit was attached to the new scenario's collection, so one SaveChanges
                ' writes both.
                context.AddToSCENARIOSSet(dbp)

                context.SaveChanges()
            Else
                Dim dbp = dbq.First
                dbp.ACTION = txt_action.Text
                dbp.TIME = txt_time.Value
                dbp.ENABLED = chcEnabled.Checked
                ' A plug already linked to this scenario is not linked again.
                If ActivePlug <> "" AndAlso Not (From u In context.SCENARIO_UNITSSet Where u.SCENARIOS.ID = iScenario And u.PLUG_ID = ActivePlug).Any Then
                    Dim dbp1 As New SCENARIO_UNITS()

                    Dim sq = From c In context.SCENARIO_UNITSSet Order By c.ID Descending Take (1)
                    If sq.Count > 0 Then
                        id = sq.First.ID + 1
                    Else
                        id = 1
                    End If
                    dbp1.ID = id
                    dbp1.PLUG_ID = ActivePlug
                    dbp1.ZONE_ID = iZone
                    dbp.SCENARIO_UNITS.Add(dbp1)
                End If


                context.SaveChanges()
            End If
        End Using
        ' Both panels are rebuilt so new scenarios and newly linked plugs show at once.
        LoadScenarios()
        LoadPlugstoNavBar()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim dbq As IQueryable(Of SCENARIOS)
        Dim dbp As SCENARIOS

        Using context = New talraTroEntities

            dbq = From z In context.SCENARIOSSet Where z.ID = iScenario

            For Each dbp In dbq
                ' A loop is used, but at most the rows matching iScenario are deleted.
                context.DeleteObject(dbp)
            Next
            context.SaveChanges()
        End Using

        LoadScenarios()
        LoadPlugstoNavBar()
        ' After deletion no scenario is selected, so Save is disabled again.
        btnSave.Enabled = False
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnActivePlug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivePlug.Click
        ' This snapshot of NewPlugID is what later saves link, even if NewPlugID changes
        ' afterwards.
        ActivePlug = NewPlugID

    End Sub
End Class
