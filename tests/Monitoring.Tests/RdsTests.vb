''' <summary>
''' Exercises the RDS sensor through the host's services and sessions files. The Windows Server
''' chooser opens the RDS form, which lists the services and users and adds the sensor; rewriting a
''' host file between collections then produces a logoff or a stopped licensing service. The
''' analysis windows show the users, their logons and logoffs, the hour's minimum and maximum user
''' count and the service history. Mails go to the local sink, where a latched alarm must yield a
''' single message.
''' </summary>
Public Class RdsTests

    ' The five RDS services of the host, the licensing service in the given state.
    Private Const Dienste As String = "RDMS|Remote Desktop Management|Running" & vbLf & "TScPubRPC|RemoteApp and Desktop Connection Management|Running" & vbLf &
        "Tssdis|Remote Desktop Connection Broker|Running" & vbLf & "TermService|Remote Desktop Services|Running" & vbLf & "TermServLicensing|Remote Desktop Licensing|"
    Private Const Administrator As String = ">Administrator|rdp-tcp#0|2|Active|.|1/15/2024 9:12 AM"

    <Fact>
    Public Sub Users_logging_on_and_off_are_listed_with_their_logons_and_the_count()
        TestData.Fresh()
        ' Two sessions make the RDS form count two users.
        Using host As New TestHost("services", Dienste & "Running", "sessions", Administrator & vbLf & "anna.berg|rdp-tcp#1|3|Active|12|1/15/2024 10:01 AM")
            Hauptfenster()
            ' Add Sensor → Windows Server → RDS shows the services and the two users; Add.
            Dim auswahl = Standard("FR_Sensors_WindowsServer", neu:=True)
            ' FR_RDS is fetched before the click, so the test holds the instance that bt_rds
            ' shows.
            Dim rds = Standard("FR_RDS", neu:=True)
            auswahl.Show()
            Klick(auswahl, "bt_rds")
            Assert.Equal("2", Teil(rds, "lb_user").Text)
            Assert.Equal(5, CType(Teil(rds, "dgv_services"), DataGridView).Rows.Count)
            Klick(rds, "bt_add")

            ' anna.berg logs off; the next collection records it.
            File.WriteAllText(Path.Combine(host.Folder, "sessions"), Administrator)
            Call New CL_User().aktualisieren_aktiv()

            Dim analyse = CType(Standard("FR_Analyse_RDS", neu:=True), FR_Analyse_RDS)
            analyse.RDS_ID = "1"
            analyse.Show()
            Dim benutzer As DataGridView = Teil(analyse, "dgv_user")
            Assert.Equal({"administrator", "anna.berg"}, Zeilen(benutzer, 1))
            ' Logon rows are sorted here because their order in the grid is not what is checked.
            Assert.Equal({"administrator logon", "anna.berg logon", "anna.berg logout"}, Zeilen(Teil(analyse, "dgv_logon"), 1, 2).OrderBy(Function(z) z))
            Dim db As New CL_DB_User
            db.Sensor_graph_Volume_auslesen24("1", Date.Today, Date.Now.Hour)
            ' One collection saw two users and the next one, giving a minimum of 1 and a maximum
            ' of 2 for this hour.
            Assert.Equal({1, 2}, {db.User_Min, db.User_Max})

            ' A double-click on a user lists that user's logons and logoffs.
            Dim logons = Standard("FR_Analyse_User_Logons", neu:=True)
            ' Cell (1, 1) is column 1 of row 1, the second user in the list.
            Doppelklick(benutzer(1, 1))
            Assert.Equal({"anna.berg logon", "anna.berg logout"}, Zeilen(Teil(logons, "dgv_logons"), 0, 1).OrderBy(Function(z) z))
            logons.Close()
            analyse.Close()
        End Using
    End Sub

    <Fact>
    Public Sub A_stopped_service_raises_the_alarm_mails_once_and_shows_in_the_service_history()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste & "Running"), sink = Mailserver()
            Dim db As New CL_DB_User
            db.Sensor_eintragen()
            Dim user As New CL_User
            user.aktualisieren_aktiv()
            Hauptfenster()
            ' Readings are stored to the second: the stopped ones must come after the running one.
            Threading.Thread.Sleep(1100)

            File.WriteAllText(Path.Combine(host.Folder, "services"), Dienste & "Stopped")
            ' Two passes with the service stopped: the alarm latches on the first, and the second
            ' must not mail again.
            For i = 1 To 2
                user.aktualisieren_aktiv()
                user.services_auslesen_aktiv()
            Next
            sink.Stop()

            Assert.True(db.Get_Alarm_Status(1))
            Dim mail = Assert.Single(sink.Messages)
            Assert.Contains("Remote Desktop Licensing stopped", mail.Body)
            Assert.EndsWith("Remote Desktop Services is running, Remote Desktop Licensing stopped,", mail.Subject)

            ' The services window lists the licensing service's change, running then stopped.
            Dim analyse = CType(Standard("FR_Analyse_RDS", neu:=True), FR_Analyse_RDS)
            ' The history form is fetched before the click, so the test holds the instance
            ' bt_rds_services shows.
            Dim verlauf = Standard("FR_Analyse_RDS_Services", neu:=True)
            analyse.RDS_ID = "1"
            analyse.Show()
            Klick(analyse, "bt_rds_services")
            Assert.Equal({"Remote Desktop Licensing running", "Remote Desktop Licensing stopped"},
                         Zeilen(Teil(verlauf, "dgv_service"), 0, 1).Where(Function(z) z.StartsWith("Remote Desktop Licensing")).OrderBy(Function(z) z))
            verlauf.Close()
            analyse.Close()
        End Using
    End Sub
End Class
