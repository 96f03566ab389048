''' <summary>
''' Displays and manages one network sensor, selected by Network_Id, as a chart of download and
''' upload maxima. On load it draws the 24 hours of today. The day buttons switch to multi-day
''' views, and the date picker with its refresh button selects which day the 24-hour view shows. The
''' form can also toggle the sensor's active status or delete it. When the sensor changes, the main
''' form's grid is refreshed through Form1.DGV_einlesen.
''' </summary>
Public Class FR_Analyse_Network
    ''' <summary>
    ''' Must be set before the form loads, because every chart query, the delete and the status
    ''' toggle use it as the sensor key.
    ''' </summary>
    Public Network_Id As Double
    ''' <summary>
    ''' Set when the active status is toggled, so that closing the form reloads the main grid only
    ''' when something changed.
    ''' </summary>
    Public change As Boolean
    Private Sub graphen(Tage As Integer)
        Dim db_sensoren As New CL_DB_Network
        Dim i As Integer = 0
        Dim speicher As Double = 0
        Dim einheit As String = ""

        db_sensoren.Sensor_Network_auslesen()


        ' Scans column 0 of the loaded sensor table for this sensor's id; on a match the unit
        ' becomes "kbit/s", otherwise it stays empty.
        While i < db_sensoren.Network_Counter
            If db_sensoren.Network(i, 0) = Me.Network_Id Then
                einheit = "kbit/s"
            End If
            i = i + 1

        End While
        ' Hands the day count and the unit to the multi-day chart builder.
        grap_erstellen(Tage, einheit)
    End Sub
    Private Sub graphen24(datum As Date)
        Dim db_sensoren As New CL_DB_Network
        Dim i As Integer = 0
        Dim speicher As Double = 0
        Dim einheit As String = ""

        db_sensoren.Sensor_Network_auslesen()


        While i < db_sensoren.Network_Counter
            If db_sensoren.Network(i, 0) = Me.Network_Id Then
                einheit = "kbit/s"
            End If
            i = i + 1

        End While
        ' The round trip through ToShortDateString and CDate drops the time of day, so the 24-hour
        ' query gets the chosen date at midnight.
        grap_erstellen_24h(CDate(datum.ToShortDateString), einheit)
    End Sub
    Private Sub grap_erstellen(tage As Integer, Einheit As String)
        Dim db_sensoren_graph As New CL_DB_Network
        Dim i As Integer = 0
        Dim date_speicher As Date
        Dim sensorwert As Double = 0
        Dim speicherwert_vorherig As Double = 0
        Dim i3 As Double = 0
        Dim i_previous As Double = 0
        Dim diff As Double = 1
        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset3.DataPoints.Clear()

        ' Walks from the oldest day to the newest; the plot never reaches today.
        While i < tage
            ' With tage = 10, i3 runs from 10 down to 1, so the points span today minus 10 days
            ' through yesterday.
            i3 = tage - i
            date_speicher = Date.Today.AddDays(i3 * -1)
            db_sensoren_graph.Sensor_graph_Volume_auslesen(Me.Network_Id, date_speicher)


            ' Each value is multiplied by 8 and divided by 1024, so a Download_Max of 256 plots as
            ' 2.
            Me.GunaSplineDataset1.DataPoints.Add(date_speicher, db_sensoren_graph.Download_Max * 8 / 1024)
            Me.GunaSplineDataset3.DataPoints.Add(date_speicher, db_sensoren_graph.Upload_Max * 8 / 1024)

            i = i + 1

        End While
        Me.GunaChart1.Refresh()
    End Sub

    Private Sub grap_erstellen_24h(datum As Date, Einheit As String)
        Dim db_sensoren_graph As New CL_DB_Network
        Dim i As Integer = 0
        Dim sensorwert As Double = 0
        Dim speicherwert_vorherig As Double = 0
        Dim i3 As Double = 0
        Dim i_previous As Double = 0
        Dim diff As Double = 1
        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset3.DataPoints.Clear()

        ' Issues one query per hour, 0 through 23, and reuses the same object's Download_Max and
        ' Upload_Max after each call.
        While i < 24
            db_sensoren_graph.Sensor_graph_Volume_auslesen24(Me.Network_Id, datum, i)


            ' The x value is the hour number itself rather than a date.
            Me.GunaSplineDataset1.DataPoints.Add(i, db_sensoren_graph.Download_Max * 8 / 1024)
            Me.GunaSplineDataset3.DataPoints.Add(i, db_sensoren_graph.Upload_Max * 8 / 1024)

            i = i + 1

        End While
        Me.GunaChart1.Refresh()
    End Sub
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        ' Reloads the main grid only if the active status was toggled while the form was open.
        If change Then
            Form1.DGV_einlesen()
        End If
        Me.Close()
    End Sub

    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim db_sensoren As New CL_DB_Network
        db_sensoren.Sensor_Loeschen(Me.Network_Id)
        MsgBox("sensor successfully deleted")
        ' Deletion always changes the sensor list, so the grid is reloaded regardless of the
        ' change flag.
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim db_Sensoren As New CL_DB_Network

        ' Flips the stored status: an active sensor is written as 0, an inactive one as 1.
        If db_Sensoren.Sensor_Status_aktiv(Network_Id) Then
            db_Sensoren.Sensor_Aktiv_Status_Update(Network_Id, 0)
        Else
            db_Sensoren.Sensor_Aktiv_Status_Update(Network_Id, 1)
        End If


        ' Reads the status back from the database instead of assuming the update succeeded, so the
        ' button text matches the stored value.
        If db_Sensoren.Sensor_Status_aktiv(Me.Network_Id) Then

            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"

        End If
        Me.change = True
    End Sub

    Private Sub FR_Analyse_Network_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db_sensoren As New CL_DB_Network
        Dim i As Integer = 0
        Dim speicher As Double = 0
        Dim einheit As String = ""
        ' Each opening of the form starts with no pending change.
        Me.change = False

        If db_sensoren.Sensor_Status_aktiv(Me.Network_Id) Then

            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"

        End If
        ' The picker starts at today, so the initial chart is today's 24 hours.
        dtp_1day.Value = DateTime.Now
        Me.graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        ' The light color marks the selected range and the darker blue marks the others; every
        ' range handler repeats this pattern.
        Me.bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        Me.bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day1_Click(sender As Object, e As EventArgs) Handles bt_day1.Click
        Call Me.graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        Me.bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        Me.bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day7_Click(sender As Object, e As EventArgs) Handles bt_day7.Click
        ' Requests 10 days of history.
        Call Me.graphen(10)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        Me.bt_day7.BackColor = Color.FromArgb(179, 230, 251)
        Me.bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day100.BackColor = Color.FromArgb(3, 169, 243)

    End Sub

    Private Sub bt_day30_Click(sender As Object, e As EventArgs) Handles bt_day30.Click
        Call Me.graphen(30)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        Me.bt_day30.BackColor = Color.FromArgb(179, 230, 251)
        Me.bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day100_Click(sender As Object, e As EventArgs) Handles bt_day100.Click
        Call Me.graphen(100)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        Me.bt_day100.BackColor = Color.FromArgb(179, 230, 251)
        Me.bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        Me.bt_day30.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    ''' <summary>
    ''' Redraws the 24-hour chart for the date currently in the picker.
    ''' </summary>
    Private Sub bt_refresh1_Click(sender As Object, e As EventArgs) Handles bt_refresh1.Click

        Me.graphen24(dtp_1day.Value)

    End Sub
End Class
