''' <summary>
''' Shows the analysis for one monitored sensor, identified by RDS_ID, which must be set before the
''' form loads because every database query uses it. On load it fills the user and logon grids from
''' CL_DB_User queries. It turns the service history into a list of state changes in the
''' FR_Analyse_RDS_Services grid, labels the toggle buttons from the stored settings and draws the
''' 24-hour chart for today. The day buttons switch the chart between an hourly view of one date and
''' a daily view over 10, 30 or 100 days. The toggle and reset handlers set change, so closing the
''' form reloads the main grid on Form1.
''' </summary>
Public Class FR_Analyse_RDS
    Public RDS_ID As String
    ''' <summary>
    ''' Reset to False on load and set to True by the sensor toggle, the mail toggle and the alarm
    ''' reset; bt_close reads it to decide whether Form1's grid is reloaded.
    ''' </summary>
    Public change As Boolean
    Private Sub FR_Analyse_RDS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim wmi As New CL_DB_User
        Dim i As Integer = 0
        Dim value As Double = 0
        Dim kommentar As String = ""
        Dim cl_u As New CL_User
        change = False
        ' The service grid belongs to the other form's default instance, so rows from a previously
        ' opened sensor would remain unless it is cleared here.
        FR_Analyse_RDS_Services.dgv_service.Rows.Clear()
        dgv_user.Rows.Clear()
        dgv_logon.Rows.Clear()

        ' The query fills User_Analyse and User_Analyse_Counter, and the loop copies the first
        ' three columns of each result row into the grid.
        wmi.Sensor_Analyse_User_auslesen(Me.RDS_ID)
        Do While i < wmi.User_Analyse_Counter
            dgv_user.Rows.Add(New Object() {wmi.User_Analyse(i, 0), wmi.User_Analyse(i, 1), wmi.User_Analyse(i, 2)})
            i = i + 1
        Loop

        i = 0
        wmi.Sensor_Analyse_Logons_auslesen(Me.RDS_ID)
        Do While i < wmi.Logon_Analyse_Counter
            dgv_logon.Rows.Add(New Object() {wmi.Logon_Analyse(i, 0), wmi.Logon_Analyse(i, 1), wmi.Logon_Analyse(i, 2), wmi.Logon_Analyse(i, 3)})
            i = i + 1
        Loop
        i = 0
        Dim friendlyname As String = ""
        ' Slots 0 to 4 stand for result columns 2 to 6 and for the five service names used below.
        ' ostate starts as Nothing, so on the first result row every slot differs and all five
        ' services get a row.
        Dim nstate(4) As String
        Dim ostate(4) As String
        wmi.Sensor_Analyse_Service_auslesen(Me.RDS_ID)
        Do While i < wmi.Service_Anaylse_Counter
            ' Only the exact text "True" counts as running; any other value, including an empty
            ' one, is shown as stopped.
            If wmi.Service_Analyse(i, 2) = "True" Then nstate(0) = "running" Else nstate(0) = "stopped"
            If wmi.Service_Analyse(i, 3) = "True" Then nstate(1) = "running" Else nstate(1) = "stopped"
            If wmi.Service_Analyse(i, 4) = "True" Then nstate(2) = "running" Else nstate(2) = "stopped"
            If wmi.Service_Analyse(i, 5) = "True" Then nstate(3) = "running" Else nstate(3) = "stopped"
            If wmi.Service_Analyse(i, 6) = "True" Then nstate(4) = "running" Else nstate(4) = "stopped"


            ' A row is added only when a service's state differs from the previous result row, so
            ' the grid lists transitions. For example, column 2 reading True, True, False gives
            ' "running" with the time of row 0 and "stopped" with the time of row 2.
            If ostate(0) <> nstate(0) Then
                friendlyname = cl_u.Service_FrindlyName_from_name("rdms")
                ' Column 7 is converted to Date implicitly, so a value that cannot be read as a
                ' date raises an exception here.
                Dim timework As Date = wmi.Service_Analyse(i, 7)
                FR_Analyse_RDS_Services.dgv_service.Rows.Add(New Object() {friendlyname, nstate(0), timework})
            End If
            If ostate(1) <> nstate(1) Then
                friendlyname = cl_u.Service_FrindlyName_from_name("tscpubrpc")
                Dim timework As Date = wmi.Service_Analyse(i, 7)
                FR_Analyse_RDS_Services.dgv_service.Rows.Add(New Object() {friendlyname, nstate(1), timework})
            End If
            If ostate(2) <> nstate(2) Then
                friendlyname = cl_u.Service_FrindlyName_from_name("tssdis")
                Dim timework As Date = wmi.Service_Analyse(i, 7)
                FR_Analyse_RDS_Services.dgv_service.Rows.Add(New Object() {friendlyname, nstate(2), timework})
            End If
            If ostate(3) <> nstate(3) Then
                friendlyname = cl_u.Service_FrindlyName_from_name("termservice")
                Dim timework As Date = wmi.Service_Analyse(i, 7)
                FR_Analyse_RDS_Services.dgv_service.Rows.Add(New Object() {friendlyname, nstate(3), timework})
            End If
            If ostate(4) <> nstate(4) Then
                friendlyname = cl_u.Service_FrindlyName_from_name("termservlicensing")
                Dim timework As Date = wmi.Service_Analyse(i, 7)
                FR_Analyse_RDS_Services.dgv_service.Rows.Add(New Object() {friendlyname, nstate(4), timework})
            End If

            ' The states are copied only after all five comparisons, so each comparison on the
            ' next row is made against this row.
            ostate(0) = nstate(0)
            ostate(1) = nstate(1)
            ostate(2) = nstate(2)
            ostate(3) = nstate(3)
            ostate(4) = nstate(4)

            i = i + 1
        Loop
        ' Button texts come from a fresh database read, so they show the stored state rather than
        ' anything held by the form.
        If wmi.Mail_aktiv(Me.RDS_ID) Then bt_mail_aktiv.Text = "Disable Mail Notification" Else bt_mail_aktiv.Text = "Enable Mail Notification"
        If wmi.Sensor_Service_aktiv(Me.RDS_ID) Then bt_sensor_aktiv.Text = "Disable Sensor" Else bt_sensor_aktiv.Text = "Enable Sensor"


        ' The reset button is shown only while the stored alarm status is set.
        If wmi.Get_Alarm_Status(Me.RDS_ID) Then
            bt_reset_alarm.Visible = True
        Else
            bt_reset_alarm.Visible = False
        End If

        ' The form always opens on the 24-hour view for today, with the 1-day button highlighted.
        dtp_1day.Value = Date.Now
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)

    End Sub
    ''' <summary>
    ''' Scans the whole sensor list without stopping at a match. help becomes "number" if any
    ''' entry's first column equals RDS_ID and stays empty otherwise, and it is passed on as the
    ''' unit.
    ''' </summary>
    Private Sub graphen(Tage As Integer)
        Dim wmi As New CL_DB_User
        Dim i As Integer = 0
        Dim value As Double = 0
        Dim help As String = ""

        wmi.Sensor_auslesen()
        Do While i < wmi.Sensor_Counter
            If (wmi.Sensor(i, 0) = Me.RDS_ID) Then
                help = "number"
            End If

            i = i + 1
        Loop

        grap_erstellen(Tage, help)
    End Sub
    Public Sub graphen24(datum As Date)
        Dim wmi As New CL_DB_User
        Dim i As Integer = 0
        Dim value As Double = 0
        Dim help As String = ""

        wmi.Sensor_auslesen()
        Do While i < wmi.Sensor_Counter
            If (wmi.Sensor(i, 0) = Me.RDS_ID) Then
                help = "number"
            End If

            i = i + 1
        Loop

        ' The short date string is converted back to Date for the call, so the time of day from
        ' the picker is dropped.
        grap_erstellen_24h(datum.ToShortDateString, help)
    End Sub


    Private Sub grap_erstellen_24h(datum As Date, Einheit As String)
        Dim wmi As New CL_DB_User
        Dim i As Integer = 0
        Dim tage As Double = 0
        Dim wert As Double = 0
        Dim help As Double = 0
        Dim tage_help As Double = 0
        Dim Differnz As Double = 1


        GunaSplineDataset1.DataPoints.Clear()

        ' Runs one query per hour, 0 to 23, and plots each result under the hour number as its
        ' label.
        Do While i < 24


            wmi.Sensor_graph_Volume_auslesen24(Me.RDS_ID, datum, i)

            ' User_Max holds the value left by the query just above, so the query must run before
            ' the point is added.
            GunaSplineDataset1.DataPoints.Add(i.ToString, wmi.User_Max)
            i = i + 1
        Loop


    End Sub


    Private Sub grap_erstellen(tage As Integer, Einheit As String)
        Dim wmi As New CL_DB_User
        Dim i As Integer = 0
        Dim datum As DateTime
        Dim tage_help As Double = 0
        Dim help As Double = 0
        Dim tageaddiert As Double = 0
        Dim value As Double = 0
        Dim difference As Double = 1
        GunaSplineDataset1.DataPoints.Clear()

        ' tageaddiert counts down from tage to 1, so the points run from oldest to newest and end
        ' at yesterday. With tage = 10, i = 0 plots today minus 10 days and i = 9 plots today
        ' minus 1; today itself is not plotted.
        Do While i < tage
            tageaddiert = tage - i
            datum = DateTime.Today.AddDays(tageaddiert * -1)
            wmi.Sensor_graph_Volume_auslesen(Me.RDS_ID, datum)
            GunaSplineDataset1.DataPoints.Add(datum, wmi.User_Max)
            i = i + 1
        Loop
        GunaChart1.Refresh()
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        ' Reloads the main grid only when a setting or alarm was changed while this form was open.
        If Me.change Then Form1.DGV_einlesen()
        Me.Close()
    End Sub

    ''' <summary>
    ''' After deleting the sensor, Form1's grid is always reloaded, whatever the value of change.
    ''' </summary>
    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim wmi As New CL_DB_User
        wmi.Sensor_Service_Loeschen(Me.RDS_ID)
        MsgBox("sensor successfully deleted")
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim wmi As New CL_DB_User
        ' Reads the stored state and writes its inverse as 0 or 1. The label below is set from a
        ' second read, so it matches what the database now holds.
        If wmi.Sensor_Service_aktiv(Me.RDS_ID) Then
            wmi.Sensor_Aktiv_Status_Update(Me.RDS_ID, 0)
        Else
            wmi.Sensor_Aktiv_Status_Update(Me.RDS_ID, 1)
        End If
        If wmi.Sensor_Service_aktiv(Me.RDS_ID) Then bt_sensor_aktiv.Text = "Disable Sensor" Else bt_sensor_aktiv.Text = "Enable Sensor"
        change = True
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim wmi As New CL_DB_User
        If wmi.Mail_aktiv(Me.RDS_ID) Then
            wmi.Mail_Aktiv_Update(Me.RDS_ID, 0)
        Else
            wmi.Mail_Aktiv_Update(Me.RDS_ID, 1)
        End If
        If wmi.Mail_aktiv(Me.RDS_ID) Then bt_mail_aktiv.Text = "Disable Mail Notification" Else bt_mail_aktiv.Text = "Enable Mail Notification"
        change = True
    End Sub

    Private Sub bt_refresh1_Click(sender As Object, e As EventArgs) Handles bt_refresh1.Click
        graphen24(dtp_1day.Value)
    End Sub

    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim wmi As New CL_DB_User
        wmi.Alarm_Reset(Me.RDS_ID)
        MsgBox("Reset successful")
        change = True
    End Sub

    Private Sub bt_day1_Click(sender As Object, e As EventArgs) Handles bt_day1.Click
        graphen24(dtp_1day.Value)
        dtp_1day.Visible = True
        bt_refresh1.Visible = True
        bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        bt_day100.BackColor = Color.FromArgb(3, 169, 243)
    End Sub

    Private Sub bt_day7_Click(sender As Object, e As EventArgs) Handles bt_day7.Click
        ' The button named day7 asks for 10 days of data.
        graphen(10)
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

    ''' <summary>
    ''' Opens the logon details for the value in the first column of the current row. sensor_id and
    ''' User are set on the default instance before Show, so that form can use them when it loads.
    ''' </summary>
    Private Sub dgv_user_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_user.CellDoubleClick
        Dim inde As Integer = 0
        Dim uid As String = ""

        If (dgv_user.RowCount > 0) Then
            inde = dgv_user.CurrentRow.Index
            uid = dgv_user.Item(0, inde).Value
            FR_Analyse_User_Logons.sensor_id = RDS_ID
            FR_Analyse_User_Logons.User = uid
            FR_Analyse_User_Logons.Show()
        End If
    End Sub

    ''' <summary>
    ''' Works like the user grid's handler, taking the first column of the selected logon row as the
    ''' user.
    ''' </summary>
    Private Sub dgv_logon_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_logon.CellDoubleClick
        Dim inde As Integer = 0
        Dim uid As String = ""

        If (dgv_logon.RowCount > 0) Then
            inde = dgv_logon.CurrentRow.Index
            uid = dgv_logon.Item(0, inde).Value
            FR_Analyse_User_Logons.sensor_id = RDS_ID
            FR_Analyse_User_Logons.User = uid
            FR_Analyse_User_Logons.Show()
        End If

    End Sub

    Private Sub bt_rds_services_Click(sender As Object, e As EventArgs) Handles bt_rds_services.Click
        FR_Analyse_RDS_Services.Show()
    End Sub

    ''' <summary>
    ''' The settings form receives the sensor id and the fixed type "rds_service" before it is
    ''' shown.
    ''' </summary>
    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click
        FR_Settings_Backup.Sensor_ID = RDS_ID
        FR_Settings_Backup.sensor = "rds_service"
        FR_Settings_Backup.Show()
    End Sub
End Class
