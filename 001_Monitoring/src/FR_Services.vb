Imports System.ComponentModel

Public Class FR_Services
    ''' <summary>
    ''' Fills the grid from CL_Services. Every row starts unselected, so the selected-services list
    ''' is empty when the form opens.
    ''' </summary>
    Private Sub FR_Services_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Beim Aufruf der Formel werden die Standard Services in die Datagridview eingelesen und dargestellt. Eventuell bereits vorher gewählte Dienste werden aufgespürt.
        Dim f_services As New CL_Services
        Dim zaehler As Integer = 0
        Dim status As String = "running"
        f_services.Services_auslesen()
        dgv_services.Rows.Clear()
        While zaehler < f_services.Services_Counter
            ' The check is made with the Services(zaehler, 1) value, which is also stored in the
            ' hidden sc_name column. The Services(zaehler, 0) value is only shown in the Service
            ' column.
            If f_services.Dienst_pruefen(f_services.Services(zaehler, 1)) = True Then
                status = "running"
            Else
                status = "stopped"
            End If
            ' The cell order must be Service, Status, Selected, sc_name. Every other method in
            ' this form reads these cells by position 0 to 3.
            dgv_services.Rows.Add(f_services.Services(zaehler, 0), status, "", f_services.Services(zaehler, 1))
            zaehler = zaehler + 1
        End While

        dgv_markierungen()

        dgv_services.GridColor = Color.WhiteSmoke

        Dim abfolge As ListSortDirection = ListSortDirection.Ascending
        ' Sorting comes after colouring. The cell styles stay with their rows when the rows are
        ' reordered.
        dgv_services.Sort(dgv_services.Columns("Service"), abfolge)

    End Sub

    ''' <summary>
    ''' Reapplies the colours for every row, then rebuilds the selected list. Call it after any
    ''' change to the Selected column.
    ''' </summary>
    Private Sub dgv_markierungen()
        ' Die Funktion geht die Tabelle mit den Services Schritt für Schritt durch und färbt einen gestoppten Dienst in 
        ' eine andere Farbe als einen laufenden Dienst. Weiterhin wird durch die Farbe, fett gedruckt und andere Farbe
        ' angezeigt, welche Dienste für den Remoterechner bisher ausgewählt wurden.
        Dim service_nummer As Integer = dgv_services.Rows.Count
        ' AllowUserToAddRows is False, so Rows.Count holds only real service rows and has no empty
        ' new-row entry.
        Dim zaehler As Integer = 0


        While zaehler < service_nummer
            ' This relies on the exact text "stopped" that the load step writes.
            If dgv_services.Item(1, zaehler).Value = "stopped" Then
                dgv_services.Rows(zaehler).Cells(1).Style.ForeColor = Color.Salmon
            Else
                dgv_services.Rows(zaehler).Cells(1).Style.ForeColor = Color.Green
            End If
            ' "selected" is the only marker that bt_next_Click_1 and selected_services_list treat
            ' as chosen.
            If dgv_services.Item(2, zaehler).Value = "selected" Then
                dgv_services.Rows(zaehler).Cells(2).Style.ForeColor = Color.DarkRed
            Else
                dgv_services.Rows(zaehler).Cells(2).Style.ForeColor = Color.Black
            End If
            zaehler = zaehler + 1
        End While
        selected_services_list()

    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgv_services_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Die Funktion wird aufgerufen, wenn in der Tabelle auf einen Service geklickt wird. Zunächst wird geprüft, ob
        ' der markierte Service bereits ausgewählt wurde. Wenn er bereits ausgewählt wurde, wird er abgewählt, 
        ' ansonsten wird er ausgewählt.
        Dim i As Integer = dgv_services.CurrentRow.Index
        Dim s As String = ""
        ' A cell that was never set counts as unselected.
        If dgv_services.Item(2, i).Value = Nothing Then
            s = ""
        Else
            s = dgv_services.Item(2, i).Value.ToString
        End If

        ' Toggles the selection of the current row, not necessarily the row the event reports.
        If s = "" Then
            s = "selected"
        Else
            s = ""
        End If
        dgv_services.Item(2, i).Value = s
        dgv_markierungen()
    End Sub

    Private Sub dgv_services_CellClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub bt_next_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_next_Click_1(sender As Object, e As EventArgs) Handles bt_next.Click
        ' Hier wird die Auswahl der Dienste bestätigt und an die Tabelle übermittelt. Die Sensoren auf dem Remoterechner
        ' werden somit gestartet. Zum Schluss wird noch die Tabelle mit den Dienst Informationen ergänzt.
        Dim i_service_nummer As Integer = dgv_services.Rows.Count
        Dim i_zaehler As Integer = 0
        Dim DB_services As New CL_DB_Services
        Dim update_service As New CL_Services
        ' Only rows marked "selected" are saved, using the service name and the display name. If
        ' nothing is selected, nothing is written, but the overview still refreshes and the form
        ' closes.
        While i_zaehler < i_service_nummer
            If dgv_services.Item(2, i_zaehler).Value = "selected" Then
                DB_services.Sensor_Service_eintragen(dgv_services.Item(3, i_zaehler).Value, dgv_services.Item(0, i_zaehler).Value)
            End If
            i_zaehler = i_zaehler + 1
        End While
        ' The refresh runs after all writes, so the overview includes the new sensors.
        update_service.services_aktualisieren_aktiv()
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        ' Der Dialog wird geschlossen und das Sensor Dialogfeld wird wieder aufgerufen.
        FR_Sensros.Show()
        Me.Close()
    End Sub

    Private Sub dgv_services_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_services.CellDoubleClick
        ' Die Funktion wird aufgerufen, wenn in der Tabelle auf einen Service geklickt wird. Zunächst wird geprüft, ob
        ' der markierte Service bereits ausgewählt wurde. Wenn er bereits ausgewählt wurde, wird er abgewählt, 
        ' ansonsten wird er ausgewählt.
        Dim i As Integer = dgv_services.CurrentRow.Index
        Dim s As String = ""
        If dgv_services.Item(2, i).Value = Nothing Then
            s = ""
        Else
            s = dgv_services.Item(2, i).Value.ToString
        End If

        If s = "" Then
            s = "selected"
        Else
            s = ""
        End If
        dgv_services.Item(2, i).Value = s
        dgv_markierungen()
    End Sub

    Private Sub dgv_services_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Die Funktion wird aufgerufen, wenn in der Tabelle auf einen Service geklickt wird. Zunächst wird geprüft, ob
        ' der markierte Service bereits ausgewählt wurde. Wenn er bereits ausgewählt wurde, wird er abgewählt, 
        ' ansonsten wird er ausgewählt.
        Dim i As Integer = dgv_services.CurrentRow.Index
        Dim s As String = ""
        If dgv_services.Item(2, i).Value = Nothing Then
            s = ""
        Else
            s = dgv_services.Item(2, i).Value.ToString
        End If

        If s = "" Then
            s = "selected"
        Else
            s = ""
        End If
        dgv_services.Item(2, i).Value = s
        dgv_markierungen()
    End Sub

    ''' <summary>
    ''' Rebuilt from scratch each time, so it always mirrors column 2 in the current grid order.
    ''' </summary>
    Private Sub selected_services_list()
        Dim service_nummer As Integer = dgv_services.Rows.Count
        Dim zaehler As Integer = 0

        dgv_select.Rows.Clear()

        While zaehler < service_nummer
            If dgv_services.Item(2, zaehler).Value = "selected" Then
                dgv_select.Rows.Add(dgv_services.Item(0, zaehler).Value)
            End If
            zaehler = zaehler + 1
        End While

    End Sub

    Private Sub dgv_services_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_services.CellContentClick

    End Sub

    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        ' Die Funktion wird aufgerufen, wenn in der Tabelle auf einen Service geklickt wird. Zunächst wird geprüft, ob
        ' der markierte Service bereits ausgewählt wurde. Wenn er bereits ausgewählt wurde, wird er abgewählt, 
        ' ansonsten wird er ausgewählt.
        Dim i As Integer = dgv_services.CurrentRow.Index
        Dim s As String = ""
        If dgv_services.Item(2, i).Value = Nothing Then
            s = ""
        Else
            s = dgv_services.Item(2, i).Value.ToString
        End If

        ' Unlike double-click, Add only selects and never deselects.
        If s = "" Then
            s = "selected"
        End If
        dgv_services.Item(2, i).Value = s
        dgv_markierungen()
    End Sub

    Private Sub bt_remove_Click(sender As Object, e As EventArgs) Handles bt_remove.Click
        Dim i_zaehler As Integer = 0
        Dim s_wert As String = ""
        Dim i_anzahl As Integer = dgv_services.Rows.Count
        Dim i_rest As Integer = 0
        ' With an empty list there is no current row to read.
        If dgv_select.Rows.Count > 0 Then
            i_zaehler = dgv_select.CurrentRow.Index
            s_wert = dgv_select.Item(0, i_zaehler).Value
            While i_rest < i_anzahl
                ' Matching is by display name because that is all dgv_select holds. Every row with
                ' that name is cleared.
                If dgv_services.Item(0, i_rest).Value = s_wert Then
                    dgv_services.Item(2, i_rest).Value = ""
                    dgv_services.Rows(i_rest).Cells(2).Style.ForeColor = Color.Black
                End If
                i_rest = i_rest + 1
            End While
        End If
        selected_services_list()
        dgv_markierungen()
    End Sub
End Class
