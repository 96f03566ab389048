' Reads the model, serial number and status of each local disk through wmic commands run in an
' in-process PowerShell runspace, and keeps them in the shared Smart table with Smart_Counter as
' its row count. smart_aktualisieren_aktiv rebuilds that table, then matches configured sensors to
' drives by serial number and passes each match's status to the database object.
' smart_auslesen_aktiv walks the configured sensors and finds each one's row in Form1.dgv_sensor.
' It colours and fills that row from the database state, saves a changed log entry and, for a
' non-OK status with mail enabled, sends a templated alert. Festplatten_daten_Auslesen must run
' before the Smart table is read.
Imports SnmpSharpNet
Imports System.Net.Mail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu
Imports System.Management
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System.Collections.ObjectModel

Public Class CL_Smart
    ''' <summary>
    ''' Number of drive rows filled in Smart by the latest Festplatten_daten_Auslesen; only the
    ''' model pass sets it.
    ''' </summary>
    Public Smart_Counter As Integer
    ''' <summary>
    ''' Drive table with one row per disk: column 0 is the model, 1 the serial number and 2 the
    ''' status. Each column comes from its own wmic listing, and the columns are paired only by
    ''' position.
    ''' </summary>
    Public Smart(100, 2) As String

    ''' <summary>
    ''' Grid rows are matched by a first cell holding "smart" followed by the sensor id, so a sensor
    ''' without such a row is skipped.
    ''' </summary>
    Public Sub smart_auslesen_aktiv()
        Dim db_smart As New CL_DB_Smart
        Dim zeile As Integer = 0
        ' The row count is taken once before the loops, so rows added to the grid during the run
        ' are not scanned.
        Dim anzahl As Integer = Form1.dgv_sensor.Rows.Count
        Dim znummer As Integer = 0
        Dim smart_status As String = ""
        Dim smart_logentry As String = ""
        Dim mailsend As Boolean = False
        Dim mail As New CL_Mail
        Dim mailbody As String = ""


        db_smart.Sensor_Smart_auslesen()

        While (zeile < db_smart.Smart_Counter)
            db_smart.Sensor_aktiv_SMART_auslesen(db_smart.Smart(zeile, 0))

            znummer = 0
            While (znummer < anzahl)

                If Form1.dgv_sensor.Item(0, znummer).Value = "smart" & db_smart.Smart(zeile, 0) Then
                    ' mailsend is reset for each matching row, so a mail decision never carries
                    ' over from an earlier sensor.
                    mailsend = False

                    ' Only sensors the database reports as active are updated; inactive ones keep
                    ' whatever the grid already shows.
                    If db_smart.aktiv_status = True Then
                        If db_smart.Smart_Aktiv(2) = "OK" Then
                            smart_status = "OK"
                            Form1.dgv_sensor.Rows(znummer).Cells(5).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(znummer).Cells(8).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(znummer).Cells(1).Style.BackColor = Color.LightGreen
                            smart_logentry = db_smart.Smart(zeile, 1) & " - Status is OK"
                        Else
                            smart_status = db_smart.Smart_Aktiv(2)
                            Form1.dgv_sensor.Rows(znummer).Cells(5).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(znummer).Cells(8).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(znummer).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            ' This is fixed text, and its "ALARM" is what the checks below use to
                            ' stop further updates.
                            smart_logentry = "ALARM - mail send - please reactivate after correcting the error"

                            mailsend = True


                        End If
                        ' A stored entry containing "ALARM" keeps the status column red even after
                        ' the drive reports OK again.
                        If db_smart.SMART_Status_Auslesen(db_smart.Smart(zeile, 0)).Contains("ALARM") Then
                            Form1.dgv_sensor.Rows(znummer).Cells(8).Style.ForeColor = Color.Red
                        End If
                        ' The log is written only when it changed and the stored entry holds no
                        ' alarm, so an alarm is saved and mailed once. Example: the stored entry
                        ' is "X - Status is OK" and the status turns non-OK. The alarm text is
                        ' saved and mail goes out. On the next run the stored text contains ALARM,
                        ' so nothing is written or sent.
                        If db_smart.SMART_Status_Auslesen(db_smart.Smart(zeile, 0)) <> smart_logentry And db_smart.SMART_Status_Auslesen(db_smart.Smart(zeile, 0)).Contains("ALARM") = False Then

                            db_smart.SMART_Status_Update(db_smart.Smart(zeile, 0), smart_logentry)

                            If mailsend = True Then
                                Dim db As New CL_DB_Settings
                                Dim mail_subject As String = ""
                                db.Mail_subject_auslesen()
                                db.Mail_body_auslesen()
                                mail_subject = db_smart.Get_Mail_Subject(CInt(db_smart.Smart(zeile, 0)))
                                mailbody = db_smart.Get_Mail_Body(CInt(db_smart.Smart(zeile, 0)))

                                ' Per-sensor subject and body take priority; the general SMART
                                ' templates from settings fill in whichever one is empty.
                                If mail_subject = "" Then
                                    mail_subject = db.mail_subject_smart
                                End If
                                If mailbody = "" Then
                                    mailbody = db.mail_body_smart
                                End If

                                ' Placeholders are replaced the same way in body and subject. For
                                ' example, "$smartmodel on $computername" with model "Disk A" on
                                ' host PC1 becomes "Disk A on PC1".
                                mailbody = Replace(mailbody, "$computername", My.Computer.Name)
                                mailbody = Replace(mailbody, "$smarttime", db_smart.Smart_Aktiv(3))
                                mailbody = Replace(mailbody, "$smartmodel", db_smart.Smart(zeile, 1))
                                mailbody = Replace(mailbody, "$smartserial", db_smart.Smart(zeile, 2))
                                mailbody = Replace(mailbody, "$smartstatus", smart_status)

                                mail_subject = Replace(mail_subject, "$computername", My.Computer.Name)
                                mail_subject = Replace(mail_subject, "$smarttime", db_smart.Smart_Aktiv(3))
                                mail_subject = Replace(mail_subject, "$smartmodel", db_smart.Smart(zeile, 1))
                                mail_subject = Replace(mail_subject, "$smartserial", db_smart.Smart(zeile, 2))
                                mail_subject = Replace(mail_subject, "$smartstatus", smart_status)

                                If db_smart.Mail_aktiv(db_smart.Smart(zeile, 0)) = True Then
                                    db_smart.Get_All_Mail_To(db_smart.Smart(zeile, 0))
                                    mail.SMTP_Mail_Send(mail_subject, mailbody, "", True, db_smart.MailTo, db_smart.MailTo_Counter)
                                End If
                            End If
                        End If


                        ' The column shows the stored log entry read back after any update, not
                        ' smart_logentry.
                        Form1.dgv_sensor.Item(8, znummer).Value = db_smart.SMART_Status_Auslesen(db_smart.Smart(zeile, 0))


                        Form1.dgv_sensor.Item(5, znummer).Value = smart_status
                        Form1.dgv_sensor.Item(7, znummer).Value = db_smart.Smart_Aktiv(3)

                    End If

                End If

                znummer = znummer + 1
            End While


            zeile = zeile + 1
        End While
    End Sub

    ''' <summary>
    ''' The drive table is rebuilt first. Then every drive whose serial (column 1) equals the
    ''' sensor's Smart(zeile, 2) has its status (column 2) written for that sensor. Matching is an
    ''' exact string compare after the whitespace cleanup, and if several drives share a serial,
    ''' each is written in turn.
    ''' </summary>
    Public Sub smart_aktualisieren_aktiv()
        Dim db_smart As New CL_DB_Smart
        Dim zeile As Integer = 0
        Dim smartnummer As String = ""
        Dim smart_data As Double = 0
        Dim smartzaehler As Integer = 0

        db_smart.Sensor_Smart_auslesen()

        Festplatten_daten_Auslesen()

        While (zeile < db_smart.Smart_Counter)
            smartnummer = ""


            smartzaehler = 0
            While (smartzaehler < Smart_Counter)

                If Smart(smartzaehler, 1) = db_smart.Smart(zeile, 2) Then
                    smartnummer = Smart(smartzaehler, 2)
                    db_smart.Sensor_SMART_Data_eintragen(db_smart.Smart(zeile, 0), smartnummer)
                End If

                smartzaehler = smartzaehler + 1
            End While


            zeile = zeile + 1
        End While
    End Sub

    ''' <summary>
    ''' Three separate wmic queries fill the model, serial and status columns. A row's values belong
    ''' together only if every query lists the drives in the same order.
    ''' </summary>
    Public Sub Festplatten_daten_Auslesen()
        Dim sensor As String = PS_Befehl("wmic diskdrive get model")
        Dim sensor_Splitted As String()
        Dim zeile As Integer = 0
        Dim zaehler As Integer = 0
        ' Clears rows 0 to 99 so values from an earlier, longer listing do not linger.
        While zeile < 100
            Smart(zeile, 0) = ""
            Smart(zeile, 1) = ""
            Smart(zeile, 2) = ""
            zeile = zeile + 1
        End While

        zeile = 0
        sensor_Splitted = Split(sensor, vbNewLine)

        While zeile < sensor_Splitted.Length
            If sensor_Splitted(zeile) <> "" Then
                ' Lines with index 0 and 1 are never stored, even when non-empty; the wmic column
                ' header is expected among them.
                If zeile > 1 Then
                    ' Runs of two spaces are removed and then trailing spaces are trimmed. For
                    ' example, "Disk A" followed by five spaces loses two pairs, leaving "Disk A "
                    ' and then "Disk A". Double spaces inside a value are lost too.
                    sensor_Splitted(zeile) = Replace(sensor_Splitted(zeile), "  ", "")
                    If Right(sensor_Splitted(zeile), 1) = " " Then
                        sensor_Splitted(zeile) = sensor_Splitted(zeile).TrimEnd(" "c)
                    End If
                    Smart(zaehler, 0) = sensor_Splitted(zeile)
                    zaehler = zaehler + 1
                End If
            End If
            zeile = zeile + 1
        End While
        ' Only the model count is kept; the serial and status passes do not change Smart_Counter.
        Smart_Counter = zaehler

        sensor = PS_Befehl("wmic diskdrive get serialnumber")
        zeile = 0
        zaehler = 0
        sensor_Splitted = Split(sensor, vbNewLine)
        While zeile < sensor_Splitted.Length
            If sensor_Splitted(zeile) <> "" Then

                If zeile > 1 Then
                    sensor_Splitted(zeile) = Replace(sensor_Splitted(zeile), "  ", "")
                    If Right(sensor_Splitted(zeile), 1) = " " Then
                        sensor_Splitted(zeile) = sensor_Splitted(zeile).TrimEnd(" "c)
                    End If
                    Smart(zaehler, 1) = sensor_Splitted(zeile)
                    zaehler = zaehler + 1
                End If
            End If
            zeile = zeile + 1
        End While

        sensor = PS_Befehl("wmic diskdrive get status")
        zeile = 0
        zaehler = 0
        sensor_Splitted = Split(sensor, vbNewLine)
        While zeile < sensor_Splitted.Length
            If sensor_Splitted(zeile) <> "" Then

                If zeile > 1 Then
                    sensor_Splitted(zeile) = Replace(sensor_Splitted(zeile), "  ", "")
                    If Right(sensor_Splitted(zeile), 1) = " " Then
                        sensor_Splitted(zeile) = sensor_Splitted(zeile).TrimEnd(" "c)
                    End If
                    Smart(zaehler, 2) = sensor_Splitted(zeile)
                    zaehler = zaehler + 1
                End If
            End If
            zeile = zeile + 1
        End While
    End Sub
    ''' <summary>
    ''' Runs the command text as a script in a fresh runspace that is opened and closed on each
    ''' call, and returns the text of each result object on its own line.
    ''' </summary>
    Public Function PS_Befehl(Befehl As String) As String
        Dim runspace As Runspace = RunspaceFactory.CreateRunspace()
        runspace.Open()
        Dim pipeline As Pipeline = runspace.CreatePipeline()
        pipeline.Commands.AddScript(Befehl)
        ' Out-String turns the command output into text, so callers can split it by lines.
        pipeline.Commands.Add("Out-String")

        Dim results As Collection(Of PSObject) = pipeline.Invoke()
        runspace.Close()
        Dim msg As New Text.StringBuilder
        For Each obj As PSObject In results
            msg.AppendLine(obj.ToString())
        Next
        Return msg.ToString
    End Function


End Class
