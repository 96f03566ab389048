Imports System.Net

''' <summary>
''' A snmpd on a free port of 127.0.0.1 with its own configuration in a temp folder: community
''' "pubtest" (v1/v2c), v3 user "mduser" (MD5 "authpass123", DES "privpass123"), sysName
''' "testdevice" and sysLocation "23.5 C". Stopped (by its process id) after the class's tests.
''' </summary>
Public Class Snmpd
    Implements IDisposable

    Public ReadOnly Port As String
    Private ReadOnly folder As String = Neuer_Ordner("snmpd")
    Private ReadOnly agent As Process

    Public Sub New()
        Port = Freier_Port()
        Directory.CreateDirectory(Path.Combine(folder, "persist"))
        File.WriteAllLines(Path.Combine(folder, "snmpd.conf"), {
            "[snmp] persistentDir " & Path.Combine(folder, "persist"),
            "agentAddress udp:127.0.0.1:" & Port,
            "rocommunity pubtest 127.0.0.1",
            "createUser mduser MD5 authpass123 DES privpass123",
            "rouser mduser priv",
            "sysName testdevice",
            "sysLocation 23.5 C"})
        Dim start As New ProcessStartInfo("/usr/sbin/snmpd", "-f -Lo -C -c " & Path.Combine(folder, "snmpd.conf")) With {.UseShellExecute = False}
        start.EnvironmentVariables("MIBDIRS") = folder
        agent = Process.Start(start)
        For i = 1 To 20
            Threading.Thread.Sleep(100)
            If New CL_SNMP().Wert_aus_SNMPknoten("1.3.6.1.2.1.1.5.0", "127.0.0.1", "pubtest", "Version 2", Port) <> "" Then Exit For
        Next
    End Sub

    ''' <summary>A UDP port of 127.0.0.1 that nothing listens on.</summary>
    Public Shared Function Freier_Port() As String
        Using frei As New Sockets.UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Return CType(frei.Client.LocalEndPoint, IPEndPoint).Port.ToString()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        agent.Kill()
        agent.WaitForExit()
        Directory.Delete(folder, True)
    End Sub
End Class

Public Class SnmpTests
    Implements IClassFixture(Of Snmpd)

    Private Const SysName As String = "1.3.6.1.2.1.1.5.0"
    Private Const SysLocation As String = "1.3.6.1.2.1.1.6.0"
    Private ReadOnly port As String

    Public Sub New(agent As Snmpd)
        port = agent.Port
    End Sub

    <Fact>
    Public Sub Check_and_walk_in_v2c_and_v3()
        Dim snmp As New CL_SNMP
        Assert.Equal("testdevice", snmp.Wert_aus_SNMPknoten(SysName, "127.0.0.1", "pubtest", "Version 2", port))
        Assert.Equal("testdevice", snmp.Wert_aus_SNMPknotenV3(SysName, "127.0.0.1", "mduser", "md5", "authpass123", "privpass123", port))

        Dim zeilen = Function() Enumerable.Range(0, CInt(snmp.Walk_Counter)).Select(Function(i) {snmp.WALK_Value(i, 0), snmp.WALK_Value(i, 1), snmp.WALK_Value(i, 2)}).ToList()
        snmp.WALK_SNMP("127.0.0.1", "1.3.6.1.2.1.1", "pubtest", "Version 2", port)
        Dim v2 = zeilen()
        snmp.WalkV3("1.3.6.1.2.1.1", "127.0.0.1", "mduser", "md5", "authpass123", "privpass123", port)
        Dim v3 = zeilen()

        Assert.Equal({SysName, "OctetString", "testdevice"}, v2.Single(Function(z) z(0) = SysName))
        Assert.Equal({SysName, "OctetString", "testdevice"}, v3.Single(Function(z) z(0) = SysName))
        Assert.All(v2, Sub(z) Assert.StartsWith("1.3.6.1.2.1.1.", z(0)))
        Assert.Equal(v2.Select(Function(z) z(0)), v3.Select(Function(z) z(0)))

        ' A v3 walk that the device refuses (wrong password) lists nothing.
        snmp.WalkV3("1.3.6.1.2.1.1", "127.0.0.1", "mduser", "md5", "wrongpass123", "privpass123", port)
        Assert.Empty(zeilen())
    End Sub

    <Fact>
    Public Sub Added_sensors_are_polled_and_the_four_rules_raise_the_alarm_and_mail()
        TestData.Fresh()
        Using host As New TestHost(), sink = Mailserver()
            ' Stored as FR_SNMP adds them (protocol "MD5" as its combo box gives it): a v3 sensor whose
            ' rule holds, then v2c sensors, each rule broken and kept by the value "23.5 C".
            Dim db As New CL_DB_SNMP
            db.Sensor_Service_eintragen("127.0.0.1", port, "", "Version 3", SysLocation, "v3", "Is", "23.5 C", "mduser", "authpass123", "privpass123", "MD5")
            Dim regeln = {("Is", "23.4 C", True), ("Is Not", "23.5 C", True), ("Is Not", "23.4 C", False), ("Lower Than", "24", True),
                          ("Lower Than", "23,4", False), ("Higher Than", "23.4", True), ("Higher Than", "100", False)}
            For Each r In regeln
                db.Sensor_Service_eintragen("127.0.0.1", port, "pubtest", "Version 2", SysLocation, r.Item1, r.Item1, r.Item2, "", "", "", "SHA")
            Next
            db.Update_Mail_Body(5, "$snmpdesc: $snmpvalue $snmpcompare $snmpalarm")
            ' A v3 device that does not answer, or refuses a wrong password, gets an empty value,
            ' and the poll goes on.
            db.Sensor_Service_eintragen("127.0.0.1", Snmpd.Freier_Port(), "", "Version 3", SysLocation, "silent", "Is", "23.5 C", "mduser", "authpass123", "privpass123", "MD5")
            db.Sensor_Service_eintragen("127.0.0.1", port, "", "Version 3", SysLocation, "refused", "Is", "23.5 C", "mduser", "wrongpass123", "privpass123", "MD5")
            db.Mail_Aktiv_Update("9", 0)
            db.Mail_Aktiv_Update("10", 0)
            Dim snmp As New CL_SNMP
            snmp.snmp_aktualisieren_aktiv()
            Hauptfenster()

            snmp.snmp_auslesen_aktiv()

            Assert.Equal("23.5 C", CStr(Sensorzeile("snmp1").Cells(5).Value))
            Assert.False(db.Get_Alarm_Status(1))
            For i = 0 To regeln.Length - 1
                Assert.Equal(regeln(i).Item3, db.Get_Alarm_Status(i + 2))
            Next
            Assert.Equal(4, sink.Messages.Count)
            Assert.Contains("Lower Than: 23.5 C Lower Than 24", sink.Messages.Select(Function(m) m.Body))

            ' A reset clears the alarm text, not the threshold: the next evaluation raises it again.
            db.Alarm_Reset("5")
            Assert.False(db.Get_Alarm_Status(5))
            snmp.snmp_auslesen_aktiv()
            sink.Stop()
            Assert.True(db.Get_Alarm_Status(5))
            Assert.Equal(5, sink.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Sensor_added_in_the_form_drops_the_OIDs_trailing_dot_and_is_polled()
        TestData.Fresh()
        Using host As New TestHost()
            Hauptfenster()
            Dim form = Standard("FR_SNMP", True)
            form.Show()
            Teil(form, "tb_ip").Text = "127.0.0.1"
            Teil(form, "tb_port").Text = port
            Teil(form, "tb_community").Text = "pubtest"
            CType(Teil(form, "cb_snmp_version"), ComboBox).SelectedIndex = 1
            Teil(form, "tb_oid").Text = SysLocation & "."
            Teil(form, "tb_alarm").Text = "23.5 C"
            Klick(form, "bt_add")
            Klick(form, "bt_add_sensor")

            Dim db As New CL_DB_SNMP
            db.Sensor_Status_auslesen_one(1)
            Assert.Equal(SysLocation, db.SNMP_One(5))
            Call New CL_SNMP().snmp_auslesen_aktiv()
            Assert.Equal("23.5 C", CStr(Sensorzeile("snmp1").Cells(5).Value))
        End Using
    End Sub

    <Fact>
    Public Sub Service_polls_a_v3_sensor_and_compares_its_decimal_value()
        TestData.Fresh()
        Dim db As New CL_DB_SNMP
        db.Sensor_Service_eintragen("127.0.0.1", port, "", "Version 3", SysLocation, "v3", "Lower Than", "24", "mduser", "authpass123", "privpass123", "MD5")
        db.Sensor_Service_eintragen("127.0.0.1", port, "", "Version 3", SysLocation, "v3", "Higher Than", "100", "mduser", "authpass123", "privpass123", "MD5")
        db.Sensor_Service_eintragen("127.0.0.1", Snmpd.Freier_Port(), "", "Version 3", SysLocation, "silent", "Lower Than", "24", "mduser", "authpass123", "privpass123", "MD5")
        db.Mail_Aktiv_Update("1", 0)
        db.Mail_Aktiv_Update("3", 0)
        Dim service As New lorritra_service.CL_SNMP

        service.snmp_aktualisieren_aktiv()
        service.snmp_auslesen_aktiv()

        Assert.True(db.Get_Alarm_Status(1))
        Assert.Equal("23.5 C", db.SNMP_Status_Auslesen("2"))
    End Sub
End Class
