Public Class CL_CPU
    ''' <summary>
    ''' Processor use over one second in percent. A new counter reads 0 on its first NextValue, so
    ''' it is read twice a second apart.
    ''' </summary>
    Function CPU_Usage() As Double
        Dim cpu As New PerformanceCounter("Processor", "% Processor Time", "_Total")
        cpu.NextValue()
        Threading.Thread.Sleep(1000)
        Return cpu.NextValue()
    End Function

    ''' <summary>
    ''' Used share of the physical memory in percent.
    ''' </summary>
    Function RAM_Usage() As Double
        Return 100 - (My.Computer.Info.AvailablePhysicalMemory / My.Computer.Info.TotalPhysicalMemory * 100)
    End Function

    ''' <summary>
    ''' Stores the current CPU and RAM use for each CPU sensor.
    ''' </summary>
    Sub cpu_aktualisieren_aktiv()
        Dim db As New CL_DB_CPU
        Dim i As Integer = 0
        db.Sensor_CPU_auslesen()
        While i < db.Sensor_CPU_Counter
            db.Sensor_CPU_Data_eintragen(db.Sensor_CPU(i, 0), Math.Round(CPU_Usage(), 2), Math.Round(RAM_Usage(), 2))
            i = i + 1
        End While
    End Sub

    ''' <summary>
    ''' Shows the newest reading in the grid. The CPU sensor has no alarm and no mail.
    ''' </summary>
    Sub cpu_auslesen_aktiv()
        Dim db As New CL_DB_CPU
        Dim i As Integer = 0
        Dim g As Integer = (Form1.dgv_sensor).Rows.Count
        Dim z As Integer = 0
        Dim Status As String = ""
        db.Sensor_CPU_auslesen()

        While i < db.Sensor_CPU_Counter
            db.Sensor_aktiv_CPU_auslesen(db.Sensor_CPU(i, 0))
            z = 0
            While z < g
                If (Form1.dgv_sensor)(0, z).Value = ("cpu" & db.Sensor_CPU(i, 0)) Then
                    If db.aktiv_status = True Then
                        Status = "CPU: " & db.CPU_Aktiv(2) & " % | RAM: " & db.CPU_Aktiv(3) & " %"

                        Form1.dgv_sensor(8, z).Value = Status
                        Form1.dgv_sensor(5, z).Value = Status
                        Form1.dgv_sensor(7, z).Value = db.CPU_Aktiv(4)
                    End If
                End If
                z = z + 1
            End While
            i = i + 1
        End While
    End Sub
End Class
