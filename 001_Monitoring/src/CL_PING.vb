' Checks whether stored hosts are reachable and reports it. PING_aktualisieren_aktiv pings each
' target from CL_DB_PING and saves the round trip in milliseconds, or -100 on failure.
' ping_auslesen_aktiv reads the saved values back, colours the matching rows of Form1's sensor
' grid and keeps a stored status text per sensor. That text works as a latch: once it holds
' "ALARM", this code no longer rewrites it. The alert mail therefore goes out once per outage,
' until the text is changed elsewhere.
Imports System.Net.NetworkInformation
Public Class CL_Ping
    Sub PING_aktualisieren_aktiv()
        Dim db As New CL_DB_PING
        Dim i As Integer = 0
        ' Pinger returns a Double, so the time is stored as text, such as "12" or "-100".
        Dim neustatus As String = 0
        db.Sensor_PING_auslesen()
        While i < db.Sensor_PING_Counter
            neustatus = Pinger(db.sensor_ping(i, 1))
            db.Sensor_PING_Data_eintragen(db.sensor_ping(i, 0), neustatus)
            i = i + 1
        End While
    End Sub

    Sub ping_auslesen_aktiv()
        Dim db As New CL_DB_PING
        Dim i As Integer = 0
        Dim g As Integer = (Form1.dgv_sensor).Rows.Count
        Dim z As Integer = 0
        Dim Status As String = ""
        Dim Fehlermeldung As String = ""
        Dim alarm As Boolean = False
        Dim Mail As New CL_Mail
        Dim MailBody As String = ""
        db.Sensor_PING_auslesen()


        'durchläuft jede auszuwertene Zeile in der Datenbank Ping
        While i < db.Sensor_PING_Counter

            'ist die Bedingung wahr, wird die Funktion CL_DB_PING.Sensor_aktiv_PING_auslesen aufgerufen um die konkreten Werte aktuell aus der DB auszulesen
            db.Sensor_aktiv_PING_auslesen(db.sensor_ping(i, 0))
            'Wenn der jeweillige Sensor aktiv ist wird der Status vom Sensor ausgewertet
            z = 0
            While z < g
                ' Rows match on "ping" plus the sensor ID in the first grid column. g is read
                ' once, before the loop.
                If (Form1.dgv_sensor)(0, z).Value = ("ping" & db.sensor_ping(i, 0)) Then
                    alarm = False
                    If db.aktiv_status = True Then
                        ' Only the -100 that Pinger stores for a failure is an alarm; a fast reply
                        ' measures 0 ms.
                        If db.PING_Aktiv(2) <> -100 Then
                            Status = db.PING_Aktiv(2)

                            Form1.dgv_sensor.Rows(z).Cells(5).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(z).Cells(1).Style.BackColor = Color.LightGreen
                            ' The healthy text carries the time, as in "host - 12 ms". It
                            ' therefore differs, and is saved again, whenever the time changes.
                            Fehlermeldung = db.sensor_ping(i, 1) & " - " & db.PING_Aktiv(2) & " ms"
                        Else
                            Status = db.PING_Aktiv(2)

                            Form1.dgv_sensor.Rows(z).Cells(5).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(z).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            Fehlermeldung = "ALARM - mail send - please reactivate after correcting the error"
                            alarm = True

                        End If

                        If db.PING_AlarmStatus_Auslesen(db.sensor_ping(i, 0)).Contains("ALARM") Then
                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Red
                        End If
                        ' Saves only when the text has changed and no alarm is latched. Trace: the
                        ' stored text is "host - 3 ms" and the ping fails. The alarm text differs
                        ' and the stored one holds no "ALARM", so it is saved and a mail is sent.
                        ' On the next cycle the stored text holds "ALARM", so nothing is saved or
                        ' mailed, even if the host answers again.
                        If db.PING_AlarmStatus_Auslesen(db.sensor_ping(i, 0)) <> Fehlermeldung And db.PING_AlarmStatus_Auslesen(db.sensor_ping(i, 0)).Contains("ALARM") = False Then
                            'Daten ändern, bereits eine Fehlermeldung vorhanden
                            db.PING_AlarmStatus_Update(db.sensor_ping(i, 0), Fehlermeldung)


                            If alarm = True Then
                                'Bei alarm=true erste Ausführung --> Mail senden

                                Dim DB2 As New CL_DB_Settings
                                Dim MailSubject As String = ""
                                DB2.Mail_subject_auslesen()
                                DB2.Mail_body_auslesen()
                                ' Per-sensor subject and body win. The global texts from
                                ' CL_DB_Settings are used only when they are empty.
                                MailSubject = db.Get_Mail_Subject(db.sensor_ping(i, 0))
                                MailBody = db.Get_Mail_Body(db.sensor_ping(i, 0))
                                If MailSubject = "" Then
                                    MailSubject = DB2.mail_subject_ping
                                End If
                                If MailBody = "" Then
                                    MailBody = DB2.mail_body_ping
                                End If
                                MailBody = Replace(MailBody, "$computername", My.Computer.Name)
                                MailBody = Replace(MailBody, "$pingtime", db.PING_Aktiv(3))
                                ' $pingstatus is always the fixed text "is unavailable", since
                                ' mails are built only for failures.
                                MailBody = Replace(MailBody, "$pingstatus", "is unavailable")
                                MailBody = Replace(MailBody, "$pingfor", db.sensor_ping(i, 1))
                                MailSubject = Replace(MailSubject, "$computername", My.Computer.Name)
                                MailSubject = Replace(MailSubject, "$pingtime", db.PING_Aktiv(3))
                                MailSubject = Replace(MailSubject, "$pingstatus", "is unavailable")
                                MailSubject = Replace(MailSubject, "$pingfor", db.sensor_ping(i, 1))

                                If db.Mail_aktiv(db.sensor_ping(i, 0)) = True Then
                                    db.Get_All_Mail_To(db.sensor_ping(i, 0))
                                    ' Silent is True, so failures show no message box, and the
                                    ' return value is not checked. The alarm stays latched even if
                                    ' the mail was not sent.
                                    Mail.SMTP_Mail_Send(MailSubject, MailBody, "", True, db.MailTo, db.MailTo_Counter)
                                End If



                            End If
                        End If


                        ' Column 8 shows the text read after a possible update, so it shows a
                        ' latched alarm. Column 5 shows the milliseconds, and column 7 the same
                        ' value used for $pingtime.
                        Form1.dgv_sensor(8, z).Value = db.PING_AlarmStatus_Auslesen(db.sensor_ping(i, 0))
                        Form1.dgv_sensor(5, z).Value = Status
                        Form1.dgv_sensor(7, z).Value = db.PING_Aktiv(3)

                    End If


                End If
                z = z + 1
            End While
            i = i + 1
        End While
    End Sub
    ''' <summary>
    ''' Time is measured around the whole Ping call, so it includes call overhead and can be 0 for a
    ''' fast reply. Failures and exceptions, such as an unresolved host name, give -100.
    ''' </summary>
    Function Pinger(ByVal IP As String) As Double
        Dim ret As Double = -100
        Try

            Dim stopwatch As Stopwatch = New Stopwatch
            stopwatch.Start()
            If My.Computer.Network.Ping(IP) Then
                stopwatch.Stop()
                ret = stopwatch.ElapsedMilliseconds
            Else
                ret = -100
            End If
        Catch ex As Exception
            ret = -100
        End Try
        Return ret
    End Function


    ''' <summary>
    ''' Needs exactly four dot-separated parts, each numeric, at most three characters long and
    ''' between 0 and 255. "1.2.3" fails on the count, and a part of 300 fails the range.
    ''' </summary>
    Function IP_Check(ByVal IP As String) As Boolean
        Dim ret As Boolean = False
        If IP.Length > 0 Then
            Dim ipcounter As Integer
            Dim iparr As String() = IP.Split(New [Char]() {"."c})
            If iparr.Length = 4 Then
                ret = True
                While ipcounter < 4
                    If IsNumeric(iparr(ipcounter)) = False OrElse iparr(ipcounter).Length > 3 Then

                        ret = False
                        Exit While
                    End If
                    Dim ipeinzeln As Integer = Integer.Parse(iparr(ipcounter))
                    If ipcounter = 0 Then
                        If ipeinzeln < 0 Or ipeinzeln > 255 Then
                            ret = False
                            Exit While
                        End If
                    Else
                        If ipeinzeln < 0 Or ipeinzeln > 255 Then
                            ret = False
                            Exit While
                        End If
                    End If
                    ipcounter = ipcounter + 1
                End While
            End If

        End If
        Return ret
    End Function
End Class
