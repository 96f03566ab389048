''' <summary>
''' Samples the free space of the configured volumes and checks the newest stored reading of each
''' one against its limit, which colours the sensor grid, stores a status text and sends an alarm
''' mail. hdd_aktualisieren_aktiv writes one reading per volume through CL_DB_HDD, and
''' Volumes_auslesen_aktiv later reads the newest reading back, converts it with Wert_in_Einheit and
''' compares it. The volume rows are used as 0 ID, 1 volume, 2 description, 3 comparison, 4 limit
''' and 5 unit. Grid rows are matched by a first cell of "storage_free" plus the sensor ID, so the
''' grid must be filled before the check runs.
''' </summary>
Public Class CL_HDD
    ''' <summary>
    ''' Stores the free bytes of each configured volume.
    ''' </summary>
    Sub hdd_aktualisieren_aktiv()
        Dim db As New CL_DB_HDD
        Dim hdd As New Sensor_HDD
        Dim i As Integer = 0
        db.Sensor_Volume_auslesen()
        While i < db.Sensor_Volume_Counter
            ' The reading is stored in bytes. Volumes_auslesen_aktiv converts it into the unit
            ' only when it evaluates the reading.
            db.Sensor_HDD_Data_eintragen(db.Sensor_Volume(i, 0), hdd.available_space(db.Sensor_Volume(i, 1)))
            i = i + 1
        End While
    End Sub

    ''' <summary>
    ''' Converts free bytes into the sensor's unit; "%" is the share of the volume's capacity.
    ''' </summary>
    Function Wert_in_Einheit(ByVal Bytes As Double, ByVal Einheit As String, ByVal Volume As String) As Double
        Dim hdd As New Sensor_HDD
        ' A unit not listed here falls through to the end and returns the bytes unchanged.
        ' Example: "%" with 50 GB free on a 200 GB volume gives 50 / 200 * 100 = 25.
        Select Case Einheit
            Case "KB"
                Return hdd.convert_in_KB(Bytes)
            Case "MB"
                Return hdd.convert_in_MB(Bytes)
            Case "GB"
                Return hdd.convert_in_GB(Bytes)
            Case "TB"
                Return hdd.convert_in_TB(Bytes)
            Case "%"
                Return Bytes / hdd.space(Volume) * 100
        End Select
        Return Bytes
    End Function

    Sub Volumes_auslesen_aktiv()
        Dim db As New CL_DB_HDD
        Dim i As Integer = 0
        ' The row count is taken once, so rows added to the grid during the run are not scanned.
        Dim g As Integer = (Form1.dgv_sensor).Rows.Count
        Dim z As Integer = 0
        Dim Wert As Double = 0
        Dim Status As String = ""
        Dim Fehlermeldung As String = ""
        Dim alarm As Boolean = False
        Dim Mail As New CL_Mail
        Dim MailBody As String = ""
        db.Sensor_Volume_auslesen()

        'durchläuft jede auszuwertene Zeile in der Datenbank HDD
        While i < db.Sensor_Volume_Counter

            db.Sensor_aktiv_HDD_auslesen(db.Sensor_Volume(i, 0))
            z = 0
            ' Every grid row is scanned for each volume. For sensor ID 5, only a row whose first
            ' cell is "storage_free5" is updated.
            While z < g
                If (Form1.dgv_sensor)(0, z).Value = ("storage_free" & db.Sensor_Volume(i, 0)) Then
                    alarm = False
                    ' With no stored reading, the matching row keeps its old values and colours.
                    If db.aktiv_status = True Then
                        Wert = Wert_in_Einheit(CDbl(db.HDD_Aktiv(2)), db.Sensor_Volume(i, 5), db.Sensor_Volume(i, 1))
                        Status = Math.Round(Wert, 2) & " " & db.Sensor_Volume(i, 5)
                        ' The rule names the alarm case: "less than 10 GB" warns below 10 GB.
                        If db.Sensor_Volume(i, 3) = "more than" Then
                            ' Any comparison text other than "more than" takes the less-than
                            ' branch. A value equal to the limit raises no alarm in either branch.
                            alarm = Wert > CDbl(db.Sensor_Volume(i, 4))
                        Else
                            alarm = Wert < CDbl(db.Sensor_Volume(i, 4))
                        End If

                        If alarm = False Then
                            Form1.dgv_sensor.Rows(z).Cells(5).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Green
                            Form1.dgv_sensor.Rows(z).Cells(1).Style.BackColor = Color.LightGreen
                            ' This text carries the current value, for example "8.5 GB free". It
                            ' changes whenever the value changes, so the stored status is
                            ' rewritten on most runs.
                            Fehlermeldung = Status & " free"
                        Else
                            Form1.dgv_sensor.Rows(z).Cells(5).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Red
                            Form1.dgv_sensor.Rows(z).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            Fehlermeldung = "ALARM - mail send - please reactivate after correcting the error"
                        End If

                        ' Once "ALARM" is stored it stays until Alarm_Reset, and no further mail goes
                        ' out.
                        If db.HDD_Status_Auslesen(db.Sensor_Volume(i, 0)).Contains("ALARM") Then
                            Form1.dgv_sensor.Rows(z).Cells(8).Style.ForeColor = Color.Red
                        End If
                        ' The alarm text is written only on the change into alarm. The mail below
                        ' is sent only then, and never again while "ALARM" stays stored.
                        If db.HDD_Status_Auslesen(db.Sensor_Volume(i, 0)) <> Fehlermeldung And db.HDD_Status_Auslesen(db.Sensor_Volume(i, 0)).Contains("ALARM") = False Then
                            db.HDD_Status_Update(db.Sensor_Volume(i, 0), Fehlermeldung)

                            If alarm = True Then
                                ' The global texts are only a fallback for when the sensor's own
                                ' subject or body is empty.
                                Dim DB2 As New CL_DB_Settings
                                Dim MailSubject As String = ""
                                DB2.Mail_subject_auslesen()
                                DB2.Mail_body_auslesen()
                                MailSubject = db.Get_Mail_Subject(db.Sensor_Volume(i, 0))
                                MailBody = db.Get_Mail_Body(db.Sensor_Volume(i, 0))
                                If MailSubject = "" Then
                                    MailSubject = DB2.mail_subject_hdd
                                End If
                                If MailBody = "" Then
                                    MailBody = DB2.mail_body_hdd
                                End If
                                MailBody = Replace(MailBody, "$computername", My.Computer.Name)
                                MailBody = Replace(MailBody, "$fstime", db.HDD_Aktiv(3))
                                ' $status gets the rounded value without the unit; $fsunit
                                ' supplies the unit separately.
                                MailBody = Replace(MailBody, "$status", Math.Round(Wert, 2))
                                MailBody = Replace(MailBody, "$fsvolume", db.Sensor_Volume(i, 1))
                                MailBody = Replace(MailBody, "$fsdescription", db.Sensor_Volume(i, 2))
                                MailBody = Replace(MailBody, "$fslimit", db.Sensor_Volume(i, 4))
                                MailBody = Replace(MailBody, "$fsunit", db.Sensor_Volume(i, 5))
                                MailBody = Replace(MailBody, "$fscompare", db.Sensor_Volume(i, 3))
                                MailSubject = Replace(MailSubject, "$computername", My.Computer.Name)
                                MailSubject = Replace(MailSubject, "$fstime", db.HDD_Aktiv(3))
                                MailSubject = Replace(MailSubject, "$status", Math.Round(Wert, 2))
                                MailSubject = Replace(MailSubject, "$fsvolume", db.Sensor_Volume(i, 1))
                                MailSubject = Replace(MailSubject, "$fsdescription", db.Sensor_Volume(i, 2))
                                MailSubject = Replace(MailSubject, "$fslimit", db.Sensor_Volume(i, 4))
                                MailSubject = Replace(MailSubject, "$fsunit", db.Sensor_Volume(i, 5))
                                MailSubject = Replace(MailSubject, "$fscompare", db.Sensor_Volume(i, 3))

                                ' With mail switched off, the alarm status is still stored, so no
                                ' mail is sent later either until the status is reset.
                                If db.Mail_aktiv(db.Sensor_Volume(i, 0)) = True Then
                                    db.Get_All_Mail_To(db.Sensor_Volume(i, 0))
                                    Mail.SMTP_Mail_Send(MailSubject, MailBody, "", True, db.MailTo, db.MailTo_Counter)
                                End If
                            End If
                        End If

                        ' The status is read again after a possible update, so column 8 shows what
                        ' is stored, not only what this run computed.
                        Form1.dgv_sensor(8, z).Value = db.HDD_Status_Auslesen(db.Sensor_Volume(i, 0))
                        Form1.dgv_sensor(5, z).Value = Status
                        Form1.dgv_sensor(7, z).Value = db.HDD_Aktiv(3)

                    End If
                End If
                z = z + 1
            End While
            i = i + 1
        End While
    End Sub
End Class
