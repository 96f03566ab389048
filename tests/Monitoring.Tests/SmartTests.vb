Public Class SmartTests

    <Fact>
    Public Sub Ticked_disks_are_added_collected_and_a_failing_one_raises_the_alarm_and_a_mail()
        TestData.Fresh()
        Using host As New TestHost("disks", "Samsung SSD 860 EVO 500GB|S3Z1NB0K812345A|OK" & vbLf & "WDC WD10EZEX|WD-WCC6Y3XK1234|Pred Fail"), sink = Mailserver()
            Hauptfenster()
            Using auswahl As New FR_Smart
                auswahl.Show()
                Dim platten As DataGridView = Teil(auswahl, "dgv_disks")
                Assert.Equal(2, platten.Rows.Count)
                platten(3, 0).Value = True
                platten(3, 1).Value = True
                Klick(auswahl, "bt_next")
            End Using

            Call New CL_Smart().smart_auslesen_aktiv()
            sink.Stop()

            Assert.Equal({"OK", "Samsung SSD 860 EVO 500GB - Status is OK"}, {Sensorzeile("smart1").Cells(5).Value, Sensorzeile("smart1").Cells(8).Value})
            Assert.Equal("Pred Fail", Sensorzeile("smart2").Cells(5).Value)
            Assert.StartsWith("ALARM", CStr(Sensorzeile("smart2").Cells(8).Value))
            Dim db As New CL_DB_Smart
            Assert.False(db.Get_Alarm_Status(1))
            Assert.True(db.Get_Alarm_Status(2))
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal(Environment.MachineName & ": SMART WDC WD10EZEX Pred Fail", mail.Subject)
            Assert.StartsWith("Disk WDC WD10EZEX (WD-WCC6Y3XK1234) on " & Environment.MachineName & ": Pred Fail (", mail.Body)
        End Using
    End Sub
End Class
