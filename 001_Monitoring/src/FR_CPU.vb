''' <summary>
''' Shows CPU and RAM usage from CL_CPU in two progress bars, filled once on load and again on each
''' t_cpu tick. It also adds a CPU sensor, but only when none is counted yet.
''' </summary>
Public Class FR_CPU
    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub t_cpu_Tick(sender As Object, e As EventArgs) Handles t_cpu.Tick
        Dim classcpu As New CL_CPU
        pg_cpu.Value = CInt(classcpu.CPU_Usage())
        ' The value is rounded twice: for example, 42.567 becomes 42.57 and then CInt gives 43.
        pg_ram.Value = CInt(Math.Round(classcpu.RAM_Usage(), 2))
        Me.Refresh()
    End Sub

    Private Sub FR_CPU_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim classcpu As New CL_CPU
        pg_cpu.Value = CInt(classcpu.CPU_Usage())
        pg_ram.Value = CInt(Math.Round(classcpu.RAM_Usage(), 2))
        t_cpu.Enabled = True
    End Sub

    Private Sub bt_add_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_add_Click_1(sender As Object, e As EventArgs) Handles bt_add.Click
        Dim cpu As New CL_DB_CPU
        Dim cpu_aktivieren As New CL_CPU
        cpu.Sensor_CPU_auslesen()
        ' This count is read right after Sensor_CPU_auslesen, so that call must come first; any
        ' count above zero blocks a duplicate entry.
        If cpu.Sensor_CPU_Counter > 0 Then
            MsgBox("Sensor already present.")
        Else
            cpu.Sensor_CPU_eintragen()
            cpu_aktivieren.cpu_aktualisieren_aktiv()
            ' The grid on Form1 is reloaded before this form closes, so it shows the new sensor.
            Form1.DGV_einlesen()
            Me.Close()
        End If

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Sensros.Show()
        Me.Close()
    End Sub
End Class
