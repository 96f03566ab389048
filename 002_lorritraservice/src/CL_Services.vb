' Checks Windows services by name and turns the stored results into status texts and alarm mails,
' in the same pattern as the ping sensors. services_aktualisieren_aktiv asks Dienst_pruefen
' whether each configured service runs and stores that Boolean through CL_DB_Services.
' services_auslesen_aktiv reads the stored value back per sensor, latches an alarm text and sends
' mail. Separately, Services_auslesen lists every service of this computer into the shared
' Services array through EnumWindowsServiceProcess.
Imports System.ServiceProcess

Public Class CL_Services


    ''' <summary>
    ''' Each filled row holds the display name in column 0 and the service name in column 1.
    ''' Services_Counter is the index where the next row is written.
    ''' </summary>
    Public Services(1000, 2) As String
    Public Services_Counter As Integer


    ''' <summary>
    ''' Clears columns 0 and 1 of rows 0 to 999 before the enumeration writes new rows starting at
    ''' Services_Counter.
    ''' </summary>
    Public Sub Services_auslesen()
        Dim Computer_Name As String = My.Computer.Name

        For i = 0 To 999
            Services(i, 0) = ""
            Services(i, 1) = ""
        Next

        EnumWindowsServiceProcess(Computer_Name)
    End Sub

    Public Sub services_aktualisieren_aktiv()
        Dim DB_Services As New CL_DB_Services
        Dim counter As Integer = 0

        DB_Services.Sensor_Service_auslesen()
        While counter < DB_Services.Services_Counter
            ' Column 0 of a database row is the key the result is stored under, and column 1 is
            ' the service name checked.
            DB_Services.Sensor_Service_Data_eintragen(DB_Services.Services(counter, 0), Dienst_pruefen(DB_Services.Services(counter, 1)))
            counter = counter + 1
        End While

    End Sub


    ''' <summary>
    ''' Status is read only after the name is found among the installed services. An unknown name
    ''' therefore returns False instead of reaching Status, which throws for a service that does not
    ''' exist. Every enumerated controller is disposed inside the loop.
    ''' </summary>
    Public Function Dienst_pruefen(Dienstname As String) As Boolean
        Dim dienststatus As Boolean = False
        Dim srv As New System.ServiceProcess.ServiceController(Dienstname)
        Dim diensteCollection() As System.ServiceProcess.ServiceController
        diensteCollection = System.ServiceProcess.ServiceController.GetServices()
        Dim dienst As System.ServiceProcess.ServiceController
        For Each dienst In diensteCollection
            If dienst.ServiceName = Dienstname Then
                If srv.Status = ServiceProcess.ServiceControllerStatus.Running Then
                    dienststatus = True
                End If
            End If
            dienst.Dispose()
        Next
        srv.Dispose()
        Return dienststatus
    End Function


    ''' <summary>
    ''' Results go into the shared Services array, not into the returned value. Any exception, such
    ''' as an unreachable computer name, is swallowed, and rows written before it remain.
    ''' </summary>
    Private Function EnumWindowsServiceProcess(
               Optional ByVal ComputerName As String = ".") As _
                   List(Of String)
        Dim Result As New List(Of String)
        Try
            Dim Service_List() As ServiceController =
                ServiceController.GetServices(ComputerName)

            For i = 0 To Service_List.Length - 1

                Services(Services_Counter, 0) = Service_List(i).DisplayName
                Services(Services_Counter, 1) = Service_List(i).ServiceName
                Services_Counter = Services_Counter + 1

            Next
            Return Result
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    Public Sub services_auslesen_aktiv()
        Dim DB_Diensteabfrage As New CL_DB_Services
        Dim counter As Integer = 0
        Dim status_Service As String = ""
        Dim Service_Log As String = ""
        Dim service_alarm As Boolean = False
        Dim SMTP As New CL_Mail
        Dim mail_body As String = ""

        DB_Diensteabfrage.Sensor_Service_auslesen()

        While counter < DB_Diensteabfrage.Services_Counter
            DB_Diensteabfrage.Sensor_aktiv_Service_auslesen(DB_Diensteabfrage.Services(counter, 0))
            service_alarm = False

            If DB_Diensteabfrage.aktiv_status = True Then
                ' The comparison is with "True", the text form of the Boolean that
                ' services_aktualisieren_aktiv stores.
                If DB_Diensteabfrage.Service_aktiv(2) = "True" Then
                    status_Service = "running"
                    Service_Log = "running"
                Else
                    status_Service = "stopped"
                    Service_Log = "ALARM - mail send - please reactivate after correcting the error"
                    service_alarm = True

                End If

                ' As with the ping sensors, a stored text containing "ALARM" blocks any further
                ' update and mail for this service.
                If DB_Diensteabfrage.Service_Status_Auslesen(DB_Diensteabfrage.Services(counter, 0)) <> Service_Log And DB_Diensteabfrage.Service_Status_Auslesen(DB_Diensteabfrage.Services(counter, 0)).Contains("ALARM") = False Then
                    DB_Diensteabfrage.Service_Status_Update(DB_Diensteabfrage.Services(counter, 0), Service_Log)
                    If service_alarm = True Then

                        Dim DB_Settings As New CL_DB_Settings
                        Dim mail_subject As String = ""

                        DB_Settings.Mail_subject_auslesen()
                        DB_Settings.Mail_body_auslesen()
                        mail_subject = DB_Diensteabfrage.Get_Mail_Subject(DB_Diensteabfrage.Services(counter, 0))
                        mail_body = DB_Diensteabfrage.Get_Mail_Body(DB_Diensteabfrage.Services(counter, 0))

                        If mail_subject = "" Then mail_subject = DB_Settings.mail_subject_services
                        If mail_body = "" Then mail_body = DB_Settings.mail_body_services

                        mail_body = Replace(mail_body, "$computername", My.Computer.Name)
                        mail_body = Replace(mail_body, "$servicetime", DB_Diensteabfrage.Service_aktiv(3))
                        ' $service is replaced last because it is a prefix of $service_name,
                        ' $servicetime and $servicestatus. Replaced first, "$service_name" would
                        ' become the service name followed by "_name".
                        mail_body = Replace(mail_body, "$service_name", DB_Diensteabfrage.Services(counter, 2))
                        mail_body = Replace(mail_body, "$servicestatus", status_Service)
                        mail_body = Replace(mail_body, "$service", DB_Diensteabfrage.Services(counter, 1))

                        mail_subject = Replace(mail_subject, "$computername", My.Computer.Name)
                        mail_subject = Replace(mail_subject, "$servicetime", DB_Diensteabfrage.Service_aktiv(3))
                        mail_subject = Replace(mail_subject, "$service_name", DB_Diensteabfrage.Services(counter, 2))
                        mail_subject = Replace(mail_subject, "$servicestatus", status_Service)
                        mail_subject = Replace(mail_subject, "$service", DB_Diensteabfrage.Services(counter, 1))

                        If DB_Diensteabfrage.Mail_aktiv(DB_Diensteabfrage.Services(counter, 0)) = True Then
                            DB_Diensteabfrage.Get_All_Mail_To(DB_Diensteabfrage.Services(counter, 0))
                            SMTP.SMTP_Mail_Send(mail_subject, mail_body, "", True, DB_Diensteabfrage.MailTo, DB_Diensteabfrage.MailTo_Counter)
                        End If

                    End If
                End If
            End If
            counter = counter + 1
        End While
    End Sub


End Class
