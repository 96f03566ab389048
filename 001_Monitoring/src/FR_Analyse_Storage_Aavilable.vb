' Shows the storage usage history of one sensor, chosen by Storage_ID, and lets the user toggle
' its mail and sensor flags, reset its alarm, delete it or open related forms. Load reads the
' flags and alarm state from CL_DB_HDD to label and show the buttons, then draws today's hourly
' chart. The day buttons switch between the hourly view (graphen24 then grap_erstellen_24h) and
' daily views (graphen then grap_erstellen). Both paths first scan the sensor volume rows for a
' threshold and unit, then refill four spline datasets. Every write sets change, and closing uses
' it to decide whether Form1's grid is reloaded.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class FR_Analyse_Storage_Aavilable
    ''' <summary>
    ''' Key of the displayed sensor. It is compared with column 0 of the Sensor_Volume rows and
    ''' converted with CInt for the alarm and settings calls, so it must be set to an integer string
    ''' before the form loads.
    ''' </summary>
    Public Storage_ID As String
    ''' <summary>
    ''' Set to True by the toggle and alarm reset handlers, and read on close to decide whether
    ''' Form1.DGV_einlesen must run.
    ''' </summary>
    Public change As Boolean
    Private Sub FR_Analyse_Storage_Aavilable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim data As New CL_DB_HDD
        Dim i As Integer = 0
        Dim w As Double = 0
        Dim Einheit As String = ""
        Dim CL_Sensor24 As New Sensor_HDD

        ' Cleared on every load, so only edits made while this form is open cause the grid reload
        ' on close.
        change = False
        'Ändern des Mail senden Satus, der Button wird je nach Status aktionsgemäss beschriftet
        If data.Mail_aktiv(Storage_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        If data.Sensor_Status_aktiv(Storage_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        ' The reset button is visible only while an alarm is set for this storage.
        If data.Get_Alarm_Status(CInt(Storage_ID)) = True Then
            bt_reset_alarm.Visible = True
        Else
            bt_reset_alarm.Visible = False
        End If

        ' The first view is the hourly chart for today, which matches bt_day1 being highlighted
        ' below.
        dtp_1day.Value = Date.Now
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True

        ' The light colour marks the active range and the darker one the others. Every day button
        ' handler repeats this scheme.
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)

    End Sub
    ''' <summary>
    ''' Finds the threshold and unit for this storage, then draws Tage daily points. If more than
    ''' one row matches, the last one wins. If none match, the unit stays empty and the threshold
    ''' stays 0.
    ''' </summary>
    Private Sub graphen(ByVal Tage As Integer)
        Dim data As New CL_DB_HDD
        Dim i As Integer = 0
        Dim w As Double = 0
        Dim Einheit As String = ""
        Dim CL_Sensor24 As New Sensor_HDD

        data.Sensor_Volume_auslesen()
        Do While i < data.Sensor_Volume_Counter
            If data.Sensor_Volume(i, 0) = Storage_ID Then
                ' For a "%" row the threshold is 100 / space(column 1) * HDD_Aktiv(2), rounded to
                ' 2 places and labelled GB. For example, 100 / 50 * 400 gives 800. Otherwise
                ' column 5 is the unit and column 4 is the threshold.
                If data.Sensor_Volume(i, 5) = "%" Then
                    w = Math.Round((100 / (CL_Sensor24.space(data.Sensor_Volume(i, 1))) * data.HDD_Aktiv(2)), 2)
                    Einheit = "GB"
                Else
                    Einheit = data.Sensor_Volume(i, 5)
                    w = data.Sensor_Volume(i, 4)
                End If
            End If
            i = i + 1
        Loop
        grap_erstellen(Tage, Einheit, w)
    End Sub
    ''' <summary>
    ''' Plots 24 hourly points. Dataset 1 is the minimum scaled to the unit, dataset 2 is the
    ''' constant threshold, dataset 3 is the change from the previous hour, and dataset 4 is a zero
    ''' baseline.
    ''' </summary>
    Private Sub grap_erstellen_24h(ByVal datum As Date, ByVal Einheit As String, ByVal schwellwert As Double)
        Dim data As New CL_DB_HDD
        Dim i As Integer = 0
        Dim a As Double = 0
        Dim b As Double = 0
        Dim c As Double = 0
        Dim d As Double = 0
        Dim e As Double = 1
        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset2.DataPoints.Clear()
        GunaSplineDataset3.DataPoints.Clear()
        GunaSplineDataset4.DataPoints.Clear()

        ' Binary multiples are used as divisors. Any other unit keeps e at 1, so raw values are
        ' plotted.
        If Einheit = "KB" Then
            e = 1 * 1024
        End If
        If Einheit = "MB" Then
            e = 1 * 1048576
        End If
        If Einheit = "GB" Then
            e = 1 * 1073741824
        End If
        If Einheit = "TB" Then
            e = 1 * 1099511627776
        End If

        Do While i < 24
            data.Sensor_graph_Volume_auslesen24(Storage_ID, datum, i)
            ' A zero minimum counts as missing and is replaced by the previous hour's value, with
            ' a change of 0. At hour 0 the previous value is still 0.
            If data.HDD_Min = 0 Then
                data.HDD_Min = b
                d = 0
            Else
                ' d is the previous value minus the current one, and it is negated when plotted.
                ' For example, with e = 1073741824, a previous 10737418240 and a current
                ' 12884901888 give a plotted 12 and a change of +2.
                d = b - data.HDD_Min
            End If

            ' The maximum is carried forward from the previous hour in the same way.
            If data.HDD_Max = 0 Then
                data.HDD_Max = a
            End If

            GunaSplineDataset1.DataPoints.Add(CStr(i), data.HDD_Min / e)
            GunaSplineDataset2.DataPoints.Add(CStr(i), schwellwert)
            ' The first hour has no predecessor, so its change is plotted as 0 rather than its
            ' full value.
            If i = 0 Then
                GunaSplineDataset3.DataPoints.Add(CStr(i), 0)
            Else
                GunaSplineDataset3.DataPoints.Add(CStr(i), (d * -1) / e)
            End If

            GunaSplineDataset4.DataPoints.Add(CStr(i), 0)

            ' Keeps this hour's values so the next iteration can fill gaps and compute the change.
            a = data.HDD_Max
            b = data.HDD_Min
            i = i + 1

        Loop

    End Sub
    ''' <summary>
    ''' Uses the same threshold scan as graphen. It passes only the date part of datum, so the hours
    ''' are counted from midnight whatever time the picker holds.
    ''' </summary>
    Public Sub graphen24(ByVal datum As Date)
        Dim data As New CL_DB_HDD
        Dim i As Integer = 0
        Dim w As Double = 0
        Dim Einheit As String = ""
        Dim CL_Sensor24 As New Sensor_HDD

        data.Sensor_Volume_auslesen()
        Do While i < data.Sensor_Volume_Counter
            If data.Sensor_Volume(i, 0) = Storage_ID Then
                If data.Sensor_Volume(i, 5) = "%" Then
                    w = Math.Round((100 / (CL_Sensor24.space(data.Sensor_Volume(i, 1))) * data.HDD_Aktiv(2)), 2)
                    Einheit = "GB"
                Else
                    Einheit = data.Sensor_Volume(i, 5)
                    w = data.Sensor_Volume(i, 4)
                End If
            End If
            i = i + 1
        Loop

        grap_erstellen_24h(CDate(datum.ToShortDateString), Einheit, w)
    End Sub
    ''' <summary>
    ''' Plots one point per day, labelled with the date string. The gap filling and the change
    ''' computation are the same as in the hourly version.
    ''' </summary>
    Private Sub grap_erstellen(ByVal tage As Integer, ByVal Einheit As String, ByVal schwellwert As Double)
        Dim data As New CL_DB_HDD
        Dim i As Integer = 0
        Dim d As Date
        Dim a As Double = 0
        Dim b As Double = 0
        Dim c As Double = 0
        Dim e As Double = 0
        Dim f As Double = 1
        GunaSplineDataset1.DataPoints.Clear()
        GunaSplineDataset2.DataPoints.Clear()
        GunaSplineDataset3.DataPoints.Clear()
        GunaSplineDataset4.DataPoints.Clear()

        If Einheit = "KB" Then
            f = 1 * 1024
        End If
        If Einheit = "MB" Then
            f = 1 * 1048576
        End If
        If Einheit = "GB" Then
            f = 1 * 1073741824
        End If
        If Einheit = "TB" Then
            f = 1 * 1099511627776
        End If

        Do While i < tage
            ' c runs from tage down to 1, so the days go from Today - tage up to yesterday and
            ' today is never included. For tage = 10 that covers the ten days before today.
            c = tage - i
            d = CDate(Date.Today()).AddDays(c * (-1))
            data.Sensor_graph_Volume_auslesen(Storage_ID, d)
            If data.HDD_Min = 0 Then
                data.HDD_Min = b
                e = 0
            Else
                e = b - data.HDD_Min
            End If

            If data.HDD_Max = 0 Then
                data.HDD_Max = a
            End If

            GunaSplineDataset1.DataPoints.Add(CStr(d), data.HDD_Min / f)
            GunaSplineDataset2.DataPoints.Add(CStr(d), schwellwert)
            If i = 0 Then
                GunaSplineDataset3.DataPoints.Add(CStr(d), 0)
            Else
                GunaSplineDataset3.DataPoints.Add(CStr(d), (e * -1) / f)
            End If

            GunaSplineDataset4.DataPoints.Add(CStr(d), 0)

            a = data.HDD_Max
            b = data.HDD_Min
            i = i + 1
        Loop

        ' Redraws the chart after the datasets have been refilled.
        GunaChart1.Refresh()


    End Sub
    ''' <summary>
    ''' Opens the folder size form on this storage's volume letter. An empty letter falls back to
    ''' c:\.
    ''' </summary>
    Private Sub bt_treesize_Click(sender As Object, e As EventArgs) Handles bt_treesize.Click
        Dim data As New CL_DB_HDD
        Dim LW As String
        LW = data.Volume_Letter_Auslesen(Storage_ID)
        If Not LW = "" Then
            FR_Treesize.Scan_Folder = data.Volume_Letter_Auslesen(Storage_ID)
        Else
            FR_Treesize.Scan_Folder = "c:\"
        End If
        FR_Treesize.Show()
    End Sub

    ''' <summary>
    ''' For a hovered data point, the tooltip shows its first Y value. Other chart elements keep
    ''' their default text.
    ''' </summary>
    Private Sub chart1_GetToolTipText(sender As Object, e As ToolTipEventArgs)
        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.DataPoint
                Dim i As Integer = e.HitTestResult.PointIndex
                Dim dp As DataPoint = e.HitTestResult.Series.Points(i)
                e.Text = dp.YValues(0).ToString
        End Select
    End Sub
    Private Sub chart2_GetToolTipText(sender As Object, e As ToolTipEventArgs)
        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.DataPoint
                Dim i As Integer = e.HitTestResult.PointIndex
                Dim dp As DataPoint = e.HitTestResult.Series.Points(i)
                e.Text = dp.YValues(0).ToString
        End Select
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Form1's grid is reloaded only if a flag or the alarm was changed here.
    ''' </summary>
    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        If change = True Then
            Form1.DGV_einlesen()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes without asking for confirmation. The grid is always reloaded, because the sensor's
    ''' row no longer exists.
    ''' </summary>
    Private Sub bt_sensor_delete_Click_1(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim data As New CL_DB_HDD
        data.Sensor_Loeschen(Storage_ID)
        MsgBox("sensor successfully deleted")
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the opposite of the stored state as 0 or 1. It then reads the state back, so the
    ''' button label follows the database rather than the assumed result.
    ''' </summary>
    Private Sub bt_sensor_aktiv_Click_1(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim data As New CL_DB_HDD

        If data.Sensor_Status_aktiv(Storage_ID) = True Then
            data.Sensor_Aktiv_Status_Update(Storage_ID, 0)
        Else
            data.Sensor_Aktiv_Status_Update(Storage_ID, 1)
        End If

        If data.Sensor_Status_aktiv(Storage_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If
        change = True
    End Sub

    ''' <summary>
    ''' Toggles mail notification the same way as the sensor flag: it writes the inverse, then
    ''' relabels from the value read back.
    ''' </summary>
    Private Sub bt_mail_aktiv_Click_1(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim data As New CL_DB_HDD

        If data.Mail_aktiv(Storage_ID) = True Then
            data.Mail_Aktiv_Update(Storage_ID, 0)
        Else
            data.Mail_Aktiv_Update(Storage_ID, 1)
        End If

        If data.Mail_aktiv(Storage_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If
        change = True
    End Sub

    ''' <summary>
    ''' The settings form takes the id as an integer, so Storage_ID must be numeric.
    ''' </summary>
    Private Sub bt_settings_Click_1(sender As Object, e As EventArgs) Handles bt_settings.Click
        FR_Settings_Storage_Aavilable.storage_id = CInt(Storage_ID)
        FR_Settings_Storage_Aavilable.Show()
    End Sub

    ''' <summary>
    ''' Returns to the hourly view for the picker's date. The picker and the refresh button are
    ''' shown only in this view.
    ''' </summary>
    Private Sub bt_day1_Click(sender As Object, e As EventArgs) Handles bt_day1.Click
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    ''' <summary>
    ''' Switches to a daily view of the 30 days before today.
    ''' </summary>
    Private Sub bt_day30_Click(sender As Object, e As EventArgs) Handles bt_day30.Click
        graphen(30)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        bt_day30.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    ''' <summary>
    ''' Draws daily points for the 10 days before today and hides the date controls.
    ''' </summary>
    Private Sub bt_day7_Click(sender As Object, e As EventArgs) Handles bt_day7.Click
        graphen(10)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        bt_day7.BackColor = Color.FromArgb(179, 230, 251)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    ''' <summary>
    ''' Changing the picker does not redraw the chart, so this button applies a newly picked date.
    ''' </summary>
    Private Sub bt_refresh1_Click(sender As Object, e As EventArgs) Handles bt_refresh1.Click
        graphen24(dtp_1day.Value)
    End Sub

    ''' <summary>
    ''' Switches to a daily view of the 100 days before today.
    ''' </summary>
    Private Sub bt_day100_Click(sender As Object, e As EventArgs) Handles bt_day100.Click
        graphen(100)
        dtp_1day.Visible = False
        bt_refresh1.Visible = False
        bt_day100.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day1.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub dtp_1day_ValueChanged(sender As Object, e As EventArgs) Handles dtp_1day.ValueChanged
    End Sub

    ''' <summary>
    ''' Clears the alarm in the database and marks the form as changed, so closing reloads the grid.
    ''' </summary>
    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim data As New CL_DB_HDD
        data.Alarm_Reset(Storage_ID)
        MsgBox("Reset successful")
        change = True
    End Sub
End Class
