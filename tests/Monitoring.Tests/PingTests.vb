Public Class PingTests

    <Fact>
    Public Sub Reachable_address_shows_its_time_and_an_unanswerable_one_raises_the_alarm_and_a_mail()
        TestData.Fresh()
        Using host As New TestHost(), sink = Mailserver()
            Hauptfenster()
            ' The empty label makes the resolver refuse the name here, without asking a name server.
            For Each adresse In {"127.0.0.1", "no..such"}
                Using eingabe As New FR_PING
                    eingabe.Show()
                    Teil(eingabe, "tb_ip").Text = adresse
                    Klick(eingabe, "bt_add")
                End Using
            Next
            Dim ping As New CL_Ping
            Dim db As New CL_DB_PING

            ping.ping_auslesen_aktiv()

            Assert.Matches("^127\.0\.0\.1 - \d+ ms$", CStr(Sensorzeile("ping1").Cells(8).Value))
            Assert.False(db.Get_Alarm_Status(1))
            Assert.StartsWith("ALARM", CStr(Sensorzeile("ping2").Cells(8).Value))
            Assert.True(db.Get_Alarm_Status(2))

            ' A fast reply measures 0 ms: that is an answer, not a failure (-100).
            db.Sensor_PING_Data_eintragen("1", "0")
            ping.ping_auslesen_aktiv()
            sink.Stop()

            Assert.Equal("127.0.0.1 - 0 ms", Sensorzeile("ping1").Cells(8).Value)
            Assert.False(db.Get_Alarm_Status(1))
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal(Environment.MachineName & ": no..such is unavailable", mail.Subject)
            Assert.StartsWith("no..such is unavailable from " & Environment.MachineName & " (", mail.Body)

            ' A double-click on the second sensor while the first one's window is open shows the second.
            Doppelklick(Sensorzeile("ping1").Cells(2))
            Doppelklick(Sensorzeile("ping2").Cells(2))
            Dim analyse = Standard("FR_Analyse_Ping")
            Assert.True(Teil(analyse, "bt_reset_alarm").Visible)
            analyse.Close()
        End Using
    End Sub
End Class
