''' <summary>
''' Shows the SMART analysis history of one sensor in a grid and lets the user toggle the sensor and
''' its mail notification, reset an alarm, delete the sensor or open its settings. The caller sets
''' SMART_ID before the form loads. Every handler creates a fresh CL_DB_Smart and works on the
''' database through that ID. The toggle and reset handlers set change, which the close button reads
''' to decide whether Form1 must reload its grid, while delete always reloads it. Load fills the
''' grid and sets button captions and reset-button visibility from stored state, then
''' dgv_markierungen colours and sorts the rows.
''' </summary>
Public Class FR_Analyse_Smart
    Public SMART_ID As Double
    ''' <summary>
    ''' Set to False on each Load and to True after any toggle or alarm reset, so closing refreshes
    ''' Form1 only when something was written.
    ''' </summary>
    Public change As Boolean
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        If change = True Then
            Form1.DGV_einlesen()
        End If
        Me.Close()
    End Sub
    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim sql As New CL_DB_Smart
        sql.Sensor_Loeschen(SMART_ID)
        MsgBox("sensor successfully deleted")
        Form1.DGV_einlesen()
        Me.Close()
    End Sub
    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim sql As New CL_DB_Smart
        ' Writes the opposite of the stored flag (True gives 0, False gives 1), then reads the
        ' flag again below so the caption follows what the database now holds rather than the
        ' assumed new value.
        If sql.Sensor_Status_aktiv(SMART_ID) = True Then
            sql.Sensor_Aktiv_Status_Update(SMART_ID, 0)
        Else
            sql.Sensor_Aktiv_Status_Update(SMART_ID, 1)
        End If

        If sql.Sensor_Status_aktiv(SMART_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If
        change = True
    End Sub
    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim sql As New CL_DB_Smart
        ' Same read, flip and re-read sequence as the sensor toggle, applied to the mail flag.
        If sql.Mail_aktiv(SMART_ID) = True Then
            sql.Mail_Aktiv_Update(SMART_ID, 0)
        Else
            sql.Mail_Aktiv_Update(SMART_ID, 1)
        End If

        If sql.Mail_aktiv(SMART_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If
        change = True
    End Sub
    Private Sub FR_Analyse_Smart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim x As Integer = 0
        Dim sql As New CL_DB_Smart
        Dim status As String
        change = False
        'Eintrag in DGV
        dgv_data.Rows.Clear()
        '###auslesen
        sql.Sensor_Analyse_Smart_auslesen(SMART_ID)
        ' Sensor_Analyse_Smart_auslesen fills SMART_Analyse and SMART_Anaylse_Counter, so rows 0
        ' to counter minus 1 are read; columns 0 and 3 go straight to the grid and column 2
        ' decides the status.
        Do While x < sql.SMART_Anaylse_Counter
            ' Any result other than exactly "OK", including an empty one, is shown as "FAILED".
            If sql.SMART_Analyse(x, 2) = "OK" Then
                status = "OK"
            Else
                status = "FAILED"
            End If
            dgv_data.Rows.Add(sql.SMART_Analyse(x, 0), status, sql.SMART_Analyse(x, 3))
            x += 1
        Loop
        dgv_data.GridColor = Color.WhiteSmoke

        If sql.Mail_aktiv(SMART_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If
        If sql.Sensor_Status_aktiv(SMART_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If
        'Resetknopf ist nur sichtbar wenn Alarm ausgelöst worden ist.
        If sql.Get_Alarm_Status(SMART_ID) = True Then
            bt_reset_alarm.Visible = True
        Else
            bt_reset_alarm.Visible = False
        End If
        ' Runs only after every row is added, because it walks the whole grid.
        Call dgv_markierungen()
    End Sub
    Private Sub dgv_markierungen()
        Dim count As Integer = dgv_data.Rows.Count
        Dim y = 0
        Do While y < count
            ' Status and third cells turn LightSalmon for anything but "OK" and green otherwise.
            If dgv_data.Item(1, y).Value <> "OK" Then
                dgv_data.Rows(y).Cells(1).Style.ForeColor = Color.LightSalmon
                dgv_data.Rows(y).Cells(2).Style.ForeColor = Color.LightSalmon
            Else
                dgv_data.Rows(y).Cells(1).Style.ForeColor = Color.Green
                dgv_data.Rows(y).Cells(2).Style.ForeColor = Color.Green
            End If
            y += 1
        Loop
        Dim Direction As System.ComponentModel.ListSortDirection = System.ComponentModel.ListSortDirection.Descending
        ' Sorting happens after colouring; cell styles stay with their rows, so the colours
        ' survive the reorder.
        dgv_data.Sort(dgv_data.Columns("Start"), Direction)
        If dgv_data.CurrentRow Is Nothing Then Exit Sub
        Dim zeile As Integer = dgv_data.CurrentRow.Index
        Dim source_ID As String = ""
        ' Copies each cell's fore colour into its selection fore colour so the selected row keeps
        ' its status colour; SelectionChanged repeats this for each newly selected row.
        dgv_data.Rows(zeile).Cells(1).Style.SelectionForeColor = dgv_data.Rows(zeile).Cells(1).Style.ForeColor()
        dgv_data.Rows(zeile).Cells(2).Style.SelectionForeColor = dgv_data.Rows(zeile).Cells(2).Style.ForeColor()
    End Sub
    Private Sub dgv_data_SelectionChanged(sender As Object, e As EventArgs) Handles dgv_data.SelectionChanged
        If dgv_data.CurrentRow Is Nothing Then Exit Sub
        Dim zeile As Integer = dgv_data.CurrentRow.Index
        Dim source_ID As String = ""
        dgv_data.Rows(zeile).Cells(1).Style.SelectionForeColor = dgv_data.Rows(zeile).Cells(1).Style.ForeColor()
        dgv_data.Rows(zeile).Cells(2).Style.SelectionForeColor = dgv_data.Rows(zeile).Cells(2).Style.ForeColor()
    End Sub
    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim sql As New CL_DB_Smart
        sql.Alarm_Reset(SMART_ID)
        MsgBox("Reset successful")
        change = True
    End Sub
    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click
        ' Hands the ID and the kind "smart" to the shared settings form before it is shown.
        FR_Settings_Backup.Sensor_ID = SMART_ID
        FR_Settings_Backup.sensor = "smart"
        FR_Settings_Backup.Show()
    End Sub
End Class
