' Polls the local DHCP server and the sensors stored for it, then shows the results in the main
' form's sensor grid and sends alarm mail. services_aktualisieren_aktiv measures the service state
' and the free address count and writes them to the database through CL_DB_DHCP.
' dhcp_auslesen_aktiv and services_auslesen_aktiv read those stored values back, compare them,
' colour the grid rows, latch an alarm status and send mail once per alarm. Free_IPs gets its
' count by running a PowerShell cmdlet through PS_Befehl, but only after DHCP_Exist and
' DHCP_running confirm the service.
Imports System.ServiceProcess
Imports System.Management
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System.Collections.ObjectModel

Public Class CL_DHCP

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Stores a fresh measurement for every configured service sensor and DHCP sensor. Both sensor
    ''' lists must be loaded before the loops read Services and DHCP and their counters.
    ''' </summary>
    Public Sub services_aktualisieren_aktiv()
        Dim db_DHCP As New CL_DB_DHCP
        Dim counter As Integer = 0

        db_DHCP.Sensor_Service_auslesen()

        db_DHCP.Sensor_DHCP_auslesen()

        While counter < db_DHCP.Services_Counter
            ' DHCP_running is called again for each sensor, and its Boolean result is stored as
            ' that sensor's data.
            db_DHCP.Sensor_Service_Data_eintragen(db_DHCP.Services(counter, 0), DHCP_running)
            counter += 1
        End While

        counter = 0

        While counter < db_DHCP.DHCP_counter
            ' Free_IPs runs for each DHCP sensor, so the PowerShell query runs once per sensor and
            ' not once per pass.
            db_DHCP.Sensor_DHCP_Data_eintragen(db_DHCP.DHCP(counter, 0), Free_IPs)
            counter += 1
        End While

    End Sub

    'Sub, die die benötigten Daten für das erstellen des DHCP aktiv sensors parst

    Public Sub dhcp_auslesen_aktiv()
        Dim db_dhcp As New CL_DB_DHCP
        Dim counter As Integer = 0
        ' The row count is read once, so rows added to the grid while this runs are not scanned.
        Dim sensor_anzahl As Integer = Form1.dgv_sensor.Rows.Count
        Dim sensor_counter As Integer = 0
        Dim name_zum_vergleich As String = ""
        Dim status_zum_eintragen As String = ""
        Dim senden As Boolean = False
        Dim mailobj As New CL_Mail
        Dim body As String = ""

        db_dhcp.Sensor_DHCP_auslesen()
        While counter < db_dhcp.DHCP_counter

            ' Loads DHCP_aktiv and aktiv_status_dhcp for this sensor, and every later check in the
            ' row loop reads them. Each grid row is compared against the key "dhcpip" plus the
            ' sensor id, so only the matching row is updated.
            db_dhcp.Sensor_aktiv_DHCP_auslesen(db_dhcp.DHCP(counter, 0))
            sensor_counter = 0

            While sensor_counter < sensor_anzahl

                If Form1.dgv_sensor.Item(0, sensor_counter).Value = "dhcpip" & db_dhcp.DHCP(counter, 0) Then
                    ' Reset for each matching row so that mail is only considered when this row's
                    ' own check fails.
                    senden = False

                    If db_dhcp.aktiv_status_dhcp = True Then
                        ' DHCP_aktiv(2) is the measured value and DHCP(counter, 1) is the limit.
                        ' The check passes only when the value is strictly above the limit. With a
                        ' limit of 10, a value of 25 turns green and stores "25", while a value of
                        ' 10 or 5 turns red and raises the alarm.
                        If CInt(db_dhcp.DHCP_aktiv(2)) > CInt(db_dhcp.DHCP(counter, 1)) Then

                            name_zum_vergleich = db_dhcp.DHCP_aktiv(2)
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(5).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(8).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(1).Style.BackColor = Color.LightGreen
                            status_zum_eintragen = db_dhcp.DHCP_aktiv(2)

                        Else

                            name_zum_vergleich = db_dhcp.DHCP_aktiv(2)
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(5).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(8).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            status_zum_eintragen = "ALARM - mail send - please reactivate after correcting the error"
                            senden = True
                        End If
                        ' A stored alarm keeps the status cell red even when the current value is
                        ' back above the limit.
                        If db_dhcp.DHCP_Status_Auslesen(db_dhcp.DHCP(counter, 0)).Contains("ALARM") Then
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(8).Style.ForeColor = Color.Red
                        End If

                        ' The status is written only when it changed and the stored one is not
                        ' already an alarm. This latches the alarm: with a stored alarm and a new
                        ' value of 30, nothing is written and no further mail goes out until the
                        ' stored status is reset elsewhere. The alarm mail is therefore sent only
                        ' on the transition into the alarm.
                        If db_dhcp.DHCP_Status_Auslesen(db_dhcp.DHCP(counter, 0)) <> status_zum_eintragen And db_dhcp.DHCP_Status_Auslesen(db_dhcp.DHCP(counter, 0)).Contains("ALARM") = False Then
                            db_dhcp.DHCP_Status_Update(db_dhcp.DHCP(counter, 0), status_zum_eintragen)

                            If senden = True Then
                                '#### mail senden ####
                                Dim db_allgemein As New CL_DB_Settings
                                Dim mail_subject1 As String = ""


                                db_allgemein.Mail_subject_auslesen()
                                db_allgemein.Mail_body_auslesen()


                                ' A subject or body set for this sensor takes priority, and an
                                ' empty one falls back to the global DHCP template loaded from
                                ' CL_DB_Settings.
                                mail_subject1 = db_dhcp.Get_Mail_Subject_DHCP(db_dhcp.DHCP(counter, 0))
                                body = db_dhcp.Get_Mail_Body_DHCP(db_dhcp.DHCP(counter, 0))

                                If mail_subject1 = "" Then
                                    mail_subject1 = db_allgemein.mail_subject_dhcp
                                End If

                                If body = "" Then
                                    body = db_allgemein.mail_body_dhcp
                                End If

                                ' Fills in the placeholders with the machine name, the measurement
                                ' time in DHCP_aktiv(3) and the measured value.
                                body = Replace(body, "$computername", My.Computer.Name)
                                body = Replace(body, "$dhcptime", db_dhcp.DHCP_aktiv(3))
                                body = Replace(body, "$dhcpstatus", db_dhcp.DHCP_aktiv(2))
                                mail_subject1 = Replace(mail_subject1, "$computername", My.Computer.Name)
                                mail_subject1 = Replace(mail_subject1, "$dhcptime", db_dhcp.DHCP_aktiv(3))
                                mail_subject1 = Replace(mail_subject1, "$dhcpstatus", db_dhcp.DHCP_aktiv(2))

                                ' Recipients are loaded only when mail is switched on for this
                                ' sensor. The send then uses the MailTo_DHCP array and its
                                ' counter.
                                If db_dhcp.Mail_aktiv_DHCP(db_dhcp.DHCP(counter, 0)) = True Then
                                    db_dhcp.Get_All_Mail_To_DHCP(db_dhcp.DHCP(counter, 0))
                                    mailobj.SMTP_Mail_Send(mail_subject1, body, "", True, db_dhcp.MailTo_DHCP, db_dhcp.MailTo_Counter_DHCP)
                                End If
                            End If
                        End If

                        ' The stored status is read again after the update, so the cell shows what
                        ' the database now holds and not the locally computed text.
                        Form1.dgv_sensor.Item(8, sensor_counter).Value = db_dhcp.DHCP_Status_Auslesen(db_dhcp.DHCP(counter, 0))
                        Form1.dgv_sensor.Item(5, sensor_counter).Value = name_zum_vergleich
                        Form1.dgv_sensor.Item(7, sensor_counter).Value = db_dhcp.DHCP_aktiv(3)

                    End If
                End If
                sensor_counter += 1
            End While


            counter += 1

        End While
    End Sub

    ''' <summary>
    ''' Does the same compare, alarm and mail cycle for the service sensors. Grid rows are matched
    ''' by the key "dhcpsc" plus the sensor id, and the check is whether the stored running flag is
    ''' true.
    ''' </summary>
    Public Sub services_auslesen_aktiv()
        Dim db_dhcp As New CL_DB_DHCP
        Dim counter As Integer = 0
        Dim sensor_anzahl As Integer = Form1.dgv_sensor.Rows.Count
        Dim sensor_counter As Integer = 0
        Dim name_zum_vergleich As String = ""
        Dim status_zum_eintragen As String = ""
        Dim senden As Boolean = False
        Dim mailobj As New CL_Mail
        Dim body As String = ""

        db_dhcp.Sensor_Service_auslesen()
        While counter < db_dhcp.Services_Counter

            ' Loads Service_aktiv and aktiv_status_service for this sensor before its grid row is
            ' searched.
            db_dhcp.Sensor_aktiv_Service_auslesen(db_dhcp.Services(counter, 0))
            sensor_counter = 0

            While sensor_counter < sensor_anzahl

                If Form1.dgv_sensor.Item(0, sensor_counter).Value = "dhcpsc" & db_dhcp.Services(counter, 0) Then
                    senden = False

                    If db_dhcp.aktiv_status_service = True Then

                        ' The running flag is compared as the text "True". This matches how
                        ' services_aktualisieren_aktiv stored the Boolean from DHCP_running, and
                        ' any other text counts as stopped.
                        If db_dhcp.Service_aktiv(2) = "True" Then

                            name_zum_vergleich = "running"
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(5).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(8).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(1).Style.BackColor = Color.LightGreen
                            status_zum_eintragen = "running"

                        Else

                            name_zum_vergleich = "stopped"
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(5).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(8).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(sensor_counter).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            status_zum_eintragen = "ALARM - mail send - please reactivate after correcting the error"
                            senden = True
                        End If

                        ' Uses the same latch as the DHCP check. A service that stops writes the
                        ' alarm once and mails once, and a later restart does not clear the stored
                        ' alarm.
                        If db_dhcp.Service_Status_Auslesen(db_dhcp.Services(counter, 0)) <> status_zum_eintragen And db_dhcp.Service_Status_Auslesen(db_dhcp.Services(counter, 0)).Contains("ALARM") = False Then
                            db_dhcp.Service_Status_Update(db_dhcp.Services(counter, 0), status_zum_eintragen)

                            If senden = True Then
                                '#### mail senden ####
                                Dim db_allgemein As New CL_DB_Settings
                                Dim mail_subject1 As String = ""

                                db_allgemein.Mail_subject_auslesen()
                                db_allgemein.Mail_body_auslesen()

                                ' A per-sensor subject or body overrides the global DHCP service
                                ' template, and an empty value falls back to it.
                                mail_subject1 = db_dhcp.Get_Mail_Subject_Service(db_dhcp.Services(counter, 0))
                                body = db_dhcp.Get_Mail_Body_Service(db_dhcp.Services(counter, 0))

                                If mail_subject1 = "" Then
                                    mail_subject1 = db_allgemein.mail_subject_dhcp_service
                                End If

                                If body = "" Then
                                    body = db_allgemein.mail_body_dhcp_service
                                End If

                                ' "$dhcpstatus" becomes "running" or "stopped", and "$dhcpservice"
                                ' is always replaced by the fixed text "dhcpsc".
                                body = Replace(body, "$computername", My.Computer.Name)
                                body = Replace(body, "$dhcptime", db_dhcp.Service_aktiv(3))
                                body = Replace(body, "$dhcpstatus", name_zum_vergleich)
                                body = Replace(body, "$dhcpservice", "dhcpsc")

                                mail_subject1 = Replace(mail_subject1, "$computername", My.Computer.Name)
                                mail_subject1 = Replace(mail_subject1, "$dhcptime", db_dhcp.Service_aktiv(3))
                                mail_subject1 = Replace(mail_subject1, "$dhcpstatus", name_zum_vergleich)
                                mail_subject1 = Replace(mail_subject1, "$dhcpservice", "dhcpsc")

                                ' Mail goes only to the recipients of this service sensor, and
                                ' only when mail is active for it.
                                If db_dhcp.Mail_aktiv_Service(db_dhcp.Services(counter, 0)) = True Then
                                    db_dhcp.Get_All_Mail_To_Service(db_dhcp.Services(counter, 0))
                                    mailobj.SMTP_Mail_Send(mail_subject1, body, "", True, db_dhcp.MailTo_Service, db_dhcp.MailTo_Counter_Service)

                                End If

                            End If
                        End If

                        ' Shows the stored status, the running or stopped text and the measurement
                        ' time from Service_aktiv(3).
                        Form1.dgv_sensor.Item(8, sensor_counter).Value = db_dhcp.Service_Status_Auslesen(db_dhcp.Services(counter, 0))
                        Form1.dgv_sensor.Item(5, sensor_counter).Value = name_zum_vergleich
                        Form1.dgv_sensor.Item(7, sensor_counter).Value = db_dhcp.Service_aktiv(3)

                    End If
                End If
                sensor_counter += 1
            End While


            counter += 1

        End While
    End Sub



    ''' <summary>
    ''' Returns 0 when the DHCP service is missing or not running, and otherwise the address count
    ''' parsed from the cmdlet's table output.
    ''' </summary>
    Public Function Free_IPs() As Integer
        Dim counter As Integer = 0
        Dim ipcount As Integer = 0
        Dim powershell_output As String = ""
        Dim powershell_array() As String

        If DHCP_Exist() = True Then

            If DHCP_running() = True Then

                counter = 0
                ' Selecting the single property AddressesAvailable gives a table text from
                ' PS_Befehl: a blank line, the column header and a dash line, followed by the
                ' value rows.
                powershell_output = PS_Befehl("Get-DhcpServerv4Statistics -ComputerName localhost | Select-object -Property AddressesAvailable")

                ' Depending on how the newline separator is split, entries can be empty or a bare
                ' line feed, and the check below skips both.
                powershell_array = powershell_output.Split(vbNewLine)

                For Each res In powershell_array
                    ' Entries 0 to 2 are the blank line, the header and the dashes, so values
                    ' start at entry 3. Every later non-empty entry overwrites ipcount, so the
                    ' last value row is the one returned.
                    If counter > 2 Then
                        If res <> "" And res <> vbLf Then
                            ipcount = CInt(res)
                        End If
                    End If


                    counter += 1
                Next
            End If
        End If

        Return ipcount
    End Function

    ''' <summary>
    ''' Lists all installed services and reports whether one has the service name "DHCPServer".
    ''' </summary>
    Public Function DHCP_Exist() As Boolean
        Dim dhcp_exist_local As Boolean = False
        Dim service_name As String = "DHCPServer"
        Dim sc As ServiceController() = ServiceController.GetServices()
        For Each Sc2 As ServiceController In sc
            If Sc2.ServiceName = service_name Then
                dhcp_exist_local = True
            End If
        Next

        Return dhcp_exist_local
    End Function

    ''' <summary>
    ''' Checks that the service is installed before reading its status, so a missing service returns
    ''' False without querying the controller's Status. The Boolean declared as Nothing starts as
    ''' False, so False is also returned when the service is installed but not running.
    ''' </summary>
    Public Function DHCP_running() As Boolean
        Dim service_name As String = "DHCPServer"
        Dim servicerunning As Boolean = Nothing
        ' Specify the name of the service to monitor
        Dim myService As New ServiceController(service_name)
        Dim sc As ServiceController() = ServiceController.GetServices()
        For Each Sc2 As ServiceController In sc
            If Sc2.ServiceName = service_name Then
                If myService.Status = ServiceControllerStatus.Running Then

                    servicerunning = True
                End If
            End If
        Next

        Return servicerunning
    End Function

    ''' <summary>
    ''' Runs a script in a new local PowerShell runspace and returns its output as one string. The
    ''' runspace is opened and closed for each call.
    ''' </summary>
    Public Function PS_Befehl(ByVal Befehl1 As String) As String
        ' Powershell-Session erstellen
        Dim rs As Runspace = RunspaceFactory.CreateRunspace()
        ' Powershell-Session starten
        rs.Open()
        ' Pipeline erstellen, um Powershell-Befehle einzufügen
        Dim ps As Pipeline = rs.CreatePipeline()
        ' Powershell-Befehl in die Pipeline einfügen
        ps.Commands.AddScript(Befehl1)
        ' Ausgabe konvertieren
        ps.Commands.Add("Out-String")

        ' Powershell-Befehle ausführen
        Dim Result1 As Collection(Of PSObject) = ps.Invoke()
        ' Powershell-Session schließen
        rs.Close()

        ' Each PSObject from Out-String is already formatted text, and each one is appended with
        ' its own line break. The callers split this on line breaks and skip a fixed number of
        ' header lines.
        Dim stringBuilder1 As New System.Text.StringBuilder()

        ' Ergebnis ausgeben
        For Each obj As PSObject In Result1
            stringBuilder1.AppendLine(obj.ToString())
        Next

        Dim output As String = stringBuilder1.ToString()
        Return output
    End Function
End Class
