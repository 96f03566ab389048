''' <summary>
''' Shows the run history of one backup sensor in a grid and lets the user toggle its mail
''' notification and active status, delete it, or open its settings. On load,
''' CL_Backup.Daten_aktualisieren fills DGV_Daten, whose DGV_Counter rows are copied into dgv_data,
''' and both toggle captions are read from CL_DB_Backup for Backup_ID. dgv_markierungen then colours
''' each status cell, sorts by start time descending and keeps the current row's colours when
''' selected. Backup_ID must be set before the form loads, and the toggles set change so that
''' closing reloads Form1's grid.
''' </summary>
Public Class FR_Analyse_Backup
    Public Sortierung_Start As Integer

    Public Sortierung_End As Integer

    Public Sortierung_Mail As Integer
    Public Backup_ID As Integer

    Public change As Boolean

    ''' <summary>
    ''' Same steps as the Load handler below, but this routine also resets change to False.
    ''' </summary>
    Private Sub FR_Analyse_Backup_Load(sender As Object, e As EventArgs)

        Dim Backup As New CL_Backup
        Dim i As Integer = 0
        Dim DB_backup As New CL_DB_Backup
        change = False

        Sortierung_Start = 1
        Sortierung_End = 2
        Sortierung_Mail = 2
        Backup.Daten_aktualisieren(1, 1)
        dgv_data.Rows.Clear()


        While i < Backup.DGV_Counter
            ' Columns 1, 3 and 4 go through CDate so the grid holds Date values and sorts them by
            ' time rather than as text; a value CDate cannot parse throws and stops the load.
            dgv_data.Rows.Add(Backup.DGV_Daten(i, 0), CDate(Backup.DGV_Daten(i, 1)), Backup.DGV_Daten(i, 2), CDate(Backup.DGV_Daten(i, 3)), CDate(Backup.DGV_Daten(i, 4)), Backup.DGV_Daten(i, 5))
            i = i + 1


        End While
        dgv_data.GridColor = Color.WhiteSmoke
        ' The caption names the action the button will perform, so an active mail setting shows
        ' "Disable".
        If DB_backup.Mail_aktiv(CStr(Backup_ID)) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If
        If DB_backup.Sensor_Status_aktiv(CStr(Backup_ID)) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"

        End If

        ' Colouring runs after the rows are added, since it walks the rows already in the grid.
        dgv_markierungen()

    End Sub
    Private Sub dgv_markierungen()
        Dim r As Integer = dgv_data.Rows.Count
        Dim t As Integer = 0


        While t < r
            ' Only the exact text "Backup failed" counts as a failure; any other status, including
            ' an empty one, is coloured green.
            If dgv_data.Item(2, t).Value = "Backup failed" Then
                dgv_data.Rows(t).Cells(2).Style.ForeColor = Color.LightSalmon
            Else
                dgv_data.Rows(t).Cells(2).Style.ForeColor = Color.Green
            End If
            t = t + 1
        End While
        Dim o1 As System.ComponentModel.ListSortDirection = System.ComponentModel.ListSortDirection.Descending

        'previous line is the syntax to specify Descending sort order

        dgv_data.Sort(dgv_data.Columns("Start"), o1)

        If dgv_data.Rows.Count > 0 Then
            ' Copying ForeColor into SelectionForeColor keeps the status colour visible on the
            ' highlighted row; column 0 keeps the default selection colour.
            Dim aktuellecell As Integer = dgv_data.CurrentRow.Index
            dgv_data.Rows(aktuellecell).Cells(1).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(1).Style.ForeColor
            dgv_data.Rows(aktuellecell).Cells(2).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(2).Style.ForeColor
            dgv_data.Rows(aktuellecell).Cells(3).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(3).Style.ForeColor
            dgv_data.Rows(aktuellecell).Cells(4).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(4).Style.ForeColor
            dgv_data.Rows(aktuellecell).Cells(5).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(5).Style.ForeColor
        End If
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        ' Form1's grid is reloaded only if a toggle wrote to the database, which saves a needless
        ' reload.
        If change = True Then
            Form1.DGV_einlesen()
        End If

        Me.Close()
    End Sub

    Private Sub bt_sensor_delete_Click(sender As Object, e As EventArgs) Handles bt_sensor_delete.Click

        Dim DBE As New CL_DB_Backup
        DBE.Sensor_Loeschen(Backup_ID)
        MsgBox("sensor successfully deleted")
        ' Deletion always changes Form1's list, so it is reloaded without checking change, and
        ' this form closes because its sensor is gone.
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_mail_aktiv_Click(sender As Object, e As EventArgs) Handles bt_mail_aktiv.Click

        Dim DBE As New CL_DB_Backup
        ' Flips the stored flag between 1 and 0.
        If DBE.Mail_aktiv(Backup_ID) = True Then
            DBE.Mail_Aktiv_Update(Backup_ID, 0)
        Else
            DBE.Mail_Aktiv_Update(Backup_ID, 1)
        End If
        ' The caption comes from a fresh read, not from the value just written, so it shows what
        ' the database actually holds.
        If DBE.Mail_aktiv(Backup_ID) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If
        change = True
    End Sub

    Private Sub dgv_data_SelectionChanged(sender As Object, e As EventArgs) Handles dgv_data.SelectionChanged
        ' CurrentRow is Nothing while the grid is empty or being cleared, and reading its Index
        ' would then throw.
        If dgv_data.CurrentRow Is Nothing Then Exit Sub
        Dim aktuellecell As Integer = dgv_data.CurrentRow.Index
        dgv_data.Rows(aktuellecell).Cells(1).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(1).Style.ForeColor
        dgv_data.Rows(aktuellecell).Cells(2).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(2).Style.ForeColor
        dgv_data.Rows(aktuellecell).Cells(3).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(3).Style.ForeColor
        dgv_data.Rows(aktuellecell).Cells(4).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(4).Style.ForeColor
        dgv_data.Rows(aktuellecell).Cells(5).Style.SelectionForeColor = dgv_data.Rows(aktuellecell).Cells(5).Style.ForeColor


    End Sub

    Private Sub bt_settings_Click(sender As Object, e As EventArgs) Handles bt_settings.Click

        ' Both values are set on the default form instance before Show, so they are in place when
        ' the settings form opens.
        FR_Settings_Backup.Sensor_ID = Backup_ID
        FR_Settings_Backup.sensor = "backup"
        FR_Settings_Backup.Show()
    End Sub

    Private Sub FR_Analyse_Backup_Load_1(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Backup As New CL_Backup
        Dim i As Integer = 0
        Dim DB_backup As New CL_DB_Backup

        Sortierung_Start = 1
        Sortierung_End = 2
        Sortierung_Mail = 2
        ' Fills DGV_Daten and DGV_Counter, which the loop below reads; Clear drops any rows left
        ' from an earlier load.
        Backup.Daten_aktualisieren(1, 1)
        dgv_data.Rows.Clear()


        While i < Backup.DGV_Counter
            dgv_data.Rows.Add(Backup.DGV_Daten(i, 0), CDate(Backup.DGV_Daten(i, 1)), Backup.DGV_Daten(i, 2), CDate(Backup.DGV_Daten(i, 3)), CDate(Backup.DGV_Daten(i, 4)), Backup.DGV_Daten(i, 5))
            i = i + 1


        End While
        dgv_data.GridColor = Color.WhiteSmoke
        If DB_backup.Mail_aktiv(CStr(Backup_ID)) = True Then
            bt_mail_aktiv.Text = "Disable Mail Notification"
        Else
            bt_mail_aktiv.Text = "Enable Mail Notification"
        End If
        If DB_backup.Sensor_Status_aktiv(CStr(Backup_ID)) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"

        End If

        dgv_markierungen()
    End Sub

    Private Sub bt_sensor_aktiv_Click(sender As Object, e As EventArgs) Handles bt_sensor_aktiv.Click
        Dim db As New CL_DB_Backup
        ' Same toggle-then-reread pattern as the mail button, applied to the sensor's active
        ' status.
        If db.Sensor_Status_aktiv(Backup_ID) = True Then
            db.Sensor_Aktiv_Status_Update(Backup_ID, 0)

        Else
            db.Sensor_Aktiv_Status_Update(Backup_ID, 1)
        End If
        If db.Sensor_Status_aktiv(Backup_ID) = True Then
            bt_sensor_aktiv.Text = "Disable Sensor"
        Else
            bt_sensor_aktiv.Text = "Enable Sensor"

        End If
        ' Marks the data as changed so that closing refreshes Form1.
        change = True
    End Sub
End Class
