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
        Dim chart As Object = Fenster.Teil(analyse, "GunaChart1")
        Dim sets As Object = chart.Datasets
        Dim punkte = CType(sets(0).DataPoints, IEnumerable).Cast(Of Object).ToList
        Assert.Equal(24, punkte.Count)
        Assert.Equal(55.0, punkte.Max(Function(p) CDbl(p.Y)))
        Using bild As New Bitmap(CInt(chart.Width), CInt(chart.Height))
            chart.DrawToBitmap(bild, New Rectangle(0, 0, bild.Width, bild.Height))
        End Using
        analyse.Close()
    End Sub
End Class
