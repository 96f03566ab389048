' Pings the stored ping sensors through CL_DB_PING and turns the stored results into status texts
' and alarm mails. PING_aktualisieren_aktiv writes each sensor's measured time, or -100, to the
' database. ping_auslesen_aktiv reads those values back and mails once on a change into alarm.
' Both loops need Sensor_PING_auslesen to fill sensor_ping and Sensor_PING_Counter first.
Imports System.Net.NetworkInformation
Public Class CL_Ping
    ''' <summary>
    ''' Column 1 of a sensor_ping row is the address pinged and column 0 is the key the result is
    ''' stored under. The Double from Pinger becomes text here, so a failure is stored as "-100".
    ''' </summary>
    Public Sub PING_aktualisieren_aktiv()
        Dim DB_Ping As New CL_DB_PING
        Dim counter As Integer = 0
        Dim ping_data As String = 0

        DB_Ping.Sensor_PING_auslesen()
        While counter < DB_Ping.Sensor_PING_Counter

            ping_data = Pinger(DB_Ping.sensor_ping(counter, 1))
            DB_Ping.Sensor_PING_Data_eintragen(DB_Ping.sensor_ping(counter, 0), ping_data)

            counter = counter + 1
        End While
    End Sub

    ''' <summary>
    ''' Only active sensors are handled. A status text is saved only when it differs from the stored
    ''' one and the stored one contains no "ALARM". Once the alarm text is stored, this method
    ''' leaves that sensor untouched until the text is replaced elsewhere.
    ''' </summary>
    Public Sub ping_auslesen_aktiv()
        Dim DB_Ping As New CL_DB_PING
        Dim counter As Integer = 0
        Dim ping_status As String = ""
        Dim smart_data As String
        Dim ping_alarm As Boolean = False
        Dim SMTP As New CL_Mail
        Dim mail_body As String = ""

        DB_Ping.Sensor_PING_auslesen()


        While counter < DB_Ping.Sensor_PING_Counter
            DB_Ping.Sensor_aktiv_PING_auslesen(DB_Ping.sensor_ping(counter, 0))
            ping_alarm = False

            If DB_Ping.aktiv_status = True Then
                ' Only the -100 that Pinger stores for a failure sets the alarm; a fast reply
                ' measures 0.
                If DB_Ping.PING_Aktiv(2) <> -100 Then
                    smart_data = DB_Ping.PING_Aktiv(2)
                    ping_status = DB_Ping.sensor_ping(counter, 1) & " - " & DB_Ping.PING_Aktiv(2) & " ms"
                Else
                    smart_data = DB_Ping.PING_Aktiv(2)
                    ping_status = "ALARM - mail send - please reactivate after correcting the error"
                    ping_alarm = True
                End If

                If DB_Ping.PING_AlarmStatus_Auslesen(DB_Ping.sensor_ping(counter, 0)) <> ping_status And DB_Ping.PING_AlarmStatus_Auslesen(DB_Ping.sensor_ping(counter, 0)).Contains("ALARM") = False Then
                    DB_Ping.PING_AlarmStatus_Update(DB_Ping.sensor_ping(counter, 0), ping_status)
                    If ping_alarm = True Then
                        Dim DB_Settings As New CL_DB_Settings
                        Dim mail_subject As String = ""

                        DB_Settings.Mail_subject_auslesen()
                        DB_Settings.Mail_body_auslesen()
                        ' A per-sensor subject or body wins; an empty one falls back to the global
                        ' ping template from the settings.
                        mail_subject = DB_Ping.Get_Mail_Subject(DB_Ping.sensor_ping(counter, 0))
                        mail_body = DB_Ping.Get_Mail_Body(DB_Ping.sensor_ping(counter, 0))

                        If mail_subject = "" Then mail_subject = DB_Settings.mail_subject_ping
                        If mail_body = "" Then mail_body = DB_Settings.mail_body_ping

                        mail_body = Replace(mail_body, "$computername", My.Computer.Name)
                        mail_body = Replace(mail_body, "$pingtime", DB_Ping.PING_Aktiv(3))
                        mail_body = Replace(mail_body, "$pingstatus", "is unavailable")
                        mail_body = Replace(mail_body, "$pingfor", DB_Ping.sensor_ping(counter, 1))

                        mail_subject = Replace(mail_subject, "$computername", My.Computer.Name)
                        mail_subject = Replace(mail_subject, "$pingtime", DB_Ping.PING_Aktiv(3))
                        mail_subject = Replace(mail_subject, "$pingstatus", "is unavailable")
                        mail_subject = Replace(mail_subject, "$pingfor", DB_Ping.sensor_ping(counter, 1))

                        ' The alarm text was already stored above, so a sensor with mail switched
                        ' off still latches its alarm.
                        If DB_Ping.Mail_aktiv(DB_Ping.sensor_ping(counter, 0)) = True Then
                            DB_Ping.Get_All_Mail_To(DB_Ping.sensor_ping(counter, 0))
                            SMTP.SMTP_Mail_Send(mail_subject, mail_body, "", True, DB_Ping.MailTo, DB_Ping.MailTo_Counter)
                        End If


                    End If

                End If
            End If

            counter += 1
        End While

    End Sub


    ''' <summary>
    ''' The stopwatch wraps the whole Ping call, so the result is elapsed wall time in whole
    ''' milliseconds. An unreachable host or any exception, such as an unresolvable name, gives
    ''' -100.
    ''' </summary>
    Public Function Pinger(IP As String) As Double
        Dim Result As Double = -100
        Try
            Dim stopper As New System.Diagnostics.Stopwatch
            stopper.Start()
            If My.Computer.Network.Ping(IP) Then
                stopper.Stop()
                Result = stopper.ElapsedMilliseconds
            Else
                Result = -100
            End If
        Catch ex As Exception
            Result = -100
        End Try

        Return Result
    End Function

    Public Function IP_Check(IP As String) As Boolean
        Dim Result As Boolean = False
        If IP.Length > 0 Then
            Dim Arr_Array() As String = IP.Split(".")
            If Arr_Array.Length = 4 Then
                Result = True
                Dim loop_counter As Integer = 0
                While loop_counter <= 3
                    If IsNumeric(Arr_Array(loop_counter)) Then
                        If Arr_Array(loop_counter).Length <= 3 Then
                            Dim Number As Integer = Integer.Parse(Arr_Array(loop_counter))
                            If loop_counter = 0 Then '1.octet
                                If Number >= 0 And Number <= 255 Then
                                Else
                                    Result = False
                                    Exit While
                                End If
                            Else
                                If Number >= 0 And Number <= 255 Then
                                Else
                                    Result = False
                                    Exit While
                                End If
                            End If
                        Else
                            Result = False
                            Exit While
                        End If
                    Else
                        Result = False
                        Exit While
                    End If
                    loop_counter += 1
                End While
            End If
        End If
        Return Result
    End Function
End Class
