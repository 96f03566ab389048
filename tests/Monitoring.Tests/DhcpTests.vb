Public Class DhcpTests

    Private Shared Function Zelle(grid As DataGridView, id As String, spalte As Integer) As String
        Return CStr(grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = id).Cells(spalte).Value)
    End Function

    <Fact>
    Public Sub Too_few_free_addresses_and_a_stopped_service_each_raise_their_alarm_and_mail()
        TestData.Fresh()
        Using host As New TestHost("services", "DHCPServer|DHCP Server|Running", "dhcp", "5"), sink As New SmtpSink()
            Dim settings As New CL_DB_Settings
            settings.SMTP_Daten_auslesen()
            settings.SMTP_Daten_Update(settings.smtp_id, "127.0.0.1", "monitor@example.com", "", "", "", 0, sink.Port, 0)
            settings.To_Mail_Eintragen("admin@example.com")
            Call New CL_Lizenz().Demo_Start()
            Dim main = CType(Standard("Form1", neu:=True), Form1)
            For Each c In {"ID", " ", "Sensor", "Details", "Alarm", "Actually", "Notification", "Last-Check", "Status", "Active"}
                main.ds_sensors.Columns.Add(c)
            Next

            ' Add Sensor → Windows Server → DHCP: the service, and an alarm below 10 free addresses.
            Dim auswahl = Standard("FR_Sensors_WindowsServer", neu:=True)
            Dim dhcp = Standard("FR_DHCP", neu:=True)
            auswahl.Show()
            CType(Teil(auswahl, "bt_dhcp"), Button).PerformClick()
            Assert.Equal("Free IP Addresses: 5", Teil(dhcp, "lb_free").Text)
            CType(Teil(dhcp, "cb_service"), CheckBox).Checked = True
            CType(Teil(dhcp, "cb_ip"), CheckBox).Checked = True
            Teil(dhcp, "cb_anzhal").Text = "10"
            CType(Teil(dhcp, "bt_add"), Button).PerformClick()

            Dim grid = CType(Teil(main, "dgv_sensor"), DataGridView)
            Assert.Equal("running", Zelle(grid, "dhcpsc1", 5))
            Assert.StartsWith("ALARM", Zelle(grid, "dhcpip1", 8))
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal({"admin@example.com"}, mail.To)
            Assert.Equal(Environment.MachineName & ": DHCP alarm 5", mail.Subject)

            ' The service stops: its own alarm, and a mail with the service sensor's own texts.
            Dim db As New CL_DB_DHCP
            db.Update_Mail_Subject_Service(1, "$dhcpservice $dhcpstatus")
            File.WriteAllText(Path.Combine(host.Folder, "services"), "DHCPServer|DHCP Server|Stopped")
            Dim sensor As New CL_DHCP
            sensor.services_aktualisieren_aktiv()
            sensor.services_auslesen_aktiv()
            sensor.dhcp_auslesen_aktiv()
            sink.Stop()

            Assert.True(db.Get_Alarm_Status_Service(1))
            Assert.True(db.Get_Alarm_Status_DHCP(1))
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
        Assert.Equal({"ip@example.com"}, db.MailTo_DHCP.Take(db.MailTo_Counter_DHCP))
        Assert.Equal({"service@example.com"}, db.MailTo_Service.Take(db.MailTo_Counter_Service))
    End Sub
End Class
