' Reads drive models, serial numbers and health status with wmic, run inside a PowerShell
' runspace, and links them to the SMART sensors kept in CL_DB_Smart. Festplatten_daten_Auslesen
' fills the shared Smart array from three separate queries. smart_aktualisieren_aktiv matches
' those rows to sensors by serial number and stores each drive's status. smart_auslesen_aktiv
' reads the stored status back, latches an alarm text and sends mail, in the same way as the ping
' and service checks.
Imports System.Collections.ObjectModel
Imports System.Management
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System.Text

Public Class CL_Smart

    Public Smart_Counter As Integer
    ''' <summary>
    ''' Festplatten_daten_Auslesen fills column 0 with the model, column 1 with the serial number
    ''' and column 2 with the status. Smart_Counter is the number of drives found.
    ''' </summary>
    Public Smart(100, 2) As String

    Public Sub smart_auslesen_aktiv()


        Dim DB_Smart As New CL_DB_Smart
        Dim counter As Integer = 0
        Dim status_Smart As String = ""
        Dim Service_Log As String = ""
        Dim Smart_alarm As Boolean = False
        Dim SMTP As New CL_Mail
        Dim mail_body As String = ""

        DB_Smart.Sensor_Smart_auslesen()

        While counter < DB_Smart.Smart_Counter
            DB_Smart.Sensor_aktiv_SMART_auslesen(DB_Smart.Smart(counter, 0))
            Smart_alarm = False

            If DB_Smart.aktiv_status = True Then
                ' Only the exact text "OK" counts as healthy. Any other stored status, including
                ' an empty one, raises the alarm and becomes $smartstatus.
                If DB_Smart.Smart_Aktiv(2) = "OK" Then
                    status_Smart = "OK"
                    Service_Log = DB_Smart.Smart(counter, 1) & " - Status is OK"
                Else
                    status_Smart = DB_Smart.Smart_Aktiv(2)
                    Service_Log = "ALARM - mail send - please reactivate after correcting the error"
                    Smart_alarm = True

                End If

                ' As in the other checks, a stored text containing "ALARM" blocks any further
                ' update and mail for this drive.
                If DB_Smart.SMART_Status_Auslesen(DB_Smart.Smart(counter, 0)) <> Service_Log And DB_Smart.SMART_Status_Auslesen(DB_Smart.Smart(counter, 0)).Contains("ALARM") = False Then
                    DB_Smart.SMART_Status_Update(DB_Smart.Smart(counter, 0), Service_Log)
                    If Smart_alarm = True Then

                        Dim DB_Settings As New CL_DB_Settings
                        Dim mail_subject As String = ""

                        DB_Settings.Mail_subject_auslesen()
                        DB_Settings.Mail_body_auslesen()
                        mail_subject = DB_Smart.Get_Mail_Subject(DB_Smart.Smart(counter, 0))
                        mail_body = DB_Smart.Get_Mail_Body(DB_Smart.Smart(counter, 0))

                        If mail_subject = "" Then mail_subject = DB_Settings.mail_subject_smart
                        If mail_body = "" Then mail_body = DB_Settings.mail_body_smart

                        mail_body = Replace(mail_body, "$computername", My.Computer.Name)
                        mail_body = Replace(mail_body, "$smarttime", DB_Smart.Smart_Aktiv(3))
                        mail_body = Replace(mail_body, "$smartmodel", DB_Smart.Smart(counter, 1))
                        mail_body = Replace(mail_body, "$smartserial", DB_Smart.Smart(counter, 2))
                        mail_body = Replace(mail_body, "$smartstatus", status_Smart)

                        mail_subject = Replace(mail_subject, "$computername", My.Computer.Name)
                        mail_subject = Replace(mail_subject, "$smarttime", DB_Smart.Smart_Aktiv(3))
                        mail_subject = Replace(mail_subject, "$smartmodel", DB_Smart.Smart(counter, 1))
                        mail_subject = Replace(mail_subject, "$smartserial", DB_Smart.Smart(counter, 2))
                        mail_subject = Replace(mail_subject, "$smartstatus", status_Smart)

                        If DB_Smart.Mail_aktiv(DB_Smart.Smart(counter, 0)) = True Then
                            DB_Smart.Get_All_Mail_To(DB_Smart.Smart(counter, 0))
                            SMTP.SMTP_Mail_Send(mail_subject, mail_body, "", True, DB_Smart.MailTo, DB_Smart.MailTo_Counter)
                        End If

                    End If
                End If
            End If
            counter = counter + 1
        End While
    End Sub

    ''' <summary>
    ''' For each sensor, the serial number in column 2 of its database row is compared with column 1
    ''' of every local drive row, and the matching drive's status is written. A sensor matching no
    ''' drive gets no write. If several drives match, each one is written and the last one stays.
    ''' </summary>
    Public Sub smart_aktualisieren_aktiv()
        Dim DB_SMART As New CL_DB_Smart
        Dim counter As Integer = 0
        Dim smart_data As String = ""
        Dim disk_counter As Integer = 0


        DB_SMART.Sensor_Smart_auslesen()
        ' This must run before the loop, because the comparison reads the Smart rows it fills.
        Festplatten_daten_Auslesen()

        While counter < DB_SMART.Smart_Counter

            smart_data = ""
            disk_counter = 0
            While disk_counter < Smart_Counter
                If Smart(disk_counter, 1) = DB_SMART.Smart(counter, 2) Then
                    smart_data = Smart(disk_counter, 2)
                    DB_SMART.Sensor_SMART_Data_eintragen(DB_SMART.Smart(counter, 0), smart_data)
                End If
                disk_counter += 1
            End While
            counter += 1
        End While


    End Sub

    ''' <summary>
    ''' Each of the three queries fills one column by position. Row n therefore describes one drive
    ''' only if wmic lists the drives in the same order every time. Smart_Counter comes from the
    ''' model query alone, and rows 0 to 99 are cleared first.
    ''' </summary>
    Public Sub Festplatten_daten_Auslesen()
        Dim status_data As String = PS_Befehl("wmic diskdrive get model")
        Dim str_array() As String
        Dim counter As Integer = 0
        Dim disk_counter As Integer = 0

        For x = 0 To 99
            Smart(x, 0) = ""
            Smart(x, 1) = ""
            Smart(x, 2) = ""
        Next x

        counter = 0
        str_array = Split(status_data, vbNewLine)

        While counter < str_array.Length
            ' Empty lines and the first two lines of the output are skipped; every other line
            ' counts as one drive.
            If str_array(counter) = "" Then
            ElseIf counter > 1 Then

                ' Deleting each pair of spaces strips column padding. "Disk X   " becomes "Disk X
                ' " (three spaces leave one), and the trim below reduces that to "Disk X". A
                ' single space inside a value survives, but a double space inside it is removed
                ' too.
                str_array(counter) = Replace(str_array(counter), "  ", "")

                If Right(str_array(counter), 1) = " " Then
                    str_array(counter) = str_array(counter).TrimEnd(" "c)
                End If
                Smart(disk_counter, 0) = str_array(counter)
                disk_counter = disk_counter + 1

            End If
            counter = counter + 1
        End While

        Smart_Counter = disk_counter

        status_data = PS_Befehl("wmic diskdrive get serialnumber")
        counter = 0
        disk_counter = 0
        str_array = Split(status_data, vbNewLine)

        While counter < str_array.Length
            If str_array(counter) = "" Then
            ElseIf counter > 1 Then

                str_array(counter) = Replace(str_array(counter), "  ", "")

                If Right(str_array(counter), 1) = " " Then
                    str_array(counter) = str_array(counter).TrimEnd(" "c)
                End If
                Smart(disk_counter, 1) = str_array(counter)
                disk_counter = disk_counter + 1

            End If
            counter = counter + 1
        End While

        status_data = PS_Befehl("wmic diskdrive get status")
        counter = 0
        disk_counter = 0
        str_array = Split(status_data, vbNewLine)

        While counter < str_array.Length
            If str_array(counter) = "" Then
            ElseIf counter > 1 Then

                str_array(counter) = Replace(str_array(counter), "  ", "")

                If Right(str_array(counter), 1) = " " Then
                    str_array(counter) = str_array(counter).TrimEnd(" "c)
                End If
                Smart(disk_counter, 2) = str_array(counter)
                disk_counter = disk_counter + 1

            End If
            counter = counter + 1
        End While

    End Sub

    ''' <summary>
    ''' Runs the text as a script in a new runspace and pipes it through Out-String, so the
    ''' console-formatted output comes back as text. Each result object is appended with a line
    ''' break, and the runspace is closed once Invoke returns.
    ''' </summary>
    Public Function PS_Befehl(Befehl As String) As String
        Dim psRunSpace As Runspace = RunspaceFactory.CreateRunspace()
        Dim psResult As Collection(Of PSObject)
        Dim psPipeline As Pipeline

        psRunSpace.Open()
        psPipeline = psRunSpace.CreatePipeline()

        psPipeline.Commands.AddScript(Befehl)
        psPipeline.Commands.Add("Out-String")
        psResult = psPipeline.Invoke()
        psRunSpace.Close()

        Dim psStr As New StringBuilder()
        For Each rs As PSObject In psResult
            psStr.AppendLine(rs.ToString())
        Next
        Return psStr.ToString()
    End Function

End Class
