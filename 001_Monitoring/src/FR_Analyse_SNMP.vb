''' <summary>
''' Shows the stored analysis records for one SNMP sensor, chosen by SNMP_ID, which the caller sets
''' before the form loads. The user can switch the sensor's active flag or its mail notification,
''' reset its alarm, delete the sensor, or open its settings. Each handler creates its own
''' CL_DB_SNMP. After each toggle it reads the database again, so button captions show stored
''' values. Toggles and alarm reset set change, which makes closing reload Form1's grid. Delete
''' reloads that grid at once.
''' </summary>
Public Class FR_Analyse_SNMP

    Public SNMP_ID As Double
    ''' <summary>
    ''' Load clears this flag. Toggles and alarm reset set it. Closing reloads Form1's grid only
    ''' while it is set.
    ''' </summary>
    Public change As Boolean

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click

        If change = True Then
            My.Forms.Form1.DGV_einlesen()
        End If
        Me.Close()

    End Sub

    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click
        Dim DB_SNMP As New CL_DB_SNMP
        ' The Double ID is converted to a string for every CL_DB_SNMP call except the alarm status
        ' query.
        DB_SNMP.Sensor_Loeschen(CStr(SNMP_ID))
        MsgBox("sensor successfully deleted")
        My.Forms.Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim DB_SNMP As New CL_DB_SNMP

        ' Reads the current flag and writes the opposite, using 0 for active and 1 for inactive.
        ' The caption below comes from a second read, so it reflects what the update actually
        ' stored.
        If DB_SNMP.Sensor_Status_aktiv(CStr(SNMP_ID)) = True Then
            DB_SNMP.Sensor_Aktiv_Status_Update(CStr(SNMP_ID), 0)
        Else
            DB_SNMP.Sensor_Aktiv_Status_Update(CStr(SNMP_ID), 1)
        End If

        If DB_SNMP.Sensor_Status_aktiv(CStr(SNMP_ID)) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If


        change = True
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click
        Dim DB_SNMP As New CL_DB_SNMP

        If DB_SNMP.Mail_aktiv(CStr(SNMP_ID)) = True Then
            DB_SNMP.Mail_Aktiv_Update(CStr(SNMP_ID), 0)
        Else
            DB_SNMP.Mail_Aktiv_Update(CStr(SNMP_ID), 1)
        End If


        If DB_SNMP.Mail_aktiv(CStr(SNMP_ID)) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        change = True
    End Sub

    Private Sub FR_Analyse_SNMP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Counter As Integer = 0
        Dim DB_SNMP As New CL_DB_SNMP

        change = False

        dgv_data.Rows.Clear()

        ' Fills SNMP_Analyse as a table with SNMP_Anaylse_Counter rows. Columns 0, 2 and 3 of each
        ' row become the grid's three cells.
        DB_SNMP.Sensor_Analyse_SNMP_auslesen(CStr(SNMP_ID))

        While Counter < DB_SNMP.SNMP_Anaylse_Counter
            Dim Status As String = DB_SNMP.SNMP_Analyse(Counter, 2)
            dgv_data.Rows.Add(DB_SNMP.SNMP_Analyse(Counter, 0), Status, DB_SNMP.SNMP_Analyse(Counter, 3))
            Counter = Counter + 1
        End While

        dgv_data.GridColor = Color.WhiteSmoke


        If DB_SNMP.Mail_aktiv(CStr(SNMP_ID)) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If

        '' status aktiv?

        If DB_SNMP.Sensor_Status_aktiv(CStr(SNMP_ID)) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"
        End If

        ' CInt rounds the Double ID for this query. The reset button is shown only while this
        ' returns True.
        If DB_SNMP.Get_Alarm_Status(CInt(SNMP_ID)) = True Then
            bt_reset_alarm.Visible = True
        Else
            bt_reset_alarm.Visible = False
        End If


        Call dgv_markierungen()
    End Sub

    Private Sub dgv_markierungen()

        Dim Counter_Zeilen As Integer = dgv_data.Rows.Count
        Dim Counter As Integer = 0

        Dim Dir As System.ComponentModel.ListSortDirection = ComponentModel.ListSortDirection.Descending
        ' Sorts descending by Start before styling, so the current row index refers to the sorted
        ' order.
        dgv_data.Sort(dgv_data.Columns("Start"), Dir)

        Dim Zeile As Integer

        Dim StatusStr As String = ""

        ' Guards the empty grid. The selected row's status cell and third cell keep their normal
        ' text colour when highlighted.
        If dgv_data.Rows.Count > 0 Then
            Zeile = CInt(dgv_data.CurrentRow.Index)

            dgv_data.Rows(Zeile).Cells(1).Style.SelectionForeColor = dgv_data.Rows(Zeile).Cells(1).Style.ForeColor
            dgv_data.Rows(Zeile).Cells(2).Style.SelectionForeColor = dgv_data.Rows(Zeile).Cells(2).Style.ForeColor

        End If

    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click
        ' Hands the ID to the default settings form instance before showing it.
        My.Forms.FR_Settings_SNMP.SNMP_ID = SNMP_ID
        My.Forms.FR_Settings_SNMP.Show()
    End Sub

    Private Sub bt_reset_alarm_Click(sender As Object, e As EventArgs) Handles bt_reset_alarm.Click
        Dim DB_SNMP As New CL_DB_SNMP
        ' The reset button stays visible afterwards, because its visibility is set only in Load.
        DB_SNMP.Alarm_Reset(CStr(SNMP_ID))
        MsgBox("Reset successful")
        change = True

    End Sub
End Class
