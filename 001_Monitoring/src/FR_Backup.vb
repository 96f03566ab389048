''' <summary>
''' Loads backup records from CL_Backup into dgv_data when the form opens, then colours each status
''' cell and sorts the rows so the latest start comes first. The add button registers a backup
''' sensor only if none is found, reloads Form1's grid and closes. The close button reopens
''' FR_Sensros.
''' </summary>
Public Class FR_Backup
    Public Sortierung_Start, Sortierung_End, Sortierung_Mail As Integer
    Private Sub FR_Backup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim DB As New CL_Backup
        Dim Counter As Integer = 0

        Sortierung_Start = 1
        Sortierung_End = 2
        Sortierung_Mail = 2

        DB.Daten_aktualisieren(1, 1)

        dgv_data.Rows.Clear()

        ' Copies DB.DGV_Counter rows, so a count of zero leaves the grid empty; columns 1, 3 and 4
        ' go through CDate, so a non-date value raises an error here.
        Do Until Counter >= DB.DGV_Counter
            dgv_data.Rows.Add(DB.DGV_Daten(Counter, 0), CDate(DB.DGV_Daten(Counter, 1)), DB.DGV_Daten(Counter, 2), CDate(DB.DGV_Daten(Counter, 3)), CDate(DB.DGV_Daten(Counter, 4)), DB.DGV_Daten(Counter, 5))
            Counter += 1
        Loop

        dgv_data.GridColor = Color.WhiteSmoke

        dgv_markierungen()

    End Sub
    Private Sub dgv_markierungen()

        Dim Counter As Integer

        Counter = dgv_data.Rows.Count
        Dim i As Integer = 0
        While i < Counter

            ' Only the exact text "Backup failed" turns salmon; any other status is shown green.
            If dgv_data(2, i).Value = "Backup failed" Then
                dgv_data.Rows(i).Cells(2).Style.ForeColor = Color.LightSalmon
            Else
                dgv_data.Rows(i).Cells(2).Style.ForeColor = Color.Green
            End If

            i = i + 1

        End While
        Dim direction As System.ComponentModel.ListSortDirection = System.ComponentModel.ListSortDirection.Descending
        dgv_data.Sort(dgv_data.Columns("Start"), direction)

    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub bt_add_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_add_Click_1(sender As Object, e As EventArgs) Handles bt_add.Click

        Dim DB_Check As New CL_DB_Backup

        DB_Check.Sensor_Backup_auslesen()
        ' A count above zero means the sensor is already registered, so nothing is inserted.
        If DB_Check.Backup_Counter > 0 Then
            MsgBox("Sensor already present.")
            Exit Sub

        End If
        DB_Check.Sensor_Backup_eintragen()

        ' Reloads Form1's grid before closing so the new sensor appears there.
        Form1.DGV_einlesen()
        Close()

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Sensros.Show()
        Me.Close()
    End Sub
End Class
