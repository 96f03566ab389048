''' <summary>
''' Lists event logs from CL_Eventlog in a grid bound to a two-column table and lets the user pick
''' one. A checkbox switches between the main set and the full set, and a text box filters rows by
''' the first column. The chosen value is passed to FR_Settings_Events, which is then opened. The
''' Load handler must add the columns before the first fill.
''' </summary>
Public Class FR_EventLog
    Public ds_sensors As New DataTable

    Private Sub FR_EventLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim log As New CL_Eventlog


        ds_sensors.Columns.Add("Event_Log")
        ds_sensors.Columns.Add("event_name")

        show_main_categories()
        dgv_events.GridColor = Color.WhiteSmoke

    End Sub

    Private Sub show_main_categories()
        Dim row As Integer = 0

        Dim log As New CL_Eventlog
        log.Event_Logs_Auslesen_Main()

        ds_sensors.Clear()
        ds_sensors.Clear()
        ' Copies entries 0 to EventLogs_Counter - 1. A count of zero leaves the table empty.
        While row < log.EventLogs_Counter

            ds_sensors.Rows.Add(log.EventLogs(row))

            row += 1
        End While

        dgv_events.DataSource = ds_sensors
        dgv_events.Columns(0).MinimumWidth = 890
        ' The second column is kept in the table but hidden, so only Event_Log is shown.
        dgv_events.Columns(1).Visible = False

        dgv_events.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub
    Private Sub show_all_categories()
        Dim row As Integer = 0

        Dim log As New CL_Eventlog
        log.Event_Logs_Auslesen_All()

        ds_sensors.Clear()
        ds_sensors.Clear()
        While row < log.EventLogs_Counter

            ds_sensors.Rows.Add(log.EventLogs(row))

            row += 1
        End While

        dgv_events.DataSource = ds_sensors
        dgv_events.Columns(0).MinimumWidth = 890
        dgv_events.Columns(1).Visible = False

        dgv_events.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub bt_next_Click_1(sender As Object, e As EventArgs) Handles bt_next.Click
        ' With no current row the click does nothing, which avoids reading a missing index.
        If dgv_events.CurrentRow Is Nothing Then Return
        Dim selectedRowIndex As Integer = dgv_events.CurrentRow.Index

        ' Column 0 is Event_Log, so the visible value is what gets passed on.
        FR_Settings_Events.Eventlog = CStr(dgv_events.Item(0, selectedRowIndex).Value)
        FR_Settings_Events.lb_eventlog.Text = CStr(dgv_events.Item(0, selectedRowIndex).Value)

        FR_Settings_Events.Show()
        Me.Close()

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Sensros.Show()
        Me.Close()

    End Sub


    Private Sub tb_filter_TextChanged(sender As Object, e As EventArgs) Handles tb_filter.TextChanged
        Dim expr As String = ""

        ' While the placeholder "filter" is shown, the grid keeps its current source. Otherwise a
        ' DataView over the same table replaces it. Empty text gives "like '%%'", which matches
        ' every row.
        If tb_filter.Text = "filter" Then

        Else
            Dim dv As New DataView(ds_sensors)
            expr = "Event_Log like '%" & EscapeLikeValue(tb_filter.Text) & "%' "
            dv.RowFilter = expr

            dgv_events.DataSource = dv

        End If
    End Sub

    ''' <summary>
    ''' Doubles quotes so the literal stays closed, and brackets wildcards so they match literally,
    ''' e.g. "50%" becomes "50[%]".
    ''' </summary>
    Private Function EscapeLikeValue(value As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In value
            Select Case c
                Case "'"c
                    sb.Append("''")
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function


    Private Sub tb_inactive_CheckedChanged(sender As Object, e As EventArgs) Handles tb_inactive.CheckedChanged
        If tb_inactive.Checked = False Then
            Label2.Text = "Show All Categories"
            show_main_categories()
        Else
            Label2.Text = "Show Main Categories"
            show_all_categories()
        End If

        ' Clearing the filter fires TextChanged with empty text, which rebinds a view showing all
        ' the reloaded rows.
        tb_filter.Text = ""
    End Sub

    Private Sub tb_filter_Click(sender As Object, e As EventArgs) Handles tb_filter.Click
        If tb_filter.Text = "filter" Then tb_filter.Text = ""
    End Sub
End Class
