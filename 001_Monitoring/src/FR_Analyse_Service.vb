''' <summary>
''' Shows the run history of one monitored service sensor in a grid and lets the user toggle its
''' mail notification and active state, reset its alarm, delete it, or open its settings. The caller
''' sets Service_ID before the form loads, and each handler makes its own CL_DB_Services instance
''' keyed by that ID. Load fills the grid, sets the button captions, then calls dgv_markierungen to
''' colour status cells and sort. Handlers that change data set the change flag, and closing
''' refreshes Form1's grid only when it is set.
''' </summary>
Public Class FR_Analyse_Service
    ''' <summary>
    ''' Must be set before Load; it is converted with CInt for the alarm status lookup and the
    ''' settings form.
    ''' </summary>
    Public Service_ID As Double
    Public change As Boolean

    Private Sub FR_Analyse_Service_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CL_Service As CL_Services = New CL_Services
        Dim i As Integer
        Dim DB_Service As CL_DB_Services = New CL_DB_Services

        ' Cleared on each load so that only changes made during this showing trigger a refresh on
        ' close.
        change = False

        dgv_data.Rows.Clear()
        DB_Service.Sensor_Analyse_Service_auslesen(Service_ID)


        'Ausgabe
        For i = 0 To DB_Service.Service_Anaylse_Counter - 1
            Dim status_text As String
            ' Column 2 of each analysis row is read as a boolean: false becomes "stopped", true
            ' becomes "running". Columns 0 and 3 fill the first and third grid columns.
            If Not CBool(DB_Service.Service_Analyse(i, 2)) Then
                status_text = "stopped"
            Else
                status_text = "running"
            End If
            dgv_data.Rows.Add(DB_Service.Service_Analyse(i, 0), status_text, DB_Service.Service_Analyse(i, 3))
        Next

        dgv_data.GridColor = Color.WhiteSmoke


        If DB_Service.Mail_aktiv(Service_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        If DB_Service.Sensor_Status_aktiv(Service_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        ' The reset button is only offered while the alarm is active.
        If DB_Service.Get_Alarm_Status(CInt(Service_ID)) = True Then
            bt_reset_alarm.Visible = True
        Else
            bt_reset_alarm.Visible = False
        End If

        ' Must run after the grid is filled, because it colours cells by the status text written
        ' above.
        Call dgv_markierungen()
    End Sub

    Private Sub dgv_markierungen()
        Dim l As Integer = dgv_data.Rows.Count
        Dim i As Integer
        For i = 0 To (l - 1)
            ' Any text other than "stopped" is coloured green.
            If dgv_data.Item(1, i).Value = "stopped" Then
                dgv_data.Rows(i).Cells(1).Style.ForeColor = Color.LightSalmon
            Else
                dgv_data.Rows(i).Cells(1).Style.ForeColor = Color.Green

            End If
        Next

        'rueckwaerts sortieren
        Dim direction As System.ComponentModel.ListSortDirection = System.ComponentModel.ListSortDirection.Descending
        ' Sorting happens after colouring; the styles set above belong to the rows, so they move
        ' with them.
        dgv_data.Sort(dgv_data.Columns("Start"), direction)


        'Aktuelle Reihe im dgv
        If dgv_data.CurrentRow Is Nothing Then Exit Sub
        Dim x1 As Integer = dgv_data.CurrentRow.Index
        Dim ColorName As String
        ColorName = ""
        ' Copying ForeColor into SelectionForeColor keeps the status colour visible on the
        ' selected row; only the current row is handled here, and SelectionChanged repeats this
        ' for later selections.
        dgv_data.Rows(x1).Cells(1).Style.SelectionForeColor = dgv_data.Rows(x1).Cells(1).Style.ForeColor
        dgv_data.Rows(x1).Cells(2).Style.SelectionForeColor = dgv_data.Rows(x1).Cells(2).Style.ForeColor

    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        If change = True Then
            Form1.DGV_einlesen()
        End If
        Call Me.Close()
    End Sub


    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim DB_Service As CL_DB_Services = New CL_DB_Services
        DB_Service.Sensor_Loeschen(Service_ID)
        MsgBox("sensor successfully deleted", MsgBoxStyle.OkOnly)
        ' Deletion refreshes Form1 directly instead of using the change flag, since the form
        ' closes right away.
        Form1.DGV_einlesen()
        Call Me.Close()
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim DB_Service As CL_DB_Services = New CL_DB_Services

        ' Reads the stored state and writes the opposite as 0 or 1; the second read below sets the
        ' caption from what the database now holds.
        If DB_Service.Sensor_Status_aktiv(Service_ID) = True Then
            DB_Service.Sensor_Aktiv_Status_Update(Service_ID, 0)
        Else
            DB_Service.Sensor_Aktiv_Status_Update(Service_ID, 1)
        End If

        If DB_Service.Sensor_Status_aktiv(Service_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If
        change = True
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim DB_Service As CL_DB_Services = New CL_DB_Services

        ' Same toggle pattern as the sensor button, applied to mail notification.
        If DB_Service.Mail_aktiv(Service_ID) = True Then
            DB_Service.Mail_Aktiv_Update(Service_ID, 0)
        Else
            DB_Service.Mail_Aktiv_Update(Service_ID, 1)
        End If

        If DB_Service.Mail_aktiv(Service_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If
        change = True
    End Sub

    Private Sub dgv_data_SelectionChanged(sender As Object, e As EventArgs) Handles dgv_data.SelectionChanged
        'Aktuelle Reihe im dgv
        If dgv_data.CurrentRow Is Nothing Then Exit Sub
        Dim x1 As Integer = dgv_data.CurrentRow.Index
        Dim ColorName As String
        ColorName = ""
        dgv_data.Rows(x1).Cells(1).Style.SelectionForeColor = dgv_data.Rows(x1).Cells(1).Style.ForeColor
        dgv_data.Rows(x1).Cells(2).Style.SelectionForeColor = dgv_data.Rows(x1).Cells(2).Style.ForeColor
    End Sub

    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim CL_DB_Sensor As CL_DB_Services = New CL_DB_Services
        ' The reset button stays visible after a reset until the form is reloaded.
        CL_DB_Sensor.Alarm_Reset(Service_ID)
        MsgBox("Reset successful", MsgBoxStyle.OkOnly)
        change = True
    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click
        ' The settings form's default instance is given the ID and the kind "service" before it is
        ' shown.
        FR_Settings_Backup.Sensor_ID = CInt(Service_ID)
        FR_Settings_Backup.sensor = "service"
        FR_Settings_Backup.Show()
    End Sub
End Class
