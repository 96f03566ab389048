''' <summary>
''' Shows one sensor's CPU and RAM readings as two spline datasets and lets the user toggle or
''' delete that sensor. The view is either hourly for one picked day (graphen24 then
''' grap_erstellen_24h) or daily over a past span (graphen then grap_erstellen). Load sets the
''' toggle label and draws today's hourly view. Every database call uses CPU_ID, so the caller must
''' set it before the form loads. The change flag makes closing reload Form1's grid after a toggle.
''' </summary>
Public Class FR_Analyse_CPU
    ''' <summary>
    ''' Untyped, so it holds an Object. It is compared against column 0 of the sensor list and
    ''' passed to every CL_DB_CPU query.
    ''' </summary>
    Public CPU_ID
    ''' <summary>
    ''' Load resets this to False and a toggle sets it to True. Only the close button reads it.
    ''' </summary>
    Public change As Boolean
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        ' Form1's grid is re-read only when the active status was toggled on this form.
        If change Then
            Form1.DGV_einlesen()
        End If

        Me.Close()
    End Sub
    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim DB As New CL_DB_CPU
        ' Flips the stored status: an active sensor is written as 0, an inactive one as 1.
        If DB.Sensor_Status_aktiv(CPU_ID) Then
            DB.Sensor_Aktiv_Status_Update(CPU_ID, 0)
        Else
            DB.Sensor_Aktiv_Status_Update(CPU_ID, 1)
        End If

        ' Status is read back from the database rather than assumed, so the label shows what was
        ' actually stored.
        If DB.Sensor_Status_aktiv(CPU_ID) Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        change = True
    End Sub
    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim Sensor_Beer As New CL_DB_CPU()
        ' Deletion always refreshes Form1's grid and closes this form, because its sensor no
        ' longer exists.
        Sensor_Beer.Sensor_Loeschen(CPU_ID)
        MsgBox("sensor successfully deleted")
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub FR_Analyse_CPU_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DB As New CL_DB_CPU
        Dim i As Integer = 0
        Dim Wert_ As Double = 0
        Dim Einheit As String = ""
        Dim cl As New CL_CPU
        change = False

        If DB.Sensor_Status_aktiv(CPU_ID) Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        ' The hourly view defaults to today.
        dtp_1day.Value = Date.Now
        dtp_1day.Value = Date.Now
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        ' The selected range button gets the light colour and the other three get the standard
        ' blue; every range handler repeats this pattern.
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub graphen(Tage As Integer)
        Dim DB As New CL_DB_CPU
        Dim i As Integer = 0
        Dim Wert_ As Double = 0
        Dim Einheit As String = ""
        Dim cl As New CL_CPU

        DB.Sensor_CPU_auslesen()
        ' Einheit becomes "%" if any row's first column equals CPU_ID, otherwise it stays empty.
        While i < DB.Sensor_CPU_Counter
            If DB.Sensor_CPU(i, 0) = CPU_ID Then

                Einheit = "%"
            End If
            i += 1
        End While

        grap_erstellen(Tage, Einheit)
    End Sub
    Private Sub graphen24(datum As Date)
        Dim DB As New CL_DB_CPU
        Dim i As Integer = 0
        Dim Wert_ As Double = 0
        Dim Einheit As String = ""
        Dim cl As New Sensor_HDD

        DB.Sensor_CPU_auslesen()
        While i < DB.Sensor_CPU_Counter
            If DB.Sensor_CPU(i, 0) = CPU_ID Then
                Einheit = "%"
            End If
            i += 1
        End While

        ' The short date string converts back to a Date for the parameter, so the time of day is
        ' dropped before the hourly query.
        grap_erstellen_24h(datum.ToShortDateString, Einheit)
    End Sub
    Private Sub grap_erstellen_24h(datum As Date, Einheit As String)
        Dim DB As New CL_DB_CPU
        Dim stunden As Integer = 0
        Dim Wert As Double = 0
        Dim wert_ram As Double = 0
        Dim temp_WErt As Double = 0
        Dim temp_wert_ram As Double = 0
        Dim Teiler As Double = 1

        ' Both datasets are cleared so that each redraw replaces the points instead of appending
        ' to them.
        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset3.DataPoints.Clear()

        ' Plots one point per hour, 0 through 23. Each query loads DB.cpu_max and DB.ram_max for
        ' that hour, and Teiler of 1 leaves the values unscaled.
        While stunden < 24

            DB.Sensor_graph_Volume_auslesen24(CPU_ID, datum, stunden)

            GunaSplineDataset1.DataPoints.Add(stunden, DB.cpu_max / Teiler)
            GunaSplineDataset3.DataPoints.Add(stunden, DB.ram_max / Teiler)
            Wert = DB.cpu_max
            wert_ram = DB.ram_max


            stunden += 1
        End While

    End Sub
    Private Sub grap_erstellen(tage As Integer, Einheit As String)
        Dim DB As New CL_DB_CPU
        Dim i As Integer = 0
        Dim datum As Date
        Dim Wert As Double = 0
        Dim wert_ram As Double = 0
        Dim temp_WErt As Double = 0
        Dim temp_wert_ram As Double = 0
        Dim tage_in_zahlenformat As Double = 0
        Dim Teiler As Double = 1

        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset3.DataPoints.Clear()

        While i < tage

            ' With tage = 10, i = 0 gives today minus 10 days and i = 9 gives yesterday, so today
            ' itself is never plotted.
            tage_in_zahlenformat = tage - i
            datum = Date.Today.AddDays(tage_in_zahlenformat * -1)
            DB.Sensor_graph_Volume_auslesen(CPU_ID, datum)

            GunaSplineDataset1.DataPoints.Add(datum, DB.cpu_max / Teiler)
            GunaSplineDataset3.DataPoints.Add(datum, DB.ram_max / Teiler)
            Wert = DB.cpu_max
            wert_ram = DB.ram_max


            i += 1
        End While

        ' Redraws the chart after both datasets are filled.
        GunaChart1.Refresh()

    End Sub

    Private Sub bt_day7_Click(sender As Object, e As EventArgs) Handles bt_day7.Click
        ' This handler requests 10 days, so its chart covers the ten days before today.
        graphen(10)
        ' The date picker and refresh button only apply to the hourly view, so the span views hide
        ' them.
        dtp_1day.Visible = False
        bt_refresh1.Visible = False

        bt_day7.BackColor = Color.FromArgb(179, 230, 251)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day30_Click(sender As Object, e As EventArgs) Handles bt_day30.Click
        graphen(30)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False

        bt_day30.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day100_Click(sender As Object, e As EventArgs) Handles bt_day100.Click
        graphen(100)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False

        bt_day100.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day1_Click(sender As Object, e As EventArgs) Handles bt_day1.Click
        ' Uses whatever date the picker currently holds.
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_refresh1_Click(sender As Object, e As EventArgs) Handles bt_refresh1.Click

        ' Redraws the hourly view for the newly picked date and leaves the button colours
        ' unchanged.
        graphen24(dtp_1day.Value)


    End Sub
End Class
