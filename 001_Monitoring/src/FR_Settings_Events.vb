''' <summary>
''' Edits the filter settings of one event-log sensor. On load it fills the level, source and
''' event-ID controls from a CL_DB_Events row read by event_id. The next button checks those
''' controls and writes them back: it inserts a new sensor for Eventlog when event_id is 0, and
''' otherwise updates the row, reloads the main grid and redraws FR_Analyse_Events for today. The
''' mail button prepares FR_Settings_Sensor_Mail with this sensor's id and its placeholder list.
''' Callers must set event_id, and Eventlog for a new sensor, before the form loads.
''' </summary>
Public Class FR_Settings_Events
    ''' <summary>
    ''' Zero selects the insert path in bt_next_Click; any other value names the row used by load,
    ''' the update path, the interval update and the mail form.
    ''' </summary>
    Public event_id As Double
    ''' <summary>
    ''' Set by FR_EventLog when a new sensor is added for this log; event_id stays 0 then.
    ''' </summary>
    Public Eventlog As String
    Private Sub bt_back_Click(sender As Object, e As EventArgs) Handles bt_back.Click
        Close()
    End Sub
    Private Sub FR_Settings_Events_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim db As New CL_DB_Events

        ' Sensor_auslesen_one fills db.Events_One. Slots 2 to 5 map to the four level boxes, 7 and
        ' 9 map to cb_source and cb_events, and 6 and 8 map to the two text fields.
        db.Sensor_auslesen_one(event_id)

        ' Boxes are only ever ticked here and never cleared, so a stored value other than 1 leaves
        ' the box in its designer state; cb_all is not restored.
        If db.Events_One(2) = 1 Then
            cb_error.Checked = True
        End If
        If db.Events_One(3) = 1 Then
            cb_critical.Checked = True
        End If
        If db.Events_One(4) = 1 Then
            cb_warning.Checked = True
        End If
        If db.Events_One(5) = 1 Then
            cb_information.Checked = True
        End If
        If db.Events_One(7) = 1 Then
            cb_source.Checked = True
        End If
        If db.Events_One(9) = 1 Then
            cb_events.Checked = True
        End If
        tb_id.Text = db.Events_One(8)
        tb_source.Text = db.Events_One(6)
        tb_interval.Text = db.Get_Update_Interval(event_id) 'Updateinterval einlesen

    End Sub
    Private Sub bt_next_Click(sender As Object, e As EventArgs) Handles bt_next.Click
        Dim show_all As Integer = 0
        Dim show_error As Integer = 0
        Dim show_critical As Integer = 0
        Dim show_warning As Integer = 0
        Dim show_information As Integer = 0
        Dim show_source As Integer = 0
        Dim show_events As Integer = 0

        Dim source As String = tb_source.Text
        Dim eventid As String = tb_id.Text

        Dim db As New CL_DB_Events

        'Überprüfen welche Checkboxen angehakt sind
        If cb_all.Checked = True Then
            show_all = 1
            show_error = 1 : show_critical = 1 : show_warning = 1 : show_information = 1
        End If
        ' The checks below only ever set flags to 1, so while cb_all is ticked, unticking a single
        ' level has no effect.
        If cb_error.Checked = True Then
            show_error = 1
        End If
        If cb_critical.Checked = True Then
            show_critical = 1
        End If
        If cb_warning.Checked = True Then
            show_warning = 1
        End If
        If cb_information.Checked = True Then
            show_information = 1
        End If
        If cb_source.Checked = True Then
            show_source = 1
        End If
        If cb_events.Checked = True Then
            show_events = 1
        End If

        ' At least one of the four levels must be ticked; the "All" level box ticks all four.
        If show_error = 0 And show_critical = 0 And show_warning = 0 And show_information = 0 Then
            MsgBox("Please choose an event level")
            Return
        Else
            ' A source counts as given either through cb_source or through non-empty text. For
            ' example, with warning and cb_source ticked, tb_id empty and cb_events unticked, the
            ' handler stops at the event-ID message and saves nothing.
            If show_source = 0 And source = "" Then
                MsgBox("Please choose a source")
                Return
            Else
                If show_events = 0 And eventid = "" Then
                    MsgBox("Please choose an event ID")
                    Return
                Else
                    'in die DB schreiben
                    If event_id = 0 Then
                        ' This path returns straight away, so the interval text of a new sensor is
                        ' not written by this handler.
                        db.Sensor_Event_eintragen(Eventlog, show_error, show_critical, show_warning, show_information, source, show_source, eventid, show_events)
                        Form1.DGV_einlesen()
                        Close()
                        Return
                    End If
                    db.Sensor_Event_update(event_id, show_error, show_critical, show_warning, show_information, source, show_source, eventid, show_events)

                    'DGV refreshen
                    Form1.DGV_einlesen()

                    'Form aufrufen
                    FR_Analyse_Events.graphen24(Date.Today)
                    ' The lighter colour marks the one-day button as the active range, matching
                    ' the 24-hour graph just drawn.
                    FR_Analyse_Events.dtp_1day.Visible = True
                    FR_Analyse_Events.bt_refresh1.Visible = True
                    FR_Analyse_Events.bt_day1.BackColor = Color.FromArgb(179, 230, 251)
                    FR_Analyse_Events.bt_day7.BackColor = Color.FromArgb(3, 169, 243)
                    FR_Analyse_Events.bt_day30.BackColor = Color.FromArgb(3, 169, 243)
                    FR_Analyse_Events.bt_day100.BackColor = Color.FromArgb(3, 169, 243)
                    ' Close does not end this handler, so after an update, control continues into
                    ' the interval block below.
                    Close()
                End If
            End If
        End If

        ' This is checked only after the settings above were saved. A non-numeric entry is skipped
        ' without a message.
        If tb_interval.Text <> "" Then 'Interval updaten

            If IsNumeric(tb_interval.Text) Then
                ' CInt rounds fractional text, so "7.6" becomes 8 and "2.5" becomes 2.
                db.Interval_Update(event_id, CInt(tb_interval.Text))
                MsgBox("Update sucessful.")
                Close()
            End If
        End If
    End Sub
    Private Sub bt_mail_Click(sender As Object, e As EventArgs) Handles bt_mail.Click

        FR_Settings_Sensor_Mail.sensorname = "event"
        FR_Settings_Sensor_Mail.sensor_id = event_id

        ' Clearing first stops repeated clicks from stacking duplicate placeholder rows on the
        ' shared default instance.
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()

        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
        ' The sample time shown is Date.Now at the moment of the click.
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventtime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventid", "this will be replaced by the EventID -6000-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventprotocol", "this will be replaced by the name of the protocol -Application-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventsource", "this will be replaced by the name of the source -Micorsoft-Windows-Winlogon-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventcategory", "this will be replaced by the category of the event -Warning-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$eventdetails", "this will be replaced by the detailed infos of this event (if available) -More Detailed infos about the reason for this event-")
        FR_Settings_Sensor_Mail.Show()

    End Sub

End Class
