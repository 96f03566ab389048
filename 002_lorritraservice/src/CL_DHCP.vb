' Monitors the local DHCP server by sampling two things: whether the DHCPServer Windows service
' runs, and how many addresses are free. It writes those samples through CL_DB_DHCP and then
' checks each active sensor against its stored status to decide whether to send an alarm mail.
' Samples come from ServiceController and from PowerShell, which PS_Befehl runs in its own
' runspace. dhcp_auslesen_aktiv refreshes the samples itself before it evaluates them, while
' services_auslesen_aktiv evaluates whatever CL_DB_DHCP already holds. Both evaluators share one
' rule: once the stored status contains ALARM it is no longer overwritten, so a sensor mails once
' until that stored text stops containing ALARM.
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System
Imports System.Collections.ObjectModel
Imports System.Text
Imports System.Management
Imports System.ServiceProcess

Public Class CL_DHCP
    ''' <summary>
    ''' Writes one fresh sample per configured sensor: every service sensor gets the current
    ''' DHCP_running result and every DHCP sensor gets the current Free_IPs count. Both probes are
    ''' machine-wide and run again on each iteration, so three DHCP sensors start PowerShell three
    ''' times and normally all receive the same number.
    ''' </summary>
    Public Sub services_aktualisieren_aktiv()
        Dim Services_Counter As Integer = 0
        Dim DHCP_DB As New CL_DB_DHCP

        ' Both lists must be loaded first, because Services_Counter and DHCP_counter bound the
        ' loops and column 0 of each row is the sensor key passed to the insert.
        DHCP_DB.Sensor_Service_auslesen()
        DHCP_DB.Sensor_DHCP_auslesen()

        While Services_Counter < DHCP_DB.Services_Counter
            DHCP_DB.Sensor_Service_Data_eintragen(DHCP_DB.Services.GetValue(Services_Counter, 0), DHCP_running())
            Services_Counter = Services_Counter + 1
        End While

        Services_Counter = 0

        While Services_Counter < DHCP_DB.DHCP_counter
            DHCP_DB.Sensor_DHCP_Data_eintragen(DHCP_DB.DHCP.GetValue(Services_Counter, 0), Free_IPs())
            Services_Counter = Services_Counter + 1
        End While

    End Sub

    ''' <summary>
    ''' Evaluates every DHCP sensor against its threshold. It calls services_aktualisieren_aktiv
    ''' first so the latest free-address sample is stored before Sensor_aktiv_DHCP_auslesen reads it
    ''' back.
    ''' </summary>
    Public Sub dhcp_auslesen_aktiv()
        Dim Services_Counter As Integer = 0
        Dim start_status As String = ""
        Dim Mail_Create As Boolean = False
        Dim Mail_Module As New CL_Mail
        Dim Mail_Body As String = ""
        Dim DHCP_DB As New CL_DB_DHCP

        services_aktualisieren_aktiv()

        'Services auslesen

        DHCP_DB.Sensor_DHCP_auslesen()

        While Services_Counter < DHCP_DB.DHCP_counter 'alle Services durchgehen

            ' Loads this sensor's current sample into DHCP_aktiv (index 2 is the value, index 3 is
            ' used as the time in mails); aktiv_status_dhcp then decides whether the sensor is
            ' evaluated at all.
            DHCP_DB.Sensor_aktiv_DHCP_auslesen(DHCP_DB.DHCP.GetValue(Services_Counter, 0))

            Mail_Create = False

            If DHCP_DB.aktiv_status_dhcp Then 'aktiv Prüfung

                ' The sample must be strictly greater than the threshold in column 1: with
                ' threshold 10, a value of 11 is stored as the status 11, while 10 or 5 produce
                ' the ALARM text and request a mail.
                If CInt(DHCP_DB.DHCP_aktiv.GetValue(2)) > CInt(DHCP_DB.DHCP.GetValue(Services_Counter, 1)) Then
                    start_status = DHCP_DB.DHCP_aktiv.GetValue(2)
                Else
                    start_status = "ALARM - mail send - please reactivate after correcting the error"
                    Mail_Create = True
                End If

                'letsten Status auslesen
                If DHCP_DB.DHCP_Status_Auslesen(DHCP_DB.DHCP.GetValue(Services_Counter, 0)) <> start_status And DHCP_DB.DHCP_Status_Auslesen(DHCP_DB.DHCP.GetValue(Services_Counter, 0)).Contains("ALARM") = False Then
                    'Wenn der Service aus ist, Status treffend aktualisieren
                    DHCP_DB.DHCP_Status_Update(DHCP_DB.DHCP.GetValue(Services_Counter, 0), start_status)

                    ' A mail is built only when the status actually changed to the alarm text; a
                    ' change to a new normal value is written but sends nothing.
                    If Mail_Create = True Then
                        Dim mail_body_user As String = ""
                        Dim mail_subject_user As String = ""
                        Dim Settings_DB As New CL_DB_Settings

                        ' Global default templates are read every time but used only when the
                        ' sensor's own subject or body is an empty string.
                        Settings_DB.Mail_subject_auslesen()
                        Settings_DB.Mail_body_auslesen()

                        mail_subject_user = DHCP_DB.Get_Mail_Subject_DHCP(DHCP_DB.DHCP.GetValue(Services_Counter, 0))
                        mail_body_user = DHCP_DB.Get_Mail_Body_DHCP(DHCP_DB.DHCP.GetValue(Services_Counter, 0))

                        If mail_subject_user = "" Then
                            mail_subject_user = Settings_DB.mail_subject_dhcp
                        End If

                        If mail_body_user = "" Then
                            mail_body_user = Settings_DB.mail_body_dhcp
                        End If
                        'Hashvalues austauschen

                        mail_body_user = Replace(mail_body_user, "$computername", My.Computer.Name)
                        ' $dhcpstatus receives the raw sample rather than the ALARM text, so the
                        ' mail reports the value that breached the threshold.
                        mail_body_user = Replace(mail_body_user, "$dhcptime", DHCP_DB.DHCP_aktiv.GetValue(3))
                        mail_body_user = Replace(mail_body_user, "$dhcpstatus", DHCP_DB.DHCP_aktiv.GetValue(2))

                        mail_subject_user = Replace(mail_subject_user, "$computername", My.Computer.Name)
                        mail_subject_user = Replace(mail_subject_user, "$dhcptime", DHCP_DB.DHCP_aktiv.GetValue(3))
                        mail_subject_user = Replace(mail_subject_user, "$dhcpstatus", DHCP_DB.DHCP_aktiv.GetValue(2))

                        ' The alarm status is already stored at this point, so with mail disabled
                        ' for the sensor it stays latched without contacting anyone; recipients
                        ' and their count are loaded into MailTo_DHCP and MailTo_Counter_DHCP just
                        ' before sending.
                        If DHCP_DB.Mail_aktiv_DHCP(DHCP_DB.DHCP.GetValue(Services_Counter, 0)) = True Then
                            DHCP_DB.Get_All_Mail_To_DHCP(DHCP_DB.DHCP.GetValue(Services_Counter, 0))
                            Mail_Module.SMTP_Mail_Send(mail_subject_user, mail_body_user, "", True, DHCP_DB.MailTo_DHCP, DHCP_DB.MailTo_Counter_DHCP)
                        End If
                    End If

                End If

            End If
            Services_Counter = Services_Counter + 1

        End While

    End Sub

    ''' <summary>
    ''' Evaluates each service sensor from the stored samples; unlike dhcp_auslesen_aktiv it does
    ''' not refresh them first.
    ''' </summary>
    Public Sub services_auslesen_aktiv()
        Dim Services_Counter As Integer = 0
        Dim start_status As String = ""
        Dim Status_Mail As String = ""
        Dim Mail_Create As Boolean = False
        Dim Mail_Module As New CL_Mail
        Dim Mail_Body As String = ""
        Dim DHCP_DB As New CL_DB_DHCP

        'Services auslesen

        DHCP_DB.Sensor_Service_auslesen()

        While Services_Counter < DHCP_DB.Services_Counter 'alle Services durchgehen

            DHCP_DB.Sensor_aktiv_Service_auslesen(DHCP_DB.Services.GetValue(Services_Counter, 0))

            Mail_Create = False

            If DHCP_DB.aktiv_status_service Then 'aktiv Prüfung

                If DHCP_DB.Service_aktiv.GetValue(2) = "True" Then
                    ' start_status feeds the $dhcpstatus placeholder while Status_Mail is what
                    ' gets stored and compared, so a stopped service is stored as the ALARM text
                    ' but reported in the mail as stopped.
                    start_status = "running"
                    Status_Mail = "running"
                Else
                    start_status = "stopped"
                    Status_Mail = "ALARM - mail send - please reactivate after correcting the error"
                    Mail_Create = True
                End If

                If DHCP_DB.Service_Status_Auslesen(DHCP_DB.Services.GetValue(Services_Counter, 0)) <> Status_Mail And DHCP_DB.Service_Status_Auslesen(DHCP_DB.Services.GetValue(Services_Counter, 0)).Contains("ALARM") = False Then
                    'Wenn der Service aus ist, Status treffend aktualisieren
                    DHCP_DB.Service_Status_Update(DHCP_DB.Services.GetValue(Services_Counter, 0), Status_Mail)

                    If Mail_Create = True Then
                        Dim mail_body_user As String = ""
                        Dim mail_subject_user As String = ""
                        Dim Settings_DB As New CL_DB_Settings

                        Settings_DB.Mail_subject_auslesen()
                        Settings_DB.Mail_body_auslesen()

                        mail_subject_user = DHCP_DB.Get_Mail_Subject_Service(DHCP_DB.Services.GetValue(Services_Counter, 0))
                        mail_body_user = DHCP_DB.Get_Mail_Body_Service(DHCP_DB.Services.GetValue(Services_Counter, 0))

                        If mail_subject_user = "" Then
                            mail_subject_user = Settings_DB.mail_subject_dhcp_service
                        End If

                        If mail_body_user = "" Then
                            mail_body_user = Settings_DB.mail_body_dhcp_service
                        End If
                        'Hashvalues austauschen

                        mail_body_user = Replace(mail_body_user, "$computername", My.Computer.Name)
                        mail_body_user = Replace(mail_body_user, "$dhcptime", DHCP_DB.Service_aktiv.GetValue(3))
                        mail_body_user = Replace(mail_body_user, "$dhcpstatus", start_status)
                        ' $dhcpservice is filled with the fixed text dhcpsc, not with the sensor
                        ' key.
                        mail_body_user = Replace(mail_body_user, "$dhcpservice", "dhcpsc")

                        mail_subject_user = Replace(mail_subject_user, "$computername", My.Computer.Name)
                        mail_subject_user = Replace(mail_subject_user, "$dhcptime", DHCP_DB.Service_aktiv.GetValue(3))
                        mail_subject_user = Replace(mail_subject_user, "$dhcpstatus", start_status)
                        mail_subject_user = Replace(mail_subject_user, "$dhcpservice", "dhcpsc")

                        If DHCP_DB.Mail_aktiv_Service(DHCP_DB.Services.GetValue(Services_Counter, 0)) = True Then
                            DHCP_DB.Get_All_Mail_To_Service(DHCP_DB.Services.GetValue(Services_Counter, 0))
                            Mail_Module.SMTP_Mail_Send(mail_subject_user, mail_body_user, "", True, DHCP_DB.MailTo_Service, DHCP_DB.MailTo_Counter_Service)
                        End If
                    End If

                End If

            End If
            Services_Counter = Services_Counter + 1

        End While

    End Sub
    ''' <summary>
    ''' Returns AddressesAvailable from Get-DhcpServerv4Statistics. The table text is split at
    ''' carriage returns, and the first three pieces (leading blank, column header, dash underline)
    ''' are skipped. Every later piece that is neither empty nor a lone line feed is assigned to the
    ''' result, so the last such piece wins. If no piece qualifies, the result is 0.
    ''' </summary>
    Public Function Free_IPs() As Integer
        Dim DHCPSTat() As String
        Dim IP_Anzahl As Integer = 0
        Dim Security_cc As Integer = 0

        DHCPSTat = PS_Befehl("Get-DhcpServerv4Statistics -ComputerName localhost | Select-object -Property AddressesAvailable").Split(ControlChars.Cr)
        For Each DHCP_value In DHCPSTat
            If Security_cc > 2 Then
                If DHCP_value <> "" And DHCP_value <> vbLf Then
                    IP_Anzahl = DHCP_value
                End If
            End If
            Security_cc = Security_cc + 1
        Next
        Return IP_Anzahl
    End Function
    ''' <summary>
    ''' Scans every installed service for the name DHCPServer; the loop does not stop early, and the
    ''' result is True if any entry matches.
    ''' </summary>
    Public Function DHCP_Exist() As Boolean
        Dim Dienst_arr() As System.ServiceProcess.ServiceController
        Dim DHCP_IST As Boolean = False
        Dim DHCP_Service As String = "DHCPServer"

        Dienst_arr = ServiceProcess.ServiceController.GetServices()
        For Each Dienst In Dienst_arr
            If Dienst.ServiceName = DHCP_Service Then
                DHCP_IST = True
            End If
        Next
        Return DHCP_IST
    End Function
    ''' <summary>
    ''' True only when DHCPServer is installed and its status is Running; a missing service or
    ''' states such as StartPending or Paused give False. The scan over GetServices guards the read
    ''' of rast.Status, because querying the status of a ServiceController for a service that is not
    ''' installed raises an exception.
    ''' </summary>
    Public Function DHCP_running() As Boolean
        Dim dienst As String = "DHCPServer"
        Dim rast As New System.ServiceProcess.ServiceController(dienst)
        Dim Dienst_arr() As System.ServiceProcess.ServiceController
        Dim Status As Boolean = False
        Dienst_arr = System.ServiceProcess.ServiceController.GetServices()
        For Each dv In Dienst_arr
            If dv.ServiceName = dienst Then
                If rast.Status = System.ServiceProcess.ServiceControllerStatus.Running Then
                    Status = True
                End If
            End If
        Next
        Return Status
    End Function
    ''' <summary>
    ''' Runs a script in a new default runspace and returns its output as text. Out-String is
    ''' appended so objects are rendered as the console would show them, tables included, and each
    ''' resulting string is appended with a trailing line break.
    ''' </summary>
    Public Function PS_Befehl(ByVal Befehl1 As String) As String
        Dim Runspace As Runspace = RunspaceFactory.CreateRunspace()
        Runspace.Open()
        Dim Pipeline1 As Pipeline = Runspace.CreatePipeline()
        Pipeline1.Commands.AddScript(Befehl1)
        Pipeline1.Commands.Add("Out-String")
        Dim Results As Collection(Of PSObject) = Pipeline1.Invoke()
        Runspace.Close()
        Dim stringbuilder As New StringBuilder()
        For Each obj As PSObject In Results
            stringbuilder.AppendLine(obj.ToString())
        Next
        PS_Befehl = stringbuilder.ToString()
    End Function
End Class
