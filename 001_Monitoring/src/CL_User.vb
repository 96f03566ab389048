' Records who is logged on locally and whether five named services are running, stores this
' through CL_DB_User, and shows it in the Form1 sensor grid, sending mail when a service is down.
' aktualisieren_aktiv collects: GetSessions fills LoggedUser and Logged_Anzahl from PowerShell
' quser output, then service states, user counts and online changes are written for every sensor.
' services_auslesen_aktiv displays: it reads each sensor's stored service flags back, colours the
' matching grid row and mails on a new alarm. LoggedUser and Logged_Anzahl are shared by
' GetSessions, aktualisieren_aktiv and DBUser_online, and GetSessions only refreshes them when
' RDS_Service_exist finds a service.
Imports System.ServiceProcess
Imports Microsoft.VisualBasic.FileIO
Imports System.Management.Automation.Runspaces
Imports System.Management.Automation

Public Class CL_User
    ''' <summary>
    ''' Declared with upper bound 1000, giving slots 0 through 1000. Logged_Anzahl says how many
    ''' slots at the front are filled.
    ''' </summary>
    Public LoggedUser(1000) As String
    Public Logged_Anzahl As Integer
    Public Sub services_auslesen_aktiv()
        Dim db_user As New CL_DB_User
        Dim SensorAnzahl As Integer = 0
        Dim Anzahl_Row As Integer = Form1.dgv_sensor.Rows.Count
        Dim Anzahl_Col As Integer
        Dim Status_dgv As String = ""
        Dim Status_long As String = ""
        Dim send_mail As Boolean = False
        Dim CL_Mail As New CL_Mail
        Dim mail_body As String = ""
        Dim rdsservice As String = ""
        db_user.Sensor_auslesen()
        ' For each sensor, all grid rows are searched for the row whose first cell is "rds"
        ' followed by the sensor id. For example, sensor id 7 matches a row showing "rds7".
        Do Until SensorAnzahl >= db_user.Sensor_Counter

            ' Loads Service_aktiv and aktiv_status for this sensor, which the checks below read.
            db_user.Sensor_aktiv_Service_auslesen(db_user.Sensor(SensorAnzahl, 0))
            Anzahl_Col = 0
            Do Until Anzahl_Col >= Anzahl_Row
                If Form1.dgv_sensor.Item(0, Anzahl_Col).Value = "rds" & db_user.Sensor(SensorAnzahl, 0) Then
                    send_mail = False
                    ' Only a sensor whose aktiv_status is -1 has its row updated. Other rows keep
                    ' their previous values and colours.
                    If db_user.aktiv_status = -1 Then

                        ' All five flags at indices 2 through 6 must equal the string "True". Any
                        ' other value, including an empty one, counts as stopped.
                        If db_user.Service_aktiv(2) = "True" And db_user.Service_aktiv(3) = "True" And db_user.Service_aktiv(4) = "True" And db_user.Service_aktiv(5) = "True" And db_user.Service_aktiv(6) = "True" Then
                            Status_dgv = "running"
                            Form1.dgv_sensor.Rows(Anzahl_Col).Cells(5).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(Anzahl_Col).Cells(8).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(Anzahl_Col).Cells(1).Style.BackColor = Color.LightGreen
                            Status_long = "all services running"
                        Else
                            Status_dgv = "stopped"
                            Form1.dgv_sensor.Rows(Anzahl_Col).Cells(5).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(Anzahl_Col).Cells(8).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(Anzahl_Col).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            Status_long = "ALARM - mail send - please reactivate after correcting the error"
                            send_mail = True
                        End If
                        ' A stored status containing "ALARM" keeps column 8 red, even on a pass
                        ' where all services now run.
                        If db_user.Sensor_Status_Auslesen(db_user.Sensor(SensorAnzahl, 0)).Contains("ALARM") Then
                            Form1.dgv_sensor.Rows(Anzahl_Col).Cells(8).Style.ForeColor = Color.Red
                        End If
                        ' The status is written and mail is sent only when the stored status
                        ' differs from the new one and does not already contain "ALARM". On the
                        ' first pass with a stopped service, "all services running" is replaced by
                        ' the ALARM text and one mail goes out. Later passes see "ALARM" and do
                        ' neither until the stored status is changed elsewhere.
                        If db_user.Sensor_Status_Auslesen(db_user.Sensor(SensorAnzahl, 0)) <> Status_long And db_user.Sensor_Status_Auslesen(db_user.Sensor(SensorAnzahl, 0)).Contains("ALARM") = False Then
                            ' Update Sensor
                            db_user.Service_Status_Update(db_user.Sensor(SensorAnzahl, 0), Status_long)

                            'senden einer Mail
                            If send_mail Then
                                ' Builds one CRLF-terminated line per service with its display
                                ' name, falling back to the short name when no installed service
                                ' matches.
                                If db_user.Service_aktiv(2) = "True" Then
                                    rdsservice = Service_FrindlyName_from_name("rdms") & " is running" & vbCrLf
                                Else
                                    rdsservice = Service_FrindlyName_from_name("rdms") & " stopped" & vbCrLf
                                End If
                                If db_user.Service_aktiv(3) = "True" Then
                                    rdsservice &= Service_FrindlyName_from_name("tscpubrpc") & " is running" & vbCrLf
                                Else
                                    rdsservice &= Service_FrindlyName_from_name("tscpubrpc") & " stopped" & vbCrLf
                                End If
                                If db_user.Service_aktiv(4) = "True" Then
                                    rdsservice &= Service_FrindlyName_from_name("tssdis") & " is running" & vbCrLf
                                Else
                                    rdsservice &= Service_FrindlyName_from_name("tssdis") & " stopped" & vbCrLf
                                End If
                                If db_user.Service_aktiv(5) = "True" Then
                                    rdsservice &= Service_FrindlyName_from_name("termservice") & " is running" & vbCrLf
                                Else
                                    rdsservice &= Service_FrindlyName_from_name("termservice") & " stopped" & vbCrLf
                                End If
                                If db_user.Service_aktiv(6) = "True" Then
                                    rdsservice &= Service_FrindlyName_from_name("termservlicensing") & " is running" & vbCrLf
                                Else
                                    rdsservice &= Service_FrindlyName_from_name("termservlicensing") & " stopped" & vbCrLf
                                End If
                                Dim settings As New CL_DB_Settings
                                Dim mailsubject As String = ""
                                settings.Mail_subject_auslesen()
                                settings.Mail_body_auslesen()
                                ' Per-sensor subject and body from the database take priority, and
                                ' the global defaults from CL_DB_Settings are used only when those
                                ' are empty.
                                mailsubject = db_user.Get_Mail_Subject(db_user.Sensor(SensorAnzahl, 0))
                                mail_body = db_user.Get_Mail_Body(db_user.Sensor(SensorAnzahl, 0))
                                If mailsubject = "" Then
                                    mailsubject = settings.mail_subject_rds
                                End If
                                If mail_body = "" Then
                                    mail_body = settings.mail_body_rds
                                End If
                                ' Fills the placeholders: $computername, $rdstime from
                                ' Service_aktiv(7), a fixed $pingstatus text, and the multi-line
                                ' service list.
                                mail_body = Replace(mail_body, "$computername", My.Computer.Name)
                                mail_body = Replace(mail_body, "$rdstime", db_user.Service_aktiv(7))
                                mail_body = Replace(mail_body, "$pingstatus", "is unavailable")
                                mail_body = Replace(mail_body, "$rdsservice", rdsservice)
                                ' A subject holds one line: the services are joined with ", ".
                                rdsservice = Replace(rdsservice, vbCrLf, ", ")

                                mailsubject = Replace(mailsubject, "$computername", My.Computer.Name)
                                mailsubject = Replace(mailsubject, "$rdstime", db_user.Service_aktiv(7))
                                mailsubject = Replace(mailsubject, "$pingstatus", "is unavailable")
                                mailsubject = Replace(mailsubject, "$rdsservice", rdsservice)
                                ' Mail is sent only when it is enabled for this sensor, and
                                ' Get_All_Mail_To must fill MailTo and MailTo_Counter before the
                                ' send.
                                If db_user.Mail_aktiv(db_user.Sensor(SensorAnzahl, 0)) Then
                                    db_user.Get_All_Mail_To(db_user.Sensor(SensorAnzahl, 0))
                                    CL_Mail.SMTP_Mail_Send(mailsubject, mail_body, "", True, db_user.MailTo, db_user.MailTo_Counter)
                                End If
                            End If
                        End If
                        ' Column 8 re-reads the stored status, so it shows the text that was just
                        ' written. Column 5 gets the short status and column 7 gets
                        ' Service_aktiv(7).
                        Form1.dgv_sensor.Item(8, Anzahl_Col).Value = db_user.Sensor_Status_Auslesen(db_user.Sensor(SensorAnzahl, 0))
                        Form1.dgv_sensor.Item(5, Anzahl_Col).Value = Status_dgv
                        Form1.dgv_sensor.Item(7, Anzahl_Col).Value = db_user.Service_aktiv(7)
                    End If
                End If
                Anzahl_Col = Anzahl_Col + 1
            Loop
            SensorAnzahl = SensorAnzahl + 1
        Loop

    End Sub
    Public Sub aktualisieren_aktiv()
        Dim db_user As New CL_DB_User
        Dim sensor As Integer = 0
        Dim rdms As Boolean = False
        Dim tscpubrpc As Boolean = False
        Dim tssdis As Boolean = False
        Dim termservice As Boolean = False
        Dim termservlicensing As Boolean = False
        Dim anzahl As Integer = 0
        ' services
        If RDS_Service_exist() Then
            Call GetSessions()
        End If
        db_user.Sensor_auslesen()
        ' Each flag becomes True only when the service both exists and is running. A missing
        ' service counts as not running.
        If Service_Exist("rdms") Then
            If Service_running("rdms") Then
                rdms = True

            End If
        End If
        If Service_Exist("tscpubrpc") Then
            If Service_running("tscpubrpc") Then
                tscpubrpc = True

            End If
        End If
        If Service_Exist("tssdis") Then
            If Service_running("tssdis") Then
                tssdis = True

            End If
        End If
        If Service_Exist("termservice") Then
            If Service_running("termservice") Then
                termservice = True

            End If
        End If

        If Service_Exist("termservlicensing") Then
            If Service_running("termservlicensing") Then
                termservlicensing = True
            End If
        End If

        ' Every sensor receives the same five service flags and the same logged-on user count.
        While sensor < db_user.Sensor_Counter
            db_user.Data_Service_eintragen(db_user.Sensor(sensor, 0), rdms, tscpubrpc, tssdis, termservice, termservlicensing)

            db_user.Data_User_Count_eintragen(db_user.Sensor(sensor, 0), Logged_Anzahl)
            ' users
            anzahl = 0
            ' Each logged-on user not yet in the database is added in lower case, together with an
            ' online status entry of 1.
            Do Until anzahl >= Logged_Anzahl
                'prüfen ob user in db exist
                If User_Exist_in_DB(LoggedUser(anzahl)) = False Then
                    db_user.User_add(db_user.Sensor(sensor, 0), LoggedUser(anzahl).ToLower)
                    db_user.User_Status_add(db_user.Sensor(sensor, 0), db_user.UserID_from_Name(LoggedUser(anzahl).ToLower), 1)
                End If

                anzahl = anzahl + 1
            Loop
            'Abgleich aller User und die online sind aus der DB
            db_user.AllUser_auslesen()
            anzahl = 0
            Do Until anzahl >= db_user.AllUser_Counter

                If DBUser_online(db_user.AllUser(anzahl)) Then
                    If db_user.User_Online_Status(db_user.AllUser(anzahl).ToLower) = False Then
                        ' auf online 1 updaten und eintrag schreiben
                        db_user.user_Status_Update(db_user.Sensor(sensor, 0), db_user.AllUser(anzahl).ToLower, 1)
                        db_user.User_Status_add(db_user.Sensor(sensor, 0), db_user.UserID_from_Name(db_user.AllUser(anzahl).ToLower), 1)
                    End If

                Else
                    If db_user.User_Online_Status(db_user.AllUser(anzahl).ToLower) Then
                        ' auf online 0 updaten und eintrag schreiben
                        db_user.user_Status_Update(db_user.Sensor(sensor, 0), db_user.AllUser(anzahl).ToLower, 0)
                        db_user.User_Status_add(db_user.Sensor(sensor, 0), db_user.UserID_from_Name(db_user.AllUser(anzahl).ToLower), 0)
                    End If

                End If
                anzahl = anzahl + 1
            Loop
            sensor = sensor + 1
        End While
    End Sub
    ''' <summary>
    ''' Does a case-insensitive scan of the first Logged_Anzahl entries of LoggedUser and does not
    ''' stop at the first match.
    ''' </summary>
    Public Function DBUser_online(username As String) As Boolean
        Dim online As Boolean = False
        Dim anzahl As Integer = 0
        While anzahl < Logged_Anzahl
            If LoggedUser(anzahl).ToLower = username.ToLower Then
                online = True
            End If
            anzahl = anzahl + 1
        End While
        DBUser_online = online
    End Function
    ''' <summary>
    ''' Reloads all users from the database on every call, so each logged-on user checked in
    ''' aktualisieren_aktiv costs one full read.
    ''' </summary>
    Public Function User_Exist_in_DB(username As String) As Boolean
        Dim exist As Boolean = False
        Dim anzahl As Integer = 0
        Dim db_user As New CL_DB_User
        db_user.AllUser_auslesen()
        While anzahl < db_user.AllUser_Counter
            If db_user.AllUser(anzahl).ToLower = username.ToLower Then
                exist = True
            End If
            anzahl = anzahl + 1
        End While
        User_Exist_in_DB = exist
    End Function
    ''' <summary>
    ''' Returns True if any of rdms, tscpubrpc, tssdis or termservlicensing is installed.
    ''' termservice is not part of this check.
    ''' </summary>
    Public Function RDS_Service_exist() As Boolean
        Dim exist As Boolean = False
        If Service_Exist("rdms") Then
            exist = True
        End If
        If Service_Exist("tscpubrpc") Then
            exist = True
        End If
        If Service_Exist("tssdis") Then
            exist = True
        End If
        If Service_Exist("termservlicensing") Then
            exist = True
        End If
        RDS_Service_exist = exist
    End Function
    ''' <summary>
    ''' Compares the given name case-insensitively against the ServiceName of every installed
    ''' service.
    ''' </summary>
    Public Function Service_Exist(servicename As String) As Boolean
        Dim exist As Boolean = False
        Dim service As String = servicename
        Dim allServices() As ServiceController = ServiceController.GetServices()
        For Each SC As ServiceController In allServices
            If SC.ServiceName.ToLower = service.ToLower Then
                exist = True
            End If
        Next SC
        Service_Exist = exist
    End Function
    ''' <summary>
    ''' Returns the DisplayName of the service whose name matches case-insensitively, or the input
    ''' name unchanged when none matches.
    ''' </summary>
    Public Function Service_FrindlyName_from_name(Servicename As String) As String
        Dim service As String = Servicename
        Dim friendlyname As String = Servicename

        Dim SC As New ServiceController(service)
        Dim allServices() As ServiceController = ServiceController.GetServices()
        For Each SC_Entry As ServiceController In allServices
            If SC_Entry.ServiceName.ToLower = service.ToLower Then
                friendlyname = SC_Entry.DisplayName
            End If
        Next SC_Entry
        Service_FrindlyName_from_name = friendlyname
    End Function
    ''' <summary>
    ''' Status is read from SC, the controller built from the given name, and only after a service
    ''' with that name has been found in the list. With no match, the method returns False without
    ''' reading SC.Status.
    ''' </summary>
    Public Function Service_running(Servicename As String) As Boolean
        Dim service As String = Servicename
        Dim running As Boolean = False
        Dim SC As New ServiceController(service)
        Dim allServices() As ServiceController = ServiceController.GetServices()
        For Each SC_Entry As ServiceController In allServices
            If SC_Entry.ServiceName.ToLower = service.ToLower Then
                If SC.Status = ServiceControllerStatus.Running Then
                    running = True
                End If
            End If
        Next SC_Entry
        Service_running = running
    End Function
    Friend Function GetSessions() As Integer
        Dim temp As String = ""
        Dim anzahl As Integer = 0
        Logged_Anzahl = 0
        ' Clears slots 0 through 999 and resets the count before the new session list is parsed.
        While anzahl < 1000
            LoggedUser(anzahl) = ""
            anzahl = anzahl + 1
        End While
        anzahl = 0
        ' Runs quser and replaces each run of two or more whitespace characters with "$", so the
        ' columns of each output line become "$"-separated fields.
        temp = PS_Befehl("$quserResult = quser", "$quserRegex = $quserResult | ForEach-Object -Process { $_ -replace '\s{2,}','$' }", "echo $quserRegex")
        ' Strips every ">" so a user name marked with it is stored without the mark.
        temp = Replace(temp, ">", "")


        ' The String argument is converted to its first character, carriage return, so each part
        ' after the first may begin with a line feed. That is why vbLf is removed below.
        Dim temp_Parts() As String = temp.Split(vbNewLine)
        For Each Zeile As String In temp_Parts
            Dim spalten_part() As String = Zeile.Split("$")
            ' The part at index 0 is the header line and is skipped.
            If anzahl > 0 Then
                ' Parts that are empty or a lone line feed are ignored. Otherwise the first field
                ' is the user name; for example "\n user1$console$1$Active" yields "user1".
                If spalten_part(0) <> "" And spalten_part(0) <> vbLf Then
                    LoggedUser(Logged_Anzahl) = Replace(spalten_part(0), vbLf, "").Trim

                    Logged_Anzahl = Logged_Anzahl + 1
                End If
            End If
            anzahl = anzahl + 1

        Next
        GetSessions = Logged_Anzahl
    End Function
    ''' <summary>
    ''' Adds the three script lines and Out-String, in order, to one pipeline in a new runspace.
    ''' Each returned object's text is appended as its own line.
    ''' </summary>
    Public Function PS_Befehl(ByVal Befehl1 As String, Befehl2 As String, befehl3 As String) As String
        Dim rs As Runspace = RunspaceFactory.CreateRunspace
        rs.Open()
        Dim pipeline As Pipeline = rs.CreatePipeline
        pipeline.Commands.AddScript(Befehl1)
        pipeline.Commands.AddScript(Befehl2)
        pipeline.Commands.AddScript(befehl3)
        pipeline.Commands.Add("Out-String")
        Dim results As Collections.ObjectModel.Collection(Of PSObject) = pipeline.Invoke
        ' The runspace is closed only after Invoke has returned the collected result objects,
        ' which are read afterwards.
        rs.Close()

        Dim results_sb As New System.Text.StringBuilder
        For Each result As PSObject In results
            results_sb.AppendLine(result.ToString)
        Next
        Return results_sb.ToString
    End Function


End Class
