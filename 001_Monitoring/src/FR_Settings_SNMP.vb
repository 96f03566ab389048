''' <summary>
''' Edits one stored SNMP sensor, chosen by SNMP_ID, which the caller must set before the form loads
''' because Load uses it to fill every field from CL_DB_SNMP and to read the update interval. The
''' version box decides the path: the text "Version 3" routes check and walk to the V3 calls with
''' user, auth, privacy and an "md5" or "sh1" protocol string, and any other text uses the
''' community-based calls. Check, walk and save all run CL_SNMP.IP_Check and OID_Check first. Walk
''' results are copied into the FR_SNMP_WALK grid, and the mail button passes this sensor and a
''' placeholder list to FR_Settings_Sensor_Mail.
''' </summary>
Public Class FR_Settings_SNMP
    ''' <summary>
    ''' Record key passed to every CL_DB_SNMP read and write here; it stays zero unless set before
    ''' the form is shown.
    ''' </summary>
    Public SNMP_ID As Double
    Private Sub FR_Settings_SNMP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SNMP As New CL_DB_SNMP
        ' SNMP_One is read only after this call; its indexes map to controls as below, for example
        ' index 4 to the version box and index 12 to the protocol box.
        SNMP.Sensor_Status_auslesen_one(SNMP_ID)

        tb_ip.Text = SNMP.SNMP_One(1)
        tb_port.Text = SNMP.SNMP_One(2)
        tb_description.Text = SNMP.SNMP_One(6)
        tb_alarm.Text = SNMP.SNMP_One(8)

        tb_auth.Text = SNMP.SNMP_One(10)
        tb_community.Text = SNMP.SNMP_One(3)
        tb_oid.Text = SNMP.SNMP_One(5)
        tb_privacy.Text = SNMP.SNMP_One(11)

        tb_user.Text = SNMP.SNMP_One(9)
        cb_comparison.Text = SNMP.SNMP_One(7)
        cb_protocoll.Text = SNMP.SNMP_One(12)

        cb_snmp_version.Text = SNMP.SNMP_One(4)
        ' Load sets Enabled for the V3 fields, while the selection handler below sets Visible;
        ' both use the same "Version 3" text test.
        If cb_snmp_version.Text = "Version 3" Then
            tb_auth.Enabled = True
            tb_privacy.Enabled = True
            tb_user.Enabled = True
            cb_protocoll.Enabled = True
        Else
            tb_auth.Enabled = False
            tb_privacy.Enabled = False
            tb_user.Enabled = False
            cb_protocoll.Enabled = False
        End If
        ' The interval comes from a separate call, not from SNMP_One.
        tb_interval.Text = SNMP.Get_Update_Interval(SNMP_ID)

    End Sub

    Private Sub BT_check_Click(sender As Object, e As EventArgs) Handles BT_check.Click
        Dim SNMP As New CL_SNMP
        Dim IP As String
        Dim OID As String
        Dim Community As String

        Dim Value As String
        IP = tb_ip.Text
        OID = tb_oid.Text
        Community = tb_community.Text
        Value = ""

        ' And, not AndAlso, so both checks always run. If either fails, Value stays empty and the
        ' message box at the end shows an empty string.
        If (SNMP.IP_Check(IP) = True And SNMP.OID_Check(OID) = True) Then
            If (cb_snmp_version.Text <> "Version 3") Then
                Value = SNMP.Wert_aus_SNMPknoten(OID, IP, Community, cb_snmp_version.Text, tb_port.Text)
            Else
                ' Any protocol text other than exactly "MD5", including an empty box, falls to the
                ' "sh1" branch.
                If (cb_protocoll.Text = "MD5") Then
                    Value = SNMP.Wert_aus_SNMPknotenV3(OID, IP, tb_user.Text, "md5", tb_auth.Text, tb_privacy.Text, tb_port.Text)
                Else
                    Value = SNMP.Wert_aus_SNMPknotenV3(OID, IP, tb_user.Text, "sh1", tb_auth.Text, tb_privacy.Text, tb_port.Text)
                End If
            End If
        End If
        MsgBox(Value)
    End Sub

    Private Sub bt_walk_Click(sender As Object, e As EventArgs) Handles bt_walk.Click
        Dim SNMP As New CL_SNMP
        Dim IP As String
        Dim OID As String
        Dim Community As String

        IP = tb_ip.Text
        OID = tb_oid.Text
        Community = tb_community.Text
        Dim index As Double = 0

        If (SNMP.IP_Check(IP) = True And SNMP.OID_Check(OID) = True) Then
            If cb_snmp_version.Text <> "Version 3" Then
                SNMP.WALK_SNMP(IP, OID, Community, cb_snmp_version.Text, tb_port.Text)
            Else
                If cb_protocoll.Text = "MD5" Then
                    SNMP.WalkV3(OID, IP, tb_user.Text, "md5", tb_auth.Text, tb_privacy.Text, tb_port.Text)
                Else
                    SNMP.WalkV3(OID, IP, tb_user.Text, "sh1", tb_auth.Text, tb_privacy.Text, tb_port.Text)
                End If

            End If
            ' Rows 0 to Walk_Counter - 1 hold the walk.
            index = 0
            FR_SNMP_WALK.dgv_walk.Rows.Clear()
            ' Walk_Counter and WALK_Value are filled by the WALK_SNMP or WalkV3 call above; each
            ' grid row takes columns 0 to 2 of one walk entry.
            While index < SNMP.Walk_Counter
                FR_SNMP_WALK.dgv_walk.Rows.Add(SNMP.WALK_Value(index, 0), SNMP.WALK_Value(index, 1), SNMP.WALK_Value(index, 2))
                index += 1
            End While
        End If
        ' Shown even when the checks fail; the grid is then not cleared, so it keeps whatever rows
        ' it held before.
        FR_SNMP_WALK.Show()
    End Sub

    ''' <summary>
    ''' Only switches Visible, so the Enabled state set during Load is left as it was.
    ''' </summary>
    Private Sub cb_snmp_version_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_snmp_version.SelectedIndexChanged
        If cb_snmp_version.Text = "Version 3" Then
            tb_auth.Visible = True
            tb_privacy.Visible = True
            tb_user.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            Label10.Visible = True
            Label11.Visible = True
            cb_protocoll.Visible = True
            Guna2Panel1.Visible = True
        Else
            tb_auth.Visible = False
            tb_privacy.Visible = False
            tb_user.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            Label10.Visible = False
            Label11.Visible = False
            cb_protocoll.Visible = False
            Guna2Panel1.Visible = False
        End If

    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Close()
    End Sub

    Private Sub bt_add_sensor_Click(sender As Object, e As EventArgs) Handles bt_add_sensor.Click
        Dim DB_ID As New CL_DB_SNMP
        Dim SNMP As New CL_SNMP
        Dim IP As String
        Dim OID As String
        IP = tb_ip.Text
        OID = tb_oid.Text
        ' The sensor fields are saved only when IP and OID pass the checks. Otherwise nothing is
        ' saved and the form stays open.
        If (SNMP.IP_Check(IP) = True And SNMP.OID_Check(OID) = True) Then
            ' All thirteen values go in one update, including the V3 fields when the version is
            ' not 3, so their stored text is whatever those boxes hold.
            DB_ID.Sensor_Service_update(SNMP_ID, tb_ip.Text, tb_port.Text, tb_community.Text, cb_snmp_version.Text, tb_oid.Text, tb_description.Text, cb_comparison.Text, tb_alarm.Text, tb_user.Text, tb_auth.Text, tb_privacy.Text, cb_protocoll.Text)
        Else
            MsgBox("Invalid IP or OID. Nothing was saved.")
            Exit Sub
        End If

        ' The interval is saved only when the box is non-empty and numeric; otherwise it is
        ' skipped without a message, and the sensor update above still stands.
        If (tb_interval.Text <> "") Then
            If (IsNumeric(tb_interval.Text)) Then
                DB_ID.Interval_Update(SNMP_ID, tb_interval.Text)
                MsgBox("Update sucessful.")
                ' Close does not leave the method, so execution still reaches the grid refresh
                ' below.
                Close()
            End If
        End If

        ' Reloads the main form's grid so the edited sensor shows there.
        Form1.DGV_einlesen()
        Close()
    End Sub

    Private Sub bt_mail_Click(sender As Object, e As EventArgs) Handles bt_mail.Click
        ' Both values are assigned on the mail form's default instance before Show is called.
        FR_Settings_Sensor_Mail.sensorname = "snmp"
        FR_Settings_Sensor_Mail.sensor_id = SNMP_ID
        ' Cleared first so that repeated clicks do not stack duplicate placeholder rows.
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
        ' The example time is the moment of this click, turned into text by the & concatenation.
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmptime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpip", "this will be replaced by the ip or dns name of the destinitation that is triggered -192.168.1.1-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpoid", "this will be replaced by the oid number that is defined in the settings of the sensor that triggered the alarm -.1.3.6.1.4.1.24681.1.2.10.0-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpdesc", "this will be replaced by the description that is defined in the settings of the sensor that triggered the alarm -QNAP HDD1-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpvalue", "this will be replaced by the value of the snmp get that is triggered -GOOD-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpalarm", "this will be replaced by the value that is defined in the settings of this sensor -GOOD-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$snmpcompare", "this will be replaced by the choosen comparision in the sensor setup -Is Not-")
        FR_Settings_Sensor_Mail.Show()
    End Sub
End Class
