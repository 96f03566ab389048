' Lists Windows services and watches whether monitored ones are running. Services_auslesen fills
' the Services table with display names and service names through EnumWindowsServiceProcess.
' services_aktualisieren_aktiv checks each stored sensor with Dienst_pruefen and saves the Boolean
' through CL_DB_Services. services_auslesen_aktiv reads the results back into Form1's sensor grid.
' As with the ping sensors, the stored status text latches an alarm, so the alert mail is sent
' once per stop until the text is changed elsewhere.
Imports System.ServiceProcess
Public Class CL_Services
    ''' <summary>
    ''' Rows run from 0 to 1000. Column 0 gets the display name and column 1 the service name.
    ''' </summary>
    Public Services(1000, 2) As String
    Public Services_Counter As Integer
    ''' <summary>
    ''' Clears rows 0 to 999. Services_Counter is reset, so every call fills the table from the
    ''' first row.
    ''' </summary>
    Sub Services_auslesen()
        Dim COMPUTER As String = My.Computer.Name
        Dim c As Integer = 0
        Services_Counter = 0
        While c < 1000
            Services(c, 0) = ""
            Services(c, 1) = ""
            c = c + 1
        End While


        ' Results arrive through Services and Services_Counter, not through the returned list.
        EnumWindowsServiceProcess(COMPUTER)
    End Sub
    Sub services_aktualisieren_aktiv()
        Dim db As New CL_DB_Services
        Dim i As Integer
        Dim status As Boolean


        db.Sensor_Service_auslesen()
        While i < db.Services_Counter
            ' In db.Services, column 0 is the sensor ID, column 1 the service name and column 2
            ' the name used for $service_name. This layout differs from the Services table of this
            ' class.
            status = Dienst_pruefen(db.Services(i, 1))
            db.Sensor_Service_Data_eintragen(db.Services(i, 0), status)

            i = i + 1
        End While
    End Sub

    Sub services_auslesen_aktiv()
        Dim db As New CL_DB_Services
        Dim i As Integer = 0
        Dim g As Integer = (Form1.dgv_sensor).Rows.Count
        Dim z As Integer = 0
        Dim Status As String = ""
        Dim Fehlermeldung As String = ""
        Dim alarm As Boolean = False
        Dim Mail As New CL_Mail
        Dim MailBody As String = ""
        db.Sensor_Service_auslesen()


        'durchläuft jede auszuwertene Zeile in der Datenbank Service
        While i < db.Services_Counter

            'ist die Bedingung wahr, wird die Funktion CL_DB_Service.Sensor_aktiv_Service_auslesen aufgerufen um die konkreten Werte aktuell aus der DB auszulesen
            db.Sensor_aktiv_Service_auslesen(db.Services(i, 0))
            'Wenn der jeweillige Sensor aktiv ist wird der Status vom Sensor ausgewertet
            z = 0
            While z < g
                ' Rows match on "service" plus the sensor ID in the first grid column. g is read
                ' once.
                If (Form1.dgv_sensor)(0, z).Value = ("service" & db.Services(i, 0)) Then
                    alarm = False
                    If db.aktiv_status = True Then
                        ' The saved Boolean comes back as text, so only "True" counts as running.
                        ' Any other value, including an empty one, is treated as stopped and
                        ' raises the alarm.
                        If db.Service_aktiv(2) = "True" Then
                            Status = "running"

                            Form1.dgv_sensor.Rows(z).Cells(5).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(z).Cells(1).Style.BackColor = Color.LightGreen
                            ' The healthy text is fixed. It is saved only when the stored text is
                            ' neither "running" nor an alarm, as on the first check.
                            Fehlermeldung = "running"
                        Else
                            Status = "stopped"

                            Form1.dgv_sensor.Rows(z).Cells(5).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(z).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            Fehlermeldung = "ALARM - mail send - please reactivate after correcting the error"
                            alarm = True

                        End If
                        If db.Service_Status_Auslesen(db.Services(i, 0)).Contains("ALARM") Then

                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Red

                        End If

                        ' Saves only when the text has changed and no alarm is latched. The stop
                        ' that first writes the alarm text is also the only one that sends mail.
                        If db.Service_Status_Auslesen(db.Services(i, 0)) <> Fehlermeldung And db.Service_Status_Auslesen(db.Services(i, 0)).Contains("ALARM") = False Then
                            'Daten ändern, bereits eine Fehlermeldung vorhanden
                            db.Service_Status_Update(db.Services(i, 0), Fehlermeldung)

                            If alarm = True Then
                                'Bei alarm=true erste Ausführung --> Mail senden

                                Dim DB2 As New CL_DB_Settings
                                Dim MailSubject As String = ""
                                DB2.Mail_subject_auslesen()
                                DB2.Mail_body_auslesen()
                                MailSubject = db.Get_Mail_Subject(db.Services(i, 0))
                                MailBody = db.Get_Mail_Body(db.Services(i, 0))
                                If MailSubject = "" Then
                                    MailSubject = DB2.mail_subject_services
                                End If
                                If MailBody = "" Then
                                    MailBody = DB2.mail_body_services
                                End If
                                MailBody = Replace(MailBody, "$computername", My.Computer.Name)
                                ' "$service" is a prefix of the other placeholders, so it must be
                                ' replaced last. If it were replaced first, "$service_name" for a
                                ' service named abc would become "abc_name".
                                MailBody = Replace(MailBody, "$servicetime", db.Service_aktiv(3))
                                MailBody = Replace(MailBody, "$service_name", db.Services(i, 2))
                                MailBody = Replace(MailBody, "$servicestatus", Status)
                                MailBody = Replace(MailBody, "$service", db.Services(i, 1))
                                MailSubject = Replace(MailSubject, "$computername", My.Computer.Name)
                                MailSubject = Replace(MailSubject, "$servicetime", db.Service_aktiv(3))
                                MailSubject = Replace(MailSubject, "$service_name", db.Services(i, 2))
                                MailSubject = Replace(MailSubject, "$servicestatus", Status)
                                MailSubject = Replace(MailSubject, "$service", db.Services(i, 1))

                                If db.Mail_aktiv(db.Services(i, 0)) = True Then
                                    db.Get_All_Mail_To(db.Services(i, 0))
                                    ' Silent is True and the result is not checked, so a failed
                                    ' send shows nothing and the alarm stays latched.
                                    Mail.SMTP_Mail_Send(MailSubject, MailBody, "", True, db.MailTo, db.MailTo_Counter)
                                End If
                            End If
                        End If

                        ' Column 8 shows the stored text after a possible update. Column 5 shows
                        ' running or stopped, and column 7 the value used for $servicetime.
                        Form1.dgv_sensor(8, z).Value = db.Service_Status_Auslesen(db.Services(i, 0))
                        Form1.dgv_sensor(5, z).Value = Status
                        Form1.dgv_sensor(7, z).Value = db.Service_aktiv(3)

                    End If


                End If
                z = z + 1
            End While
            i = i + 1
        End While

    End Sub

    ''' <summary>
    ''' Returns True only if a service with exactly this ServiceName exists and is running. Checking
    ''' that it exists first avoids reading Status of an unknown service, which throws.
    ''' </summary>
    Function Dienst_pruefen(ByVal Dienstname As String) As Boolean
        Dim dienst As ServiceController
        Dim dienstvorhanden As Boolean = False
        dienst = New System.ServiceProcess.ServiceController(Dienstname)
        Dim dienste As ServiceController() = ServiceController.GetServices()
        For Each service As ServiceController In dienste
            If service.ServiceName = Dienstname Then
                If dienst.Status = ServiceControllerStatus.Running Then

                    dienstvorhanden = True
                End If
            End If
            service.Dispose()
        Next
        dienst.Dispose()
        Return dienstvorhanden
    End Function

    ''' <summary>
    ''' "." means the local computer. Rows are appended from the current Services_Counter, which is
    ''' why Services_auslesen resets it first. On an exception a message box appears and the
    ''' function returns Nothing.
    ''' </summary>
    Private Function EnumWindowsServiceProcess(Optional ComputerName As String = ".") As List(Of String)
        Dim list = New List(Of String)()
        Dim winServices() As ServiceController

        Dim i As Integer = 0
        Try

            winServices = ServiceController.GetServices(ComputerName)
            For i = 0 To winServices.Length - 1
                ' More than 1001 entries throw here and end in
                ' the message box.
                Services(Services_Counter, 0) = winServices(i).DisplayName
                Services(Services_Counter, 1) = winServices(i).ServiceName
                Services_Counter = Services_Counter + 1
            Next

            Return list

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "Info")
        End Try

    End Function
End Class
