Public Class ServiceTests

    ' The service's start, created by reflection: the test project has no reference to ServiceBase.
    ' The program's first start has begun the demo (Form1_Load), which the service checks.
    Friend Shared Function Dienst() As Object
        Call New CL_Lizenz().Demo_Start()
        Return Activator.CreateInstance(GetType(lorritra_service.CL_DHCP).Assembly.GetType("lorritra_service.lorritra_standalone"))
    End Function

    ' The service's scheduling step as its timer runs it, without mono-service.
    <Fact>
    Public Sub Scheduling_step_collects_each_sensor_once_per_interval_and_mails_a_latched_alarm_once()
        TestData.Fresh()
        Using host As New TestHost("services", "Spooler|Print Spooler|Stopped"), sink = Mailserver()
            Call New CL_DB_PING().Sensor_PING_eintragen("127.0.0.1")
            Call New CL_DB_Services().Sensor_Service_eintragen("Spooler", "Print Spooler")

            Dim lauf = Dienst()
            lauf.Zeitplan_ausfuehren()
            lauf.Zeitplan_ausfuehren()
            Assert.Equal({1L, 1L}, {Datenzeilen("dataping"), Datenzeilen("dataservices")})
            ' Started again, every type is due at once.
            Dienst().Zeitplan_ausfuehren()
            sink.Stop()

            Assert.Equal({2L, 2L}, {Datenzeilen("dataping"), Datenzeilen("dataservices")})
            Assert.False(New CL_DB_PING().Get_Alarm_Status(1))
            Assert.True(New CL_DB_Services().Get_Alarm_Status(1))
            Assert.Contains("Spooler", Assert.Single(sink.Messages).Subject)
        End Using
    End Sub

    ' Event logs are read on every tick, whatever the sensor's interval: CL_Eventlog takes only the
    ' events of the last two minutes.
    <Fact>
    Public Sub Scheduling_step_reads_event_logs_on_every_tick()
        TestData.Fresh()
        Using host As New TestHost(), sink = Mailserver()
            Dim db As New CL_DB_Events
            db.Sensor_Event_eintragen("Application", 1, 0, 0, 0, "Application Error", 0, "1000", 0)
            db.Interval_Update("1", 300)
            Dim lauf = Dienst()
            lauf.Zeitplan_ausfuehren()
            Diagnostics.EventLog.WriteEntry("Application Error", String.Join(vbLf, Enumerable.Repeat("disk full at /srv", 100)), Diagnostics.EventLogEntryType.Error, 1000)
            lauf.Zeitplan_ausfuehren()
            sink.Stop()

            db.Sensor_Analyse_Events_auslesen("1")
            Assert.Equal(1, db.Events_Analyse_Counter)
            Assert.Contains("1000", Assert.Single(sink.Messages).Body)
        End Using
    End Sub

    ' The step runs the DHCP and RDS types at the longest interval of their sensors.
    <Fact>
    Public Sub Dhcp_and_rds_types_take_the_longest_interval_of_their_sensors()
        TestData.Fresh()
        Dim dhcp As New CL_DB_DHCP
        Dim rds As New CL_DB_User
        For Each id In {"1", "2"}
            dhcp.Sensor_DHCP_eintragen("10")
            dhcp.Interval_Update_DHCP(id, If(id = "1", 600, 60))
            rds.Sensor_eintragen()
            rds.Interval_Update(id, If(id = "1", 600, 60))
        Next

        Assert.Equal(600, New lorritra_service.CL_DB_DHCP().Get_Longest_Update_Interval_dhcp())
        Assert.Equal(600, dhcp.Get_Longest_Update_Interval_dhcp())
        Assert.Equal(600, rds.Get_Longest_Update_Interval())
    End Sub
End Class
