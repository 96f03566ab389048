''' <summary>
''' Form for building a list of SNMP sensors. Each row in dgv_snmp holds twelve cells, from the IP
''' in column 0 to the auth protocol in column 11, and all rows are saved together by
''' bt_add_sensor_Click.
''' </summary>
Public Class FR_SNMP
    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Clears any rows left in the grid, so each opening of the form starts with an empty sensor
    ''' list.
    ''' </summary>
    Private Sub FR_SNMP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dgv_snmp.Rows.Clear()
        dgv_snmp.GridColor = Color.WhiteSmoke
    End Sub

    Private Sub BT_check_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_walk_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub cb_snmp_version_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_add_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_remove_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Shows FR_Sensros before closing this form.
    ''' </summary>
    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Sensros.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands all twelve cells of each grid row to Sensor_Service_eintragen in column order, so that
    ''' order must match the order in which bt_add_Click_1 adds cells. snmp_aktualisieren_aktiv and
    ''' Form1.DGV_einlesen run even when the grid is empty.
    ''' </summary>
    Private Sub bt_add_sensor_Click(sender As Object, e As EventArgs) Handles bt_add_sensor.Click
        Dim db As New CL_DB_SNMP
        Dim i As Integer = 0
        Dim cls_sens As New CL_SNMP

        If Not dgv_snmp.Rows.Count <= 0 Then
            While i < dgv_snmp.Rows.Count
                ' For example, a grid with three rows produces three calls, for i = 0, 1 and 2.
                db.Sensor_Service_eintragen(dgv_snmp.Item(0, i).Value, dgv_snmp.Item(1, i).Value, dgv_snmp.Item(2, i).Value, dgv_snmp.Item(3, i).Value, dgv_snmp.Item(4, i).Value, dgv_snmp.Item(5, i).Value, dgv_snmp.Item(6, i).Value, dgv_snmp.Item(7, i).Value, dgv_snmp.Item(8, i).Value, dgv_snmp.Item(9, i).Value, dgv_snmp.Item(10, i).Value, dgv_snmp.Item(11, i).Value)
                i += 1
            End While
        End If
        cls_sens.snmp_aktualisieren_aktiv()
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads one value at the entered OID and shows it in a message box. If the IP or OID check
    ''' fails, no query is made and the box shows an empty string.
    ''' </summary>
    Private Sub BT_check_Click_1(sender As Object, e As EventArgs) Handles BT_check.Click
        Dim snmp As New CL_SNMP
        Dim ip, oid, community, wert As String

        ip = tb_ip.Text
        oid = tb_oid.Text
        community = tb_community.Text
        wert = ""

        'Fehlerbehebung, falls der letzte charakter in der OID ein Punkt ist.
        If oid.Length > 0 Then
            ' Only one trailing dot is removed. For example, "1.3.6.1.2.1.1.5." becomes
            ' "1.3.6.1.2.1.1.5", but a value ending in ".." still keeps one dot.
            If oid.Substring(oid.Length - 1, 1) = "." Then
                oid = oid.Substring(0, oid.Length - 1)
            End If


        End If

        If snmp.IP_Check(ip) And snmp.OID_Check(oid) Then

            ' Version 3 sends the user, auth, privacy and protocol fields. Any protocol text other
            ' than "MD5" is passed as "sh1". Every other version sends the community and the combo
            ' box text unchanged.
            If Me.cb_snmp_version.Text = "Version 3" Then
                If cb_protocoll.Text = "MD5" Then
                    wert = snmp.Wert_aus_SNMPknotenV3(oid, ip, tb_user.Text, "md5", tb_auth.Text, tb_privacy.Text, tb_port.Text)
                Else
                    wert = snmp.Wert_aus_SNMPknotenV3(oid, ip, tb_user.Text, "sh1", tb_auth.Text, tb_privacy.Text, tb_port.Text)
                End If


            Else
                wert = snmp.Wert_aus_SNMPknoten(oid, ip, community, cb_snmp_version.Text, tb_port.Text)
            End If



        End If

        MsgBox(wert)
    End Sub

    ''' <summary>
    ''' Walks the tree from the entered OID and copies three values per result from WALK_Value into
    ''' the FR_SNMP_WALK grid. The walk window is shown even when the checks fail, and then it still
    ''' holds its earlier rows.
    ''' </summary>
    Private Sub bt_walk_Click_1(sender As Object, e As EventArgs) Handles bt_walk.Click
        Dim snmp As New CL_SNMP
        Dim ip, oid, community As String
        Dim i As Double

        ip = Me.tb_ip.Text
        oid = Me.tb_oid.Text
        community = Me.tb_community.Text
        i = 0
        If oid.Length > 0 Then
            If oid.Substring(oid.Length - 1, 1) = "." Then
                oid = oid.Substring(0, oid.Length - 1)
            End If
        End If

        If snmp.IP_Check(ip) And snmp.OID_Check(oid) Then
            If Me.cb_snmp_version.Text = "Version 3" Then
                If cb_protocoll.Text = "MD5" Then
                    snmp.WalkV3(oid, ip, tb_user.Text, "md5", tb_auth.Text, tb_privacy.Text, tb_port.Text)
                Else
                    snmp.WalkV3(oid, ip, tb_user.Text, "sh1", tb_auth.Text, tb_privacy.Text, tb_port.Text)
                End If

            Else
                snmp.WALK_SNMP(ip, oid, community, cb_snmp_version.Text, tb_port.Text)
            End If

            i = 0
            ' Clears earlier results so that only this walk's rows are listed.
            FR_SNMP_WALK.dgv_walk.Rows.Clear()
            ' Rows 0 to Walk_Counter - 1 hold the walk.
            While i < snmp.Walk_Counter
                FR_SNMP_WALK.dgv_walk.Rows.Add(snmp.WALK_Value(CInt(i), 0), snmp.WALK_Value(CInt(i), 1), snmp.WALK_Value(CInt(i), 2))
                i = i + 1
            End While


        End If
        FR_SNMP_WALK.Show()
    End Sub

    Private Sub bt_remove_Click_1(sender As Object, e As EventArgs) Handles bt_remove.Click
        ' This guard stops Remove from being called when the grid has no rows.
        If Not dgv_snmp.Rows.Count <= 0 Then
            dgv_snmp.Rows.Remove(dgv_snmp.CurrentRow)
        End If
    End Sub

    ''' <summary>
    ''' Adds a row only when both the IP and OID checks pass. The OID cell gets the trimmed OID,
    ''' while every other cell takes the raw text of its field.
    ''' </summary>
    Private Sub bt_add_Click_1(sender As Object, e As EventArgs) Handles bt_add.Click
        Dim snmp As New CL_SNMP
        Dim ip, oid, community, wert As String

        ip = tb_ip.Text
        oid = tb_oid.Text
        community = tb_community.Text

        'Fehlerbehebung, falls der letzte charakter in der OID ein Punkt ist.
        If oid.Length > 0 Then
            If oid.Substring(oid.Length - 1, 1) = "." Then
                oid = oid.Substring(0, oid.Length - 1)
            End If
        End If
        wert = ""


        If snmp.IP_Check(ip) And snmp.OID_Check(oid) Then
            dgv_snmp.Rows.Add(tb_ip.Text, tb_port.Text, tb_community.Text, Me.cb_snmp_version.Text, oid, tb_description.Text, cb_comparison.Text, tb_alarm.Text, tb_user.Text, tb_auth.Text, tb_privacy.Text, cb_protocoll.Text)

        End If
    End Sub

    Private Sub cb_snmp_version_SelectedIndexChanged_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub cb_comparison_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cb_protocoll_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Enables the version 3 credential fields only for "Version 3". Disabling them for other
    ''' versions leaves their text in place, and bt_add_Click_1 still copies that text into new
    ''' rows.
    ''' </summary>
    Private Sub cb_snmp_version_SelectedIndexChanged_2(sender As Object, e As EventArgs) Handles cb_snmp_version.SelectedIndexChanged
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
    End Sub
End Class
