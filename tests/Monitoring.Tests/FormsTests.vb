Public Class FormsTests
    ' The sensor choice and the CPU analysis open with their controls; the analysis charts the day's CPU readings
    ' hour by hour (its Load path), and the chart draws them.
    <Fact>
    Public Sub Forms_open_and_the_cpu_analysis_charts_the_days_readings()
        TestData.Fresh()
        Dim db As New CL_DB_CPU
        db.Sensor_CPU_eintragen()
        db.Sensor_CPU_Data_eintragen("1", 55, 40)

        Dim sensoren As New FR_Sensros
        sensoren.Show()
        Application.DoEvents()
        sensoren.Close()

        Dim analyse As New FR_Analyse_CPU With {.CPU_ID = "1"}
        analyse.Show()
        Application.DoEvents()
        Assert.Equal(24, Kurve(analyse).Count)
        Assert.Equal(55.0, Kurve(analyse).Max(Function(p) p.Y))
        Dim chart = Teil(analyse, "GunaChart1")
        Using bild As New Bitmap(chart.Width, chart.Height)
            chart.DrawToBitmap(bild, New Rectangle(0, 0, bild.Width, bild.Height))
        End Using
        analyse.Close()
    End Sub
End Class
