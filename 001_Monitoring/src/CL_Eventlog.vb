' Reads Windows event log data through PowerShell and the EventLogReader API, and matches it
' against the sensor definitions loaded by CL_DB_Events. Event_Logs_Auslesen_Main and
' Event_Logs_Auslesen_All fill the shared EventLogs buffer and EventLogs_Counter with log names,
' both through PS_Befehl. events_aktualisieren_aktiv walks every sensor row and passes its filters
' to Ereignisse_auslesen, which stores fresh matching records through CL_DB_Events.
' events_auslesen_aktiv then reads the stored active events for each sensor, sends a templated
' mail for each one and highlights the sensor's row in Form1.dgv_sensor. Message_aus_Log parses
' wevtutil text output to find the message of one event by ID, date and time.
Imports System.Collections.ObjectModel
Imports System.Diagnostics.Eventing.Reader
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System.Text

Public Class CL_Eventlog
    ''' <summary>
    ''' The upper bound is 100000, so there are 100001 slots, but the loaders clear only indices 0
    ''' to 99999; after a load, only entries below EventLogs_Counter are meaningful.
    ''' </summary>
    Public EventLogs(100000) As String
    Public EventLogs_Counter As Int32
    Public Sub Event_Logs_Auslesen_Main()
        Dim eventlogs_string As String
        Dim eventlogs_array() As String
        Dim lauf As Int32 = 0
        Dim write As Integer = 0
        ' Format-Table output passed through Out-String in PS_Befehl comes back as one text block
        ' with table header lines, which the loop below skips.
        eventlogs_string = PS_Befehl("Get-EventLog -List | ft -Property Log")
        ' The buffer is shared by both loaders, so names left from an earlier, longer load are
        ' blanked first.
        For lauf = 0 To 99999
            EventLogs(lauf) = ""
        Next
        lauf = 0
        eventlogs_array = Split(eventlogs_string, vbCrLf)
        For lauf = 0 To eventlogs_array.Length - 1
            If eventlogs_array(lauf) <> "" Then
                ' Split indices 0 to 2 are skipped as the table header (leading blank line, the
                ' "Log" title and its underline); blank lines are dropped anyway, but they still
                ' advance the index.
                If lauf > 2 Then
                    ' Removing every double space strips the table padding, and the check below
                    ' trims what remains, e.g. "System   " becomes "System " and then "System"; a
                    ' name with two inner spaces in a row would lose them too.
                    eventlogs_array(lauf) = Replace(eventlogs_array(lauf), "  ", "")
                    If Right(eventlogs_array(lauf), 1) = " " Then
                        eventlogs_array(lauf) = eventlogs_array(lauf).TrimEnd(" ")
                    End If
                    EventLogs(write) = eventlogs_array(lauf)
                    write += 1
                End If
            End If
        Next
        ' write counts only the kept lines, so it is the number of valid names from index 0.
        EventLogs_Counter = write
    End Sub
    Public Sub Event_Logs_Auslesen_All()
        Dim eventlogs_string As String
        Dim eventlogs_array() As String
        Dim lauf As Int32 = 0
        Dim write As Integer = 0
        ' wevtutil el prints one log name per line with no header, so unlike the Main variant no
        ' leading lines are skipped.
        eventlogs_string = PS_Befehl("wevtutil el")
        For lauf = 0 To 99999
            EventLogs(lauf) = ""
        Next
        lauf = 0
        eventlogs_array = Split(eventlogs_string, vbCrLf)
        For lauf = 0 To eventlogs_array.Length - 1
            If eventlogs_array(lauf) <> "" Then
                    eventlogs_array(lauf) = Replace(eventlogs_array(lauf), "  ", "")
                    If Right(eventlogs_array(lauf), 1) = " " Then
                        eventlogs_array(lauf) = eventlogs_array(lauf).TrimEnd(" ")
                    End If
                    EventLogs(write) = eventlogs_array(lauf)
                    write += 1
            End If
        Next
        EventLogs_Counter = write
    End Sub

    ''' <summary>
    ''' For each sensor loaded by Sensor_Events_auslesen, turns its flags into filter values for
    ''' Ereignisse_auslesen: a 1 in column 7 means any source ("all"), otherwise column 6 is the
    ''' source text; columns 9 and 8 work the same way for the event ID.
    ''' </summary>
    Public Sub events_aktualisieren_aktiv()
        Dim db_events_class As New CL_DB_Events
        Dim lauf As Integer = 0
        Dim event_source As String = ""
        Dim event_id As String = ""
        db_events_class.Sensor_Events_auslesen()
        While lauf < db_events_class.Event_Counter
            If db_events_class.Events(lauf, 7) = 1 Then
                event_source = "all"
            Else
                event_source = db_events_class.Events(lauf, 6)
            End If
            If db_events_class.Events(lauf, 9) = 1 Then
                event_id = "all"
            Else
                event_id = db_events_class.Events(lauf, 8)
            End If
            ' Argument mapping: column 10 is the mail flag, 1 the log name, 0 the sensor ID, and 2
            ' to 5 the error, critical, warning and info level flags.
            Ereignisse_auslesen(db_events_class.Events(lauf, 10), db_events_class.Events(lauf, 1), db_events_class.Events(lauf, 0), event_source, event_id, db_events_class.Events(lauf, 2), db_events_class.Events(lauf, 3), db_events_class.Events(lauf, 4), db_events_class.Events(lauf, 5))
            lauf += 1
        End While

    End Sub
    ''' <summary>
    ''' For each sensor, loads its active events and last event, sends one mail per active event,
    ''' and colours the matching grid row when a last event exists.
    ''' </summary>
    Public Sub events_auslesen_aktiv()
        Dim db_events_class As New CL_DB_Events
        Dim lauf As Integer = 0
        Dim dgv_count As Integer = Form1.dgv_sensor.Rows.Count
        Dim lauf_dgv As Integer = 0
        Dim Aktualisierung As String = ""
        Dim last_event_data As String = ""
        Dim Update_row As Boolean = False
        Dim Mail_send As New CL_Mail
        Dim Mail_body As String = ""
        db_events_class.Sensor_Events_auslesen()
        Dim lauf_dgv_2 As Integer = 0
        While lauf < db_events_class.Event_Counter
            ' These calls refill Events_aktiv, Event_Counter_Aktiv and Events_Last for the current
            ' sensor, and the loops below read only those results.
            db_events_class.Sensor_aktiv_Events_auslesen(db_events_class.Events(lauf, 0))
            db_events_class.Sensor_aktiv_Events_auslesen_Last(db_events_class.Events(lauf, 0))
            lauf_dgv = 0
            lauf_dgv_2 = 0
            While lauf_dgv < dgv_count
                ' A grid row belongs to the sensor when column 0 holds "event" plus the sensor ID,
                ' e.g. sensor 12 gives "event12".
                If Form1.dgv_sensor(0, lauf_dgv).Value = "event" & db_events_class.Events(lauf, 0) Then

                    ' lauf_dgv_2 is reset once per sensor, not per grid row, so the active events
                    ' are processed on the first matching row.
                    While lauf_dgv_2 < db_events_class.Event_Counter_Aktiv
                        Dim db_settings As New CL_DB_Settings
                        Dim mail_subject As String = ""
                        ' Settings are read on every pass so their event subject and body can
                        ' serve as defaults when the sensor has none of its own.
                        db_settings.Mail_subject_auslesen()
                        db_settings.Mail_body_auslesen()
                        mail_subject = db_events_class.Get_Mail_Subject(db_events_class.Events(lauf, 0))
                        Mail_body = db_events_class.Get_Mail_Body(db_events_class.Events(lauf, 0))
                        If mail_subject = "" Then
                            mail_subject = db_settings.mail_subject_event
                        End If
                        If Mail_body = "" Then
                            Mail_body = db_settings.mail_body_event
                        End If
                        ' Placeholders take columns of the current active event: 7 time, 5 ID, 3
                        ' log, 4 source, 6 details, 8 category; subject and body use the same
                        ' mapping.
                        Mail_body = Replace(Mail_body, "$computername", My.Computer.Name)
                        Mail_body = Replace(Mail_body, "$eventtime", db_events_class.Events_aktiv(lauf_dgv_2, 7))
                        Mail_body = Replace(Mail_body, "$eventid", db_events_class.Events_aktiv(lauf_dgv_2, 5))
                        Mail_body = Replace(Mail_body, "$eventprotocol", db_events_class.Events_aktiv(lauf_dgv_2, 3))
                        Mail_body = Replace(Mail_body, "$eventsource", db_events_class.Events_aktiv(lauf_dgv_2, 4))
                        Mail_body = Replace(Mail_body, "$eventdetails", db_events_class.Events_aktiv(lauf_dgv_2, 6))
                        Mail_body = Replace(Mail_body, "$eventcategory", db_events_class.Events_aktiv(lauf_dgv_2, 8))
                        mail_subject = Replace(mail_subject, "$computername", My.Computer.Name)
                        mail_subject = Replace(mail_subject, "$eventtime", db_events_class.Events_aktiv(lauf_dgv_2, 7))
                        mail_subject = Replace(mail_subject, "$eventid", db_events_class.Events_aktiv(lauf_dgv_2, 5))
                        mail_subject = Replace(mail_subject, "$eventprotocol", db_events_class.Events_aktiv(lauf_dgv_2, 3))
                        mail_subject = Replace(mail_subject, "$eventsource", db_events_class.Events_aktiv(lauf_dgv_2, 4))
                        mail_subject = Replace(mail_subject, "$eventdetails", db_events_class.Events_aktiv(lauf_dgv_2, 6))
                        mail_subject = Replace(mail_subject, "$eventcategory", db_events_class.Events_aktiv(lauf_dgv_2, 8))
                        ' Mail goes out only when the sensor's mail flag is set; Get_All_Mail_To
                        ' fills MailTo and MailTo_Counter just before the send.
                        If db_events_class.Mail_aktiv(db_events_class.Events(lauf, 0)) = True Then
                            db_events_class.Get_All_Mail_To(db_events_class.Events(lauf, 0))
                            Mail_send.SMTP_Mail_Send(mail_subject, Mail_body, "", True, db_events_class.MailTo, db_events_class.MailTo_Counter)
                        End If
                        ' Called with column 2 of the active event whether or not a mail was sent.
                        db_events_class.Mail_Send_Update(db_events_class.Events_aktiv(lauf_dgv_2, 2))
                        lauf_dgv_2 += 1
                    End While

                    ' An empty column 5 of Events_Last leaves the row's colours and values
                    ' unchanged.
                    Aktualisierung = db_events_class.Events_Last(5)
                    last_event_data = db_events_class.Events_Last(6)
                    If Aktualisierung <> "" Then
                    Form1.dgv_sensor.Rows(lauf_dgv).Cells.Item(5).Style.ForeColor = Color.Red
                    Form1.dgv_sensor.Rows(lauf_dgv).Cells.Item(8).Style.ForeColor = Color.Red
                    Form1.dgv_sensor.Rows(lauf_dgv).Cells.Item(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                    Form1.dgv_sensor(8, lauf_dgv).Value = "Last Event: " & Aktualisierung
                    Form1.dgv_sensor(5, lauf_dgv).Value = Aktualisierung
                    Form1.dgv_sensor(7, lauf_dgv).Value = db_events_class.Events_Last(7)
                    End If
                End If
                lauf_dgv += 1
            End While
            lauf += 1
        End While
    End Sub
    ''' <summary>
    ''' Reads the named log newest first, examines at most 100 records, and stores through
    ''' Event_erstellen only those whose record ID is not yet known, that pass the source, ID and
    ''' level filters, and that were created within the last minute.
    ''' </summary>
    Public Sub Ereignisse_auslesen(ByVal Mail_aktiv As Boolean, ByVal Eventlog As String, ByVal SensorID As String, ByVal source As String, ByVal eventID As String, ByVal Level_Error As Boolean, ByVal Level_Critical As Boolean, ByVal Level_Warning As Boolean, ByVal Level_Info As Boolean)
        Dim eventlog_kurz As String = Eventlog
        Dim db_event As New CL_DB_Events

        Dim elogQuery As New EventLogQuery(eventlog_kurz, PathType.LogName)
        Dim line As String = ""

        Dim elogReader As EventLogReader
        Dim record As EventRecord

        Dim add_event As Boolean = False
        Dim add_event_id As Boolean = False
        Dim add_event_source As Boolean = False
        Try
            ' ReverseDirection makes ReadEvent return the newest records first, so the 100-record
            ' cap covers the latest entries.
            elogQuery.ReverseDirection = True
            elogReader = New EventLogReader(elogQuery)
        Catch ex As EventLogNotFoundException
            Exit Sub
        End Try
        Dim CountLine As Integer
        Dim CountWrite As Integer
        Dim test As String = ""
        Dim Time_ub_Hours As String = ""
        Dim Time_ub_Minutes As String = ""

        record = elogReader.ReadEvent

        CountLine = 0
        CountWrite = 0
        ' CountWrite grows for every record read, stored or not, so a busy log with more than 100
        ' newer entries hides older ones from this call.
        While record IsNot Nothing And CountWrite < 100
            If record.RecordId.ToString <> "" Then
                If Not db_event.ID_vorhanden(record.RecordId.ToString) Then
                    add_event = False
                    add_event_id = False
                    add_event_source = False
                    ' The source test is a substring match on ProviderName, e.g. "Kernel" matches
                    ' "Microsoft-Windows-Kernel-Power"; "all" accepts every provider.
                    If record.ProviderName.Contains(source) Then
                        add_event_source = True
                    End If
                    If source = "all" Then
                        add_event_source = True
                    End If
                    ' A numeric eventID must equal record.Id; any non-numeric text other than
                    ' "all" lets no record pass.
                    If IsNumeric(eventID) Then
                        If eventID = record.Id Then
                            add_event_id = True
                        End If
                    End If
                    If eventID = "all" Then
                        add_event_id = True
                    End If
                    ' Windows event levels are 1 critical, 2 error, 3 warning and 4 information; a
                    ' record passes if any enabled flag matches its level, so levels 0 and 5 never
                    ' pass.
                    If Level_Error = True Then
                        If record.Level = 2 Then
                            add_event = True
                        End If
                    End If
                    If Level_Critical = True Then
                        If record.Level = 1 Then
                            add_event = True
                        End If
                    End If
                    If Level_Warning = True Then
                        If record.Level = 3 Then
                            add_event = True
                        End If
                    End If
                    If Level_Info = True Then
                        If record.Level = 4 Then
                            add_event = True
                        End If
                    End If
                    If add_event = True And add_event_id = True And add_event_source = True Then
                        line = ""
                        ' Only records created in the last minute are stored, and the message text
                        ' passed is always empty.
                        If record.TimeCreated > Date.Now.AddMinutes(-1) Then
                            db_event.Event_erstellen(SensorID, Eventlog, record.RecordId.ToString, record.ProviderName, record.TimeCreated.Value, record.Id.ToString, line, record.Level.Value)
                        End If
                    End If
                End If
            End If
            CountWrite += 1

            ' Each record is disposed before the next read so handles do not pile up across the
            ' 100 reads.
            record.Dispose()
            record = elogReader.ReadEvent
        End While
        If record IsNot Nothing Then record.Dispose()
        elogReader.Dispose()
    End Sub
    ''' <summary>
    ''' Matches the EventLogWatcher.EventRecordWritten handler signature and shows the new record's
    ''' XML in a message box.
    ''' </summary>
    Public Sub watcher_EventRecordWritten(ByVal sender As Object, ByVal e As System.Diagnostics.Eventing.Reader.EventRecordWrittenEventArgs)
        MsgBox(e.EventRecord.ToXml)
    End Sub

    ''' <summary>
    ''' Splits on "&gt;" and returns the text after a bare "&lt;Data" tag, e.g.
    ''' "&lt;Data&gt;Text&lt;/Data&gt;" yields the pieces "&lt;Data" and "Text&lt;/Data", giving
    ''' "Text"; a Data tag with attributes does not match, the last match wins and no match returns
    ''' "".
    ''' </summary>
    Public Function Message_aus_XML(ByVal XML As String) As String
        Dim Xml_array() As String
        Dim lauf As Integer = 0
        Dim message As String = ""
        Xml_array = Split(XML, ">")
        While lauf < Xml_array.Length
            If Xml_array(lauf) = "<Data" Then
                message = Xml_array(lauf + 1)
                message = Replace(message, "</Data", "")
            End If
            lauf += 1
        End While
        Return message
    End Function
    Public Function Message_aus_Log(ByVal EventID As String, ByVal Datum As String, ByVal Zeit As String, ByVal Logname As String) As String
        Dim ps_string As String
        Dim Eventlogs(10000, 100) As String
        Dim writeline As Integer = 0
        Dim writecol As Integer = 0
        Dim Write_event As Boolean = False
        Dim Write_Event_ID As Boolean = False
        Dim Event_date As String = ""
        Dim Event_time As String = ""
        Dim Time_diff As Double = 0
        Dim current_zone As TimeZoneInfo
        Dim utc_offset As TimeSpan
        Dim Sommerzeit As Integer = 0
        Dim Utc_prefix As String
        Dim Utc_value As String
        Message_aus_Log = ""
        current_zone = TimeZoneInfo.Local
        ' BaseUtcOffset leaves out daylight saving, so Sommerzeit adds 60 minutes while the
        ' current time is in daylight time.
        utc_offset = current_zone.BaseUtcOffset
        Time_diff = 0
        If utc_offset.TotalMinutes >= 0 Then
            Utc_prefix = "+"
        Else
            Utc_prefix = ""
        End If
        Utc_value = String.Format("{0}{1:00}:{2:00}", Utc_prefix, utc_offset.Hours, utc_offset.Minutes)
        If TimeZoneInfo.Local.IsDaylightSavingTime(Now()) Then
            Sommerzeit = 60
        End If
        ' Single quotes are doubled to stay inside PowerShell single-quoted strings; /rd:true
        ' reads newest first, /c:10 caps the count and /f:text gives the labelled text layout
        ' parsed below.
        ps_string = PS_Befehl("wevtutil qe '" & Replace(Logname, "'", "''") & "' '/q:*[System[(EventID=" & Replace(EventID, "'", "''") & ")]]' /rd:true /c:10 /f:text")
        ps_string = Replace(ps_string, vbLf, "")
        Dim strings() As String = ps_string.Split(vbCrLf)

        For Each s As String In strings
            Time_diff += 1
            ' Lines of four characters or fewer, including empty ones, do not count as block
            ' lines.
            If s.Length > 4 Then
                If Left(s, 6) = "Event[" Then
                    writecol = 0
                    writeline += 1
                    Eventlogs(writeline - 1, writecol) = s
                    Write_event = False
                    Write_Event_ID = False
                Else
                    writecol += 1
                    ' The date is compared both as printed and shifted back by offset plus
                    ' daylight minutes, so either form of Datum and Zeit matches; with +01:00 in
                    ' summer, 14:00:00 is also tried as 12:00:00.
                    If writecol = 3 Then
                        s = Replace(s, " Date: ", "")
                        Event_date = CDate(s).ToShortDateString
                        Event_time = CDate(s).ToLongTimeString
                        If Event_date = Datum And Event_time = Zeit Then
                            Write_event = True
                        End If
                        Event_date = CDate(s).AddMinutes((utc_offset.TotalMinutes + Sommerzeit) * -1).ToShortDateString
                        Event_time = CDate(s).AddMinutes((utc_offset.TotalMinutes + Sommerzeit) * -1).ToLongTimeString
                        If Event_date = Datum And Event_time = Zeit Then
                            Write_event = True
                        End If
                    End If
                    If writecol = 4 Then
                        ' Strips the label, bracket, colons and spaces to leave the bare number,
                        ' e.g. "Event ID: 4624" becomes "4624".
                        s = Replace(s, "Event ID", "")
                        s = Replace(s, "]", "")
                        s = Replace(s, ":", "")
                        s = Replace(s, " ", "")
                        If EventID = s Then
                            Write_Event_ID = True
                        End If

                    End If
                    ' When several blocks match, the last one read sets the result.
                    If writecol = 13 Then
                        If Write_event = True And Write_Event_ID = True Then
                            Message_aus_Log = s
                        End If
                    End If
                    ' Columns beyond the array's second bound of 100 are not stored.
                    If writecol <= Eventlogs.GetUpperBound(1) Then Eventlogs(writeline - 1, writecol) = s
                End If
            End If
        Next

    End Function
    ''' <summary>
    ''' Opens a new runspace for each call, runs the script followed by Out-String so the output
    ''' arrives as formatted text, and joins each result object with a line break.
    ''' </summary>
    Public Function PS_Befehl(ByVal Befehl As String) As String
        Dim Runspace As Runspace
        Dim Pipeline As Pipeline
        Dim PS_Ergebnis As Collection(Of PSObject)
        Runspace = RunspaceFactory.CreateRunspace()
        Runspace.Open()
        Pipeline = Runspace.CreatePipeline()

        Pipeline.Commands.AddScript(Befehl)
        Pipeline.Commands.Add("Out-String")
        PS_Ergebnis = Pipeline.Invoke()
        Runspace.Close()
        Dim PS_Ausgabe As StringBuilder = New StringBuilder
        For Each Eintrag In PS_Ergebnis
            PS_Ausgabe.AppendLine(Eintrag.ToString)
        Next
        PS_Befehl = PS_Ausgabe.ToString
    End Function
End Class
