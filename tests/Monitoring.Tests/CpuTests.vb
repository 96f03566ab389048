''' <summary>
''' Takes two CPU and RAM readings through the sensor class, reads each back from the database, and
''' checks that the daily and hourly graph queries report the larger one as the peak, while
''' yesterday, with no readings, gives a RAM peak of zero.
''' </summary>
Public Class CpuTests

    <Fact>
    Public Sub Two_readings_give_the_peaks_of_the_day_and_the_hour()
        TestData.Fresh()
        Dim db As New CL_DB_CPU
        db.Sensor_CPU_eintragen()
        Dim cpu As New CL_CPU
        Dim werte As New List(Of Double())
        For n = 1 To 2
            cpu.cpu_aktualisieren_aktiv()
            db.Sensor_aktiv_CPU_auslesen("1")
            ' Columns 2 and 3 of the row just read hold the CPU and RAM values.
            werte.Add({CDbl(db.CPU_Aktiv(2)), CDbl(db.CPU_Aktiv(3))})
        Next
        For Each w In werte
            Assert.InRange(w(0), 0.0, 100.0)
            Assert.InRange(w(1), 0.01, 100.0)
        Next

        db.Sensor_graph_Volume_auslesen("1", Date.Today)
        Assert.Equal(werte.Max(Function(w) w(0)), db.cpu_max)
        Assert.Equal(werte.Max(Function(w) w(1)), db.ram_max)
        db.Sensor_graph_Volume_auslesen24("1", Date.Today, Date.Now.Hour)
        Assert.Equal(werte.Max(Function(w) w(1)), db.ram_max)
        db.Sensor_graph_Volume_auslesen("1", Date.Today.AddDays(-1))
        Assert.Equal(0.0, db.ram_max)
    End Sub
End Class
