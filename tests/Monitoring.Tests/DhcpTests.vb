''' <summary>
''' Drives the DHCP sensor through its setup forms and sensor class, with a TestHost feeding it a
''' service line and a free address count, and checks the alarms and mails for a small address pool
''' and a stopped service. A second test stores one recipient for each of the two sensors and checks
''' that each list reads back only its own.
''' </summary>
Public Class DhcpTests

    <Fact>
    Public Sub Too_few_free_addresses_and_a_stopped_service_each_raise_their_alarm_and_mail()
        TestData.Fresh()
        ' The host reports the service running and 5 free addresses, so the threshold of 10 set
        ' below trips at once.
        Using host As New TestHost("services", "DHCPServer|DHCP Server|Running", "dhcp", "5"), sink = Mailserver()
            Hauptfenster()

            ' Add Sensor → Windows Server → DHCP: the service, and an alarm below 10 free addresses.
            Dim auswahl = Standard("FR_Sensors_WindowsServer", neu:=True)
            Dim dhcp = Standard("FR_DHCP", neu:=True)
            auswahl.Show()
            Klick(auswahl, "bt_dhcp")
            Assert.Equal("Free IP Addresses: 5", Teil(dhcp, "lb_free").Text)
            CType(Teil(dhcp, "cb_service"), CheckBox).Checked = True
            CType(Teil(dhcp, "cb_ip"), CheckBox).Checked = True
            Teil(dhcp, "cb_anzhal").Text = "10"
            Klick(dhcp, "bt_add")

            Assert.Equal("running", Sensorzeile("dhcpsc1").Cells(5).Value)
            Assert.StartsWith("ALARM", CStr(Sensorzeile("dhcpip1").Cells(8).Value))
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal({"admin@example.com"}, mail.To)
            Assert.Equal(Environment.MachineName & ": DHCP alarm 5", mail.Subject)

            ' The service stops: its own alarm, and a mail with the service sensor's own texts.
            Dim db As New CL_DB_DHCP
            ' The second mail's expected subject, "dhcpsc stopped", is this template filled in.
            db.Update_Mail_Subject_Service(1, "$dhcpservice $dhcpstatus")
            File.WriteAllText(Path.Combine(host.Folder, "services"), "DHCPServer|DHCP Server|Stopped")
            Dim sensor As New CL_DHCP
            sensor.services_aktualisieren_aktiv()
            sensor.services_auslesen_aktiv()
            sensor.dhcp_auslesen_aktiv()
            sink.Stop()

            Assert.True(db.Get_Alarm_Status_Service(1))
            Assert.True(db.Get_Alarm_Status_DHCP(1))
            ' Two mails in all: the address alarm from setup and now the service alarm; the
            ' address alarm, still raised, sends no second mail.
            Assert.Equal(2, sink.Messages.Count)
            Assert.Equal("dhcpsc stopped", sink.Messages(1).Subject)
            Assert.StartsWith("DHCP on " & Environment.MachineName & ": stopped (", sink.Messages(1).Body)
        End Using
    End Sub

    ' Export and import read the two sensors' recipients from MailTo_DHCP and MailTo_Service.
    <Fact>
    Public Sub Recipients_of_the_two_sensors_are_kept_apart()
        TestData.Fresh()
        Dim db As New CL_DB_DHCP
        db.Mail_To_Add_DHCP(1, "ip@example.com")
        db.Mail_To_Add_Service(1, "service@example.com")

        db.Get_All_Mail_To_DHCP(1)
        db.Get_All_Mail_To_Service(1)
        ' Take trims each array to its counter, so only filled slots are compared.
        Assert.Equal({"ip@example.com"}, db.MailTo_DHCP.Take(db.MailTo_Counter_DHCP))
        Assert.Equal({"service@example.com"}, db.MailTo_Service.Take(db.MailTo_Counter_Service))
    End Sub
End Class
