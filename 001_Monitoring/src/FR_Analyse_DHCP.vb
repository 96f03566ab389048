''' <summary>
''' Shows and edits one DHCP service sensor, whose id the caller puts in DHCP_ID before the form
''' loads. On load it fills the grid from the service analysis rows that CL_DB_DHCP reads, sets the
''' mail and sensor button captions from their stored flags, and shows the alarm reset button only
''' while an alarm is set. Each button handler makes its own CL_DB_DHCP to write a change and then
''' sets the change flag. Closing refreshes Form1's grid only when that flag is set, while deleting
''' always refreshes it.
''' </summary>
Public Class FR_Analyse_DHCP
    ''' <summary>
    ''' Converted with CInt on load and in the settings handler, so it must hold numeric text or
    ''' those calls throw.
    ''' </summary>
    Public DHCP_ID As String
    ''' <summary>
    ''' Cleared on every load and read by the close handler to decide whether Form1 needs reloading.
    ''' </summary>
    Public change As Boolean

    Private Sub FR_Analyse_DHCP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sql As New CL_DHCP
        Dim counter As Integer = 0
        Dim db_dhcp As New CL_DB_DHCP
        change = False

        dgv_data.Rows.Clear()
        ' Fills Service_Analyse and Service_Anaylse_Counter for this id. The loop below uses
        ' column 0 as the first grid cell, column 2 as the running flag and column 3 as the third
        ' cell.
        db_dhcp.Sensor_Analyse_Service_auslesen(DHCP_ID)

        While counter < db_dhcp.Service_Anaylse_Counter
            Dim status As String
            ' CBool throws on text it can't convert. A value that converts to False, such as "0",
            ' shows as "stopped".
            If CBool(db_dhcp.Service_Analyse(counter, 2)) = False Then
                status = "stopped"
            Else
                status = "running"
            End If
            dgv_data.Rows.Add(db_dhcp.Service_Analyse(counter, 0), status, db_dhcp.Service_Analyse(counter, 3))
            counter = counter + 1
        End While
        dgv_data.GridColor = Color.WhiteSmoke

        If db_dhcp.Mail_aktiv_Service(DHCP_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        If db_dhcp.Sensor_Service_Status_aktiv(DHCP_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        If db_dhcp.Get_Alarm_Status_Service(CInt(DHCP_ID)) = True Then
            bt_reset_alarm.Visible = True
        Else
            bt_reset_alarm.Visible = False
        End If

        ' Runs after the rows are added because it colours the cells that already exist.
        dgv_markierungen()
    End Sub

    Private Sub dgv_markierungen()
        Dim row_count As Integer = dgv_data.Rows.Count
        Dim row_counter As Integer = 0

        While row_counter < row_count
            ' The status text written during load decides the colour of the third cell in each
            ' row.
            If dgv_data.Item(1, row_counter).Value = "stopped" Then
                dgv_data.Rows(row_counter).Cells(2).Style.ForeColor = Color.LightSalmon
            Else
                dgv_data.Rows(row_counter).Cells(2).Style.ForeColor = Color.Green
            End If

            row_counter = row_counter + 1
        End While

        Dim direction As ComponentModel.ListSortDirection = ComponentModel.ListSortDirection.Descending
        ' The cell styles move with their rows, so sorting after colouring keeps each colour on
        ' its row.
        dgv_data.Sort(dgv_data.Columns.Item("Start"), direction)

        If dgv_data.RowCount > 0 Then
            ' Makes a selected cell keep its normal text colour instead of the selection colour.
            Dim index As Integer = dgv_data.CurrentRow.Index
            Dim status As String = ""

            dgv_data.Rows(index).Cells(1).Style.SelectionForeColor = dgv_data.Rows(index).Cells(1).Style.ForeColor
            dgv_data.Rows(index).Cells(2).Style.SelectionForeColor = dgv_data.Rows(index).Cells(2).Style.ForeColor
        End If
    End Sub

    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim db_dhcp As New CL_DB_DHCP
        db_dhcp.Alarm_Service_Reset(DHCP_ID)
        MsgBox("Reset successful")
        change = True
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        If change = True Then
            Form1.DGV_einlesen()
        End If
        Me.Close()
    End Sub

    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim db_dhcp As New CL_DB_DHCP
        db_dhcp.Sensor_Service_Loeschen(DHCP_ID)
        MsgBox("sensor successfully deleted")
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim db_dhcp As New CL_DB_DHCP

        ' Writes the opposite of the stored flag, 0 or 1, and then reads it again, so the caption
        ' shows what was actually stored.
        If db_dhcp.Sensor_Service_Status_aktiv(DHCP_ID) = True Then
            db_dhcp.Sensor_Service_Aktiv_Status_Update(DHCP_ID, 0)
        Else
            db_dhcp.Sensor_Service_Aktiv_Status_Update(DHCP_ID, 1)
        End If

        If db_dhcp.Sensor_Service_Status_aktiv(DHCP_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        change = True
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim db_dhcp As New CL_DB_DHCP

        ' Uses the same read, flip and re-read steps as the sensor toggle, here for mail
        ' notification.
        If db_dhcp.Mail_aktiv_Service(DHCP_ID) = True Then
            db_dhcp.Mail_Aktiv_Service_Update(DHCP_ID, 0)
        Else
            db_dhcp.Mail_Aktiv_Service_Update(DHCP_ID, 1)
        End If

        If db_dhcp.Mail_aktiv_Service(DHCP_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        change = True
    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click
        ' Passes the id and a sensor type string to the shared default instance of the settings
        ' form.
        FR_Settings_Backup.Sensor_ID = CInt(DHCP_ID)
        FR_Settings_Backup.sensor = "dhcp_service"
        FR_Settings_Backup.Show()
    End Sub
End Class
