' Monitors Remote Desktop services and logged-in users on this machine, storing results through
' CL_DB_User and mailing an alarm when a service is down. aktualisieren_aktiv fills LoggedUser and
' Logged_Anzahl by running quser through PowerShell in GetSessions and checks five services by
' name. It then records, for each sensor, the service states, the user count, new users and
' online/offline changes. services_auslesen_aktiv reads the stored service flags back per sensor,
' derives a status text, and on a new alarm updates the status and sends a mail built from
' templates with placeholders. The service helpers enumerate all installed services on each call
' and compare names ignoring case.
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.ServiceProcess

Public Class CL_User
    ''' <summary>
    ''' Filled by GetSessions; only the first Logged_Anzahl entries are current, and the rest hold
    ''' cleared strings.
    ''' </summary>
    Public LoggedUser(1000) As String
    Public Logged_Anzahl As Integer

    ''' <summary>
    ''' Only sensors for which Sensor_aktiv_Service_auslesen leaves aktiv_status at -1 are
    ''' evaluated.
    ''' </summary>
    Sub services_auslesen_aktiv()
        Dim DB_User As New CL_DB_User
        Dim zaehler As Integer = 0
        Dim Status As String = ""
        Dim Mail_send As Boolean = False
        Dim Mail As New CL_Mail
        Dim Mail_body As String = ""
        Dim Mail_subject As String = ""

        DB_User.Sensor_auslesen()

        While (zaehler < DB_User.Sensor_Counter)
            DB_User.Sensor_aktiv_Service_auslesen(DB_User.Sensor(zaehler, 0))

            Mail_send = False
            If DB_User.aktiv_status = -1 Then
                ' Service_aktiv slots 2 to 6 hold the flags of rdms, tscpubrpc, tssdis,
                ' termservice and termservlicensing, as the mail text below maps them; any value
                ' other than the string "True" in any slot raises the alarm.
                If DB_User.Service_aktiv(2) = "True" And DB_User.Service_aktiv(3) = "True" And DB_User.Service_aktiv(4) = "True" And DB_User.Service_aktiv(5) = "True" And DB_User.Service_aktiv(6) = "True" Then
                    Status = "all services running"
                Else
                    Status = "ALARM - mail send - please reactivate after correcting the error"
                    Mail_send = True
                End If

                ' The status is written only if it changed and the stored one holds no "ALARM", so
                ' after an alarm is stored nothing more is updated or mailed for that sensor. For
                ' example, if the stored text is "all services running" and tssdis stops, the
                ' alarm is stored and mailed; on the next run the stored text contains ALARM, so
                ' the sensor is passed over even if the service is back.
                If DB_User.Sensor_Status_Auslesen(DB_User.Sensor(zaehler, 0)) <> Status And DB_User.Sensor_Status_Auslesen(DB_User.Sensor(zaehler, 0)).Contains("ALARM") = False Then
                    DB_User.Service_Status_Update(DB_User.Sensor(zaehler, 0), Status)

                    If Mail_send = True Then
                        ' Builds one line per service with its display name and state; this list
                        ' becomes $rdsservice in the body as is, and in the subject joined by
                        ' commas.
                        If DB_User.Service_aktiv(2) = "True" Then
                            Mail_subject = Service_FrindlyName_from_name("rdms") & " is running" & vbCrLf
                        Else
                            Mail_subject = Service_FrindlyName_from_name("rdms") & " stopped" & vbCrLf
                        End If

                        If DB_User.Service_aktiv(3) = "True" Then
                            Mail_subject &= Service_FrindlyName_from_name("tscpubrpc") & " is running" & vbCrLf
                        Else
                            Mail_subject &= Service_FrindlyName_from_name("tscpubrpc") & " stopped" & vbCrLf
                        End If

                        If DB_User.Service_aktiv(4) = "True" Then
                            Mail_subject &= Service_FrindlyName_from_name("tssdis") & " is running" & vbCrLf
                        Else
                            Mail_subject &= Service_FrindlyName_from_name("tssdis") & " stopped" & vbCrLf
                        End If

                        If DB_User.Service_aktiv(5) = "True" Then
                            Mail_subject &= Service_FrindlyName_from_name("termservice") & " is running" & vbCrLf
                        Else
                            Mail_subject &= Service_FrindlyName_from_name("termservice") & " stopped" & vbCrLf
                        End If

                        If DB_User.Service_aktiv(6) = "True" Then
                            Mail_subject &= Service_FrindlyName_from_name("termservlicensing") & " is running" & vbCrLf
                        Else
                            Mail_subject &= Service_FrindlyName_from_name("termservlicensing") & " stopped" & vbCrLf
                        End If

                        Dim DB_Settings As New CL_DB_Settings
                        Dim mail_subject_rds As String = ""
                        DB_Settings.Mail_subject_auslesen()
                        DB_Settings.Mail_body_auslesen()

                        ' A sensor's own subject and body templates take precedence; an empty one
                        ' falls back to the global template from CL_DB_Settings.
                        mail_subject_rds = DB_User.Get_Mail_Subject(DB_User.Sensor(zaehler, 0))
                        Mail_body = DB_User.Get_Mail_Body(DB_User.Sensor(zaehler, 0))


                        If mail_subject_rds = "" Then
                            mail_subject_rds = DB_Settings.mail_subject_rds
                        End If

                        If Mail_body = "" Then
                            Mail_body = DB_Settings.mail_body_rds
                        End If

                        ' $rdstime comes from slot 7 of the stored flags, and $pingstatus is
                        ' always "is unavailable".
                        Mail_body = Replace(Mail_body, "$computername", My.Computer.Name)
                        Mail_body = Replace(Mail_body, "$rdstime", DB_User.Service_aktiv(7))
                        Mail_body = Replace(Mail_body, "$pingstatus", "is unavailable")
                        Mail_body = Replace(Mail_body, "$rdsservice", Mail_subject)

                        ' Runs after the body has taken the multi-line list, so only the subject
                        ' gets the flattened form: "A is running\r\nB stopped\r\n" becomes "A is
                        ' running, B stopped, ".
                        Mail_subject = Replace(Mail_subject, vbCrLf, ", ")


                        mail_subject_rds = Replace(mail_subject_rds, "$computername", My.Computer.Name)
                        mail_subject_rds = Replace(mail_subject_rds, "$rdstime", DB_User.Service_aktiv(7))
                        mail_subject_rds = Replace(mail_subject_rds, "$pingstatus", "is unavailable")
                        mail_subject_rds = Replace(mail_subject_rds, "$rdsservice", Mail_subject)

                        ' Mail goes out only if it is enabled for the sensor; recipients are
                        ' loaded into DB_User.MailTo with their count just before sending.
                        If DB_User.Mail_aktiv(DB_User.Sensor(zaehler, 0)) = True Then
                            DB_User.Get_All_Mail_To(DB_User.Sensor(zaehler, 0))
                            Mail.SMTP_Mail_Send(mail_subject_rds, Mail_body, "", True, DB_User.MailTo, DB_User.MailTo_Counter)
                        End If
                    End If


                End If
            End If

            zaehler += 1
        End While
    End Sub

    ''' <summary>
    ''' Takes one snapshot of services and logged-in users and writes it to every sensor, adding
    ''' unknown users and logging each online or offline change.
    ''' </summary>
    Sub aktualisieren_aktiv()
        Dim DB_User As New CL_DB_User
        Dim zaehler As Integer = 0
        Dim rdms As Boolean = False
        Dim tscpubrpc As Boolean = False
        Dim tssdis As Boolean = False
        Dim termservice As Boolean = False
        Dim termservlicensing As Boolean = False
        Dim Zaehler_Userid As Integer = 0

        ' Sessions are read only if at least one of the five services is installed; otherwise
        ' LoggedUser and Logged_Anzahl keep what this instance held before.
        If RDS_Service_exist() = True Then
            GetSessions()
        End If

        DB_User.Sensor_auslesen()

        ' A flag is True only when the service is installed and running; a missing service counts
        ' as not running.
        If Service_Exist("rdms") = True Then
            If Service_running("rdms") = True Then
                rdms = True
            End If
        End If

        If Service_Exist("tscpubrpc") = True Then
            If Service_running("tscpubrpc") = True Then
                tscpubrpc = True
            End If
        End If

        If Service_Exist("tssdis") = True Then
            If Service_running("tssdis") = True Then
                tssdis = True
            End If
        End If

        If Service_Exist("termservice") = True Then
            If Service_running("termservice") = True Then
                termservice = True
            End If
        End If

        If Service_Exist("termservlicensing") = True Then
            If Service_running("termservlicensing") = True Then
                termservlicensing = True
            End If
        End If

        While (zaehler < DB_User.Sensor_Counter)

            DB_User.Data_Service_eintragen(DB_User.Sensor(zaehler, 0), rdms, tscpubrpc, tssdis, termservice, termservlicensing)

            DB_User.Data_User_Count_eintragen(DB_User.Sensor(zaehler, 0), Logged_Anzahl)

            Zaehler_Userid = 0
            While Zaehler_Userid < Logged_Anzahl

                ' User_Exist_in_DB reloads the whole user table for each logged-in user; a new
                ' name is stored in lower case with an initial status row of 1.
                If User_Exist_in_DB(LoggedUser(Zaehler_Userid)) = False Then
                    DB_User.User_add(DB_User.Sensor(zaehler, 0), LoggedUser(Zaehler_Userid).ToLower)
                    DB_User.User_Status_add(DB_User.Sensor(zaehler, 0), DB_User.UserID_from_Name(LoggedUser(Zaehler_Userid).ToLower), 1)
                End If

                Zaehler_Userid = Zaehler_Userid + 1
            End While


            ' Reloaded after the additions so that users inserted just now take part in the
            ' comparison.
            DB_User.AllUser_auslesen()
            Zaehler_Userid = 0

            While Zaehler_Userid < DB_User.AllUser_Counter

                ' Only transitions are written: a user now online whose stored status is offline
                ' gets status 1 and a history row, and an offline user stored as online gets 0.
                If DBUser_online(DB_User.AllUser(Zaehler_Userid)) = True Then
                    If DB_User.User_Online_Status(DB_User.AllUser(Zaehler_Userid).ToLower) = False Then
                        DB_User.user_Status_Update(DB_User.Sensor(zaehler, 0), DB_User.AllUser(Zaehler_Userid).ToLower, 1)
                        DB_User.User_Status_add(DB_User.Sensor(zaehler, 0), DB_User.UserID_from_Name(DB_User.AllUser(Zaehler_Userid).ToLower), 1)
                    End If
                Else
                    If DB_User.User_Online_Status(DB_User.AllUser(Zaehler_Userid).ToLower) = True Then
                        DB_User.user_Status_Update(DB_User.Sensor(zaehler, 0), DB_User.AllUser(Zaehler_Userid).ToLower, 0)
                        DB_User.User_Status_add(DB_User.Sensor(zaehler, 0), DB_User.UserID_from_Name(DB_User.AllUser(Zaehler_Userid).ToLower), 0)
                    End If
                End If
                Zaehler_Userid = Zaehler_Userid + 1
            End While

            zaehler += 1
        End While
    End Sub

    ''' <summary>
    ''' Case-insensitive linear search over the valid part of LoggedUser.
    ''' </summary>
    Function DBUser_online(username As String) As Boolean
        Dim online As Boolean = False

        For I = 0 To Logged_Anzahl - 1
            If LoggedUser(I).ToLower = username.ToLower Then
                online = True
            End If
        Next

        Return online
    End Function

    ''' <summary>
    ''' Loads the full user list through a new CL_DB_User on every call and compares names ignoring
    ''' case.
    ''' </summary>
    Function User_Exist_in_DB(username As String) As Boolean
        Dim found As Boolean = False
        Dim z As Integer = 0
        Dim db_user As New CL_DB_User
        db_user.AllUser_auslesen()

        While (z < db_user.AllUser_Counter)
            If db_user.AllUser(z).ToLower = username.ToLower Then
                found = True
            End If

            z = z + 1
        End While

        Return found
    End Function

    ''' <summary>
    ''' True when at least one of the five services is installed, whether or not it is running.
    ''' </summary>
    Function RDS_Service_exist() As Boolean
        Dim exist As Boolean = False
        If Service_Exist("rdms") = True Then
            exist = True
        End If

        If Service_Exist("tscpubrpc") = True Then
            exist = True
        End If

        If Service_Exist("tssdis") = True Then
            exist = True
        End If

        If Service_Exist("termservice") = True Then
            exist = True
        End If

        If Service_Exist("termservlicensing") = True Then
            exist = True
        End If

        Return exist
    End Function

    ''' <summary>
    ''' Enumerates all installed services on every call and matches ServiceName, not the display
    ''' name, ignoring case.
    ''' </summary>
    Function Service_Exist(servicename As String) As Boolean
        Dim exist As Boolean = False

        Dim sname As String = servicename

        Dim sService() As ServiceProcess.ServiceController = System.ServiceProcess.ServiceController.GetServices

        For Each ssName As ServiceProcess.ServiceController In sService
            If ssName.ServiceName.ToLower = sname.ToLower Then
                exist = True
            End If
        Next
        Return exist
    End Function

    ''' <summary>
    ''' Returns the display name of the matching service, or the given name when none matches, so
    ''' the mail text still names the service.
    ''' </summary>
    Function Service_FrindlyName_from_name(Servicename As String) As String
        Dim sName As String = Servicename
        Dim frindlyname As String = Servicename

        Dim sService As New ServiceProcess.ServiceController(sName)
        Dim ssName() As ServiceProcess.ServiceController
        ssName = ServiceProcess.ServiceController.GetServices

        For Each sService In ssName
            If sService.ServiceName.ToLower = sName.ToLower Then
                frindlyname = sService.DisplayName
            End If
        Next

        Return frindlyname
    End Function

    ''' <summary>
    ''' The status is read from the controller built for the given name, and only once the
    ''' enumeration finds a service with that name, so a missing service yields False without being
    ''' queried.
    ''' </summary>
    Function Service_running(Servicename As String) As Boolean
        Dim sName As String = Servicename
        Dim running As Boolean = False
        Dim sService As New ServiceProcess.ServiceController(sName)
        Dim ssName() As ServiceProcess.ServiceController
        ssName = ServiceProcess.ServiceController.GetServices

        For Each ssService As ServiceProcess.ServiceController In ssName
            If ssService.ServiceName.ToLower = sName.ToLower Then
                If sService.Status = ServiceProcess.ServiceControllerStatus.Running Then
                    running = True
                End If
            End If
        Next

        Return running
    End Function

    ''' <summary>
    ''' Before splitting, PowerShell replaces every run of two or more whitespace characters with
    ''' "$" to separate the columns, and the "&gt;" marking the current session is removed; a line
    ''' such as "admin$rdp-tcp#0$2$Active" yields "admin".
    ''' </summary>
    Friend Function GetSessions() As Integer
        Dim Zaehler As Integer = 0
        Logged_Anzahl = 0
        Dim x As Integer
        For x = 0 To 999
            LoggedUser(x) = ""
        Next x

        Dim ps_returnstring As String = Replace(PS_Befehl("$quserResult = quser", "$quserRegex = $quserResult | ForEach-Object -Process { $_ -replace '\s{2,}','$' }", "echo $quserRegex"), ">", "")
        ' Any line feed left on a piece by this split is removed before the name is stored.
        Dim line_user() As String = ps_returnstring.Split(vbCrLf)

        For Each tmp_str As String In line_user

            Dim user_support() As String = tmp_str.Split("$")

            ' The first piece is the quser header row and is skipped.
            If Zaehler > 0 Then
                ' Blank pieces, such as those after the last line, are ignored; the first column
                ' of a row is the user name.
                If user_support(0) <> "" And user_support(0) <> vbLf Then
                    LoggedUser(Logged_Anzahl) = Replace(user_support(0), vbLf, "").Trim
                    Logged_Anzahl += 1
                End If
            End If


            Zaehler += 1

        Next

        Return Logged_Anzahl

    End Function

    ''' <summary>
    ''' Opens a new runspace per call and runs the three scripts in order in one pipeline followed
    ''' by Out-String, so the output comes back as text. It then closes the runspace and joins the
    ''' results with line breaks.
    ''' </summary>
    Public Function PS_Befehl(ByVal Befehl1 As String, ByVal Befehl2 As String, ByVal befehl3 As String) As String

        ' Powershell-Umgebung erzeugen und starten
        Dim runspace As Runspace = RunspaceFactory.CreateRunspace()
        runspace.Open()
        ' Powershell-Kommando erzeugen
        Dim pipeline As Pipeline = runspace.CreatePipeline()
        ' 1. Befehl
        pipeline.Commands.AddScript(Befehl1)
        ' 2. Befehl
        pipeline.Commands.AddScript(Befehl2)
        ' 3. Befehl
        pipeline.Commands.AddScript(befehl3)
        ' Ergebnis als String zurückgeben
        pipeline.Commands.Add("Out-String")
        ' Ausgabe der Resultate als Feld
        Dim results As Collections.ObjectModel.Collection(Of PSObject) = pipeline.Invoke()
        ' Powershell-Umgebung freigeben
        runspace.Close()
        ' Zusammenfügen der Objekte
        Dim stringBuilder As New System.Text.StringBuilder()
        For Each obj As PSObject In results
            stringBuilder.AppendLine(obj.ToString())
        Next

        Return stringBuilder.ToString

    End Function

End Class
