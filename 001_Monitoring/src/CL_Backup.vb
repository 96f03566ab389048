' Gathers Windows backup events, builds a list of backup runs from them and updates the backup
' sensor rows of Monitoring.Form1 with status, colors and alarm mails. Ereignisse_auslesen reads
' the newest records of the backup event log file, gets message text from wevtutil output through
' Message_aus_Log and PS_Befehl, and passes new records to DBB.Backupeintrag_erstellen.
' Daten_aktualisieren loads the stored events through Daten_laden, groups them into runs that
' start at event ID 1, and fills the shared DGV_Daten, DGV_Counter and LastBackup.
' backups_auslesen_aktiv calls Daten_aktualisieren first and then reads LastBackup for every
' sensor, so that order must hold. GetBackupDetails and GetBackupDetails2 stand apart: they read
' WMI and a text log and return summaries.
Imports System.Diagnostics.Eventing.Reader
Imports System.Text
Imports System.IO
Imports System.Management
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.ServiceProcess
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Public Class CL_Backup
    ''' <summary>
    ''' Rows of the display table filled by Daten_aktualisieren: column 0 holds the start text, 1
    ''' the start as a date, 2 the status, 3 the end, 4 the value from column 6 of the loaded data
    ''' and 5 the message. Bounds 0..10000 give 10001 rows, so more included runs raise
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public DGV_Daten(10000, 5) As String
    ''' <summary>
    ''' Number of DGV_Daten rows filled by the last Daten_aktualisieren; it is reset to 0 at the
    ''' start of each rebuild.
    ''' </summary>
    Public DGV_Counter As Integer
    ''' <summary>
    ''' Same six values as the last row written to DGV_Daten. backups_auslesen_aktiv reads index 2
    ''' as the status for every sensor. It is left unchanged when a rebuild includes no row.
    ''' </summary>
    Public LastBackup(5) As String
    ''' <summary>
    ''' Eight values of the last WMI result in GetBackupDetails. Slot 0 is 1 once any result was
    ''' found and 0 otherwise; the Integer values are stored as strings.
    ''' </summary>
    Public F_Backup(7) As String
    ''' <summary>
    ''' Scans the text log for three phrases and appends the first space-separated token of each
    ''' matching line. A line containing more than one phrase counts only for the first phrase
    ''' checked. Returns an empty string for a log without matches.
    ''' </summary>
    Public Function GetBackupDetails2() As String
        Dim backupDetails As String = String.Empty
        Dim logPath As String = "C:\Windows\Logs\WindowsServerBackup\Backup.log"

        If File.Exists(logPath) Then
            Dim logLines() As String = File.ReadAllLines(logPath)

            For Each line As String In logLines
                If line.Contains("Backup started") Then
                    backupDetails &= "Backup started at: " & line.Split(" "c)(0) & vbCrLf
                ElseIf line.Contains("Backup completed") Then
                    backupDetails &= "Backup completed at: " & line.Split(" "c)(0) & vbCrLf
                ElseIf line.Contains("Backup failed") Then
                    backupDetails &= "Backup failed at: " & line.Split(" "c)(0) & vbCrLf
                End If
            Next
        Else
            backupDetails = "Log file not found"
        End If

        Return backupDetails
    End Function

    Public Function GetBackupDetails() As String
        Dim backupDetails As String = String.Empty
        ' All eight slots are reset before the query, so a run that finds nothing leaves slot 0 at
        ' 0.
        F_Backup(0) = 0  'F_Backup0 = Flag gabackupdetails auch wirklich gefunden wurden
        F_Backup(1) = 0  '(F_Backup1) BackupType 
        F_Backup(2) = 0 '(F_Backup2) logfile location
        F_Backup(3) = 0
        F_Backup(4) = 0
        F_Backup(5) = 0
        F_Backup(6) = 0
        F_Backup(7) = 0

        Try
            Dim searchQuery As String = "SELECT * FROM Win32_NTBackupExecutionOptions"
            Dim searchObject As New ManagementObjectSearcher(searchQuery)
            Dim searchResults As ManagementObjectCollection = searchObject.Get()

            ' Count enumerates the query. A failing query surfaces as an exception and ends in the
            ' Catch.
            If searchResults.Count > 0 Then
                For Each backupProperty As ManagementObject In searchResults
                    backupDetails += "Backup Type: " & backupProperty("BackupType") & Environment.NewLine
                    backupDetails += "Backup Log Location: " & backupProperty("LogFile") & Environment.NewLine
                    backupDetails += "Backup Catalog Location: " & backupProperty("CatalogFile") & Environment.NewLine
                    backupDetails += "Backup Target: " & backupProperty("TargetName") & Environment.NewLine
                    ' ToString on a missing StartTime or EndTime throws NullReferenceException,
                    ' which the Catch turns into the error text.
                    backupDetails &= "Backup Start Time: " & backupProperty("StartTime").ToString() & Environment.NewLine
                    backupDetails &= "Backup End Time: " & backupProperty("EndTime").ToString() & Environment.NewLine
                    backupDetails += "Backup Result: " & backupProperty("ResultCode") & Environment.NewLine

                    ' With several results every slot is overwritten, so F_Backup ends up holding
                    ' the last result.
                    F_Backup(0) = 1 'flag auf 1 gesetzt weils eine Backupdetail gefunden wurde
                    F_Backup(1) = backupProperty("BackupType")
                    F_Backup(2) = backupProperty("LogFile")
                    F_Backup(3) = backupProperty("CatalogFile")
                    F_Backup(4) = backupProperty("TargetName")
                    F_Backup(5) = backupProperty("StartTime")
                    F_Backup(6) = backupProperty("EndTime")
                    F_Backup(7) = backupProperty("ResultCode")

                Next
            Else
                backupDetails = "No backup details found."
            End If
            ' The message box is shown only when the query succeeded; the error path returns
            ' without one.
            MsgBox(backupDetails)
        Catch ex As Exception
            backupDetails = "Error getting backup details: " & ex.Message
        End Try

        Return backupDetails
    End Function

    ''' <summary>
    ''' Blanks rows 0 to 9999 of DGV_Daten before a rebuild, so rows beyond the new DGV_Counter hold
    ''' no old values.
    ''' </summary>
    Private Sub DGV_Daten_clear()
        Dim Zaehler As Integer
        Zaehler = 0
        While Zaehler < 10000
            DGV_Daten(Zaehler, 0) = ""
            DGV_Daten(Zaehler, 1) = ""
            DGV_Daten(Zaehler, 2) = ""
            DGV_Daten(Zaehler, 3) = ""
            DGV_Daten(Zaehler, 4) = ""
            DGV_Daten(Zaehler, 5) = ""
            Zaehler = Zaehler + 1
        End While
    End Sub
    ''' <summary>
    ''' Rebuilds DGV_Daten and LastBackup from the stored events in three stages: it groups events
    ''' into runs in dt, reorders them into dt1 by the key column chosen by Spalte and the direction
    ''' Richtung, then copies complete runs into DGV_Daten. Spalte 2 picks the end column, 3 the
    ''' mail column and any other value the start column. Richtung 1 keeps the load order; any other
    ''' value reverses it.
    ''' </summary>
    Public Sub Daten_aktualisieren(Spalte As Integer, Richtung As Integer)
        Dim DB_backup As CL_DB_Backup = New CL_DB_Backup
        DGV_Daten_clear()
        DGV_Counter = 0
        ' Daten_loeschen runs before Daten_laden, and dt is sized from Daten_counter only after
        ' loading.
        DB_backup.Daten_loeschen()
        DB_backup.Daten_laden()

        ' dt rows are used from index 1. Filtered_Counter is raised before the first write, so it
        ' ends equal to the number of runs.
        Dim dt(DB_backup.Daten_counter, 6) As String
        Dim Filtered_Counter As Integer
        Dim ZaehlerB As Integer
        Dim Color As Integer

        Filtered_Counter = 0
        ZaehlerB = 0
        Color = 0
        'Daten auf anzahl index und anzahl backup reduzieren
        While ZaehlerB < DB_backup.Daten_counter
            ' An event ID of 1 opens a new run. Its time goes into the start and column 1, and
            ' status and end get '-' until a relevant event fills them.
            If DB_backup.Daten(ZaehlerB, 3) = "1" Then
                Filtered_Counter += 1 'Zähler für anzahl Tage
                dt(Filtered_Counter, 0) = DB_backup.Daten(ZaehlerB, 2)
                dt(Filtered_Counter, 1) = DB_backup.Daten(ZaehlerB, 2)
                dt(Filtered_Counter, 2) = "-"
                dt(Filtered_Counter, 3) = "-"
                dt(Filtered_Counter, 4) = DB_backup.Daten(ZaehlerB, 6)
            End If

            ' Every relevant event after a start overwrites the end, status, message and ID of the
            ' current run, so the last relevant event before the next start decides the row.
            ' Example: IDs 1, 4, 5 give a run ending at the time of ID 5 with status Backup
            ' failed, because only ID 4 counts as successful.
            If BackuID_Pruefen_Relevant(DB_backup.Daten(ZaehlerB, 3)) = True Then
                dt(Filtered_Counter, 5) = DB_backup.Daten(ZaehlerB, 4)      'Eventmessage
                dt(Filtered_Counter, 6) = DB_backup.Daten(ZaehlerB, 0)      'aktuelle Backup ID --> wenn die letzte ID in dt gecheckt wird hoher, dann handelts sich um einen Backupstart!!!
                dt(Filtered_Counter, 3) = DB_backup.Daten(ZaehlerB, 2)      'Ending
                If Backup_Pruefen(DB_backup.Daten(ZaehlerB, 3)) = True Then 'Backupstatus(erfolgreich/nicht erfolgreich)
                    dt(Filtered_Counter, 2) = "Backup Successful"
                Else
                    dt(Filtered_Counter, 2) = "Backup failed"
                End If
                ' Column 4 takes the relevant event's column 6 only when its column 5 is 1;
                ' otherwise it keeps the value from the start event.
                If DB_backup.Daten(ZaehlerB, 5) = 1 Then 'mail
                    dt(Filtered_Counter, 4) = DB_backup.Daten(ZaehlerB, 6)
                End If
            End If
            ZaehlerB += 1
        End While
        'Ausgabefeld
        Dim dt2(Filtered_Counter, 6) As String
        ' Row 0 of dt2 holds column captions; data rows start at 1.
        dt2(0, 0) = "Color"
        dt2(0, 1) = "Start"
        dt2(0, 2) = "Status"
        dt2(0, 3) = "Ende"
        dt2(0, 4) = "Mail"
        dt2(0, 5) = "Message"
        dt2(0, 6) = "ID"

        ZaehlerB = 0
        Dim Sort As Integer
        Sort = 1
        ' Sort is the dt column used as the key: 1 for start, 3 for end, 4 for mail.
        If Spalte = 2 Then Sort = 3
        If Spalte = 3 Then Sort = 4
        Dim LastCounter As Integer = 0

        'Die Werte die verwendet werden, um die gesamtdatei zu sortieren.
        Dim dt1(Filtered_Counter, 6) As String

        Dim Zaehler As Integer
        Zaehler = 0

        Dim checkDT As DateTime
        checkDT = DateTime.Now

        Dim CheckString As String
        CheckString = ""
        '--------------------
        ZaehlerB = 0
        ' Each outer pass scans all rows, keeps the last row whose key is still non-empty, copies
        ' it to dt1 and blanks its key in dt. Rows move by position, not by comparing keys. With
        ' three runs and Richtung 1, the passes place rows 3, 2, 1 into dt1 rows 3, 2, 1. With
        ' Richtung 0, row 3 goes to dt1 row 1 and row 1 goes to row 3.
        While ZaehlerB < Filtered_Counter
            'Startzeitpunkt auslesen ich habe sonst immer mit Array 1 gearbeitet, damit ich das ganze array verwenden kann muss ich 0 heißen, deshalb sprizes +1
            While Zaehler < Filtered_Counter
                ' A row whose key is empty from the start is never placed, which leaves an empty
                ' dt1 row. Column 0 is not copied here.
                If Not dt(Zaehler + 1, Sort) = "" Then
                    If Richtung = 1 Then



                        dt1(Filtered_Counter - ZaehlerB, 1) = dt(Zaehler + 1, 1)
                        dt1(Filtered_Counter - ZaehlerB, 2) = dt(Zaehler + 1, 2)
                        dt1(Filtered_Counter - ZaehlerB, 3) = dt(Zaehler + 1, 3)
                        dt1(Filtered_Counter - ZaehlerB, 4) = dt(Zaehler + 1, 4)
                        dt1(Filtered_Counter - ZaehlerB, 5) = dt(Zaehler + 1, 5)
                        dt1(Filtered_Counter - ZaehlerB, 6) = dt(Zaehler + 1, 6)
                        LastCounter = Zaehler + 1
                    Else
                        dt1(ZaehlerB + 1, 1) = dt(Zaehler + 1, 1)
                        dt1(ZaehlerB + 1, 2) = dt(Zaehler + 1, 2)
                        dt1(ZaehlerB + 1, 3) = dt(Zaehler + 1, 3)
                        dt1(ZaehlerB + 1, 4) = dt(Zaehler + 1, 4)
                        dt1(ZaehlerB + 1, 5) = dt(Zaehler + 1, 5)
                        dt1(ZaehlerB + 1, 6) = dt(Zaehler + 1, 6)
                        LastCounter = Zaehler + 1

                    End If
                End If
                Zaehler += 1
            End While
            ' Clearing the key after the inner scan keeps the chosen row out of later passes. A
            ' LastCounter of 0 means no row was left to place.
            If LastCounter > 0 Then dt(LastCounter, Sort) = ""
            LastCounter = 0
            Zaehler = 0
            ZaehlerB += 1
        End While
        'Test 2 Sort
        ZaehlerB = 0
        While ZaehlerB < Filtered_Counter

            ' Unfilled dt1 rows have an empty key, which becomes '-' here so that the exclusion
            ' test below drops them.
            If dt1(ZaehlerB + 1, Sort) = CheckString Then dt1(ZaehlerB + 1, Sort) = "-"
            ' Color alternates between 0 and 1 for each row of dt2, and excluded rows are counted
            ' too.
            dt2(ZaehlerB + 1, 0) = Color
            dt2(ZaehlerB + 1, 1) = dt1(ZaehlerB + 1, 1)
            dt2(ZaehlerB + 1, 2) = dt1(ZaehlerB + 1, 2)
            dt2(ZaehlerB + 1, 3) = dt1(ZaehlerB + 1, 3)
            dt2(ZaehlerB + 1, 4) = dt1(ZaehlerB + 1, 4)
            dt2(ZaehlerB + 1, 5) = dt1(ZaehlerB + 1, 5)
            dt2(ZaehlerB + 1, 6) = dt1(ZaehlerB + 1, 6)


            ' Runs without an end event keep '-' and are left out of DGV_Daten, as are unfilled
            ' slots.
            If dt2(ZaehlerB + 1, 1) = "-" Or dt2(ZaehlerB + 1, 3) = "-" Or dt2(ZaehlerB + 1, 4) = "-" Then
                'exclude
            Else

                DGV_Daten(DGV_Counter, 0) = dt2(ZaehlerB + 1, 1)
                ' CDate needs the start, the end and column 4 to parse as dates. A value that does
                ' not parse throws InvalidCastException and stops the rebuild. The Date result is
                ' stored back as a string.
                DGV_Daten(DGV_Counter, 1) = CDate(dt2(ZaehlerB + 1, 1))
                DGV_Daten(DGV_Counter, 2) = dt2(ZaehlerB + 1, 2)
                DGV_Daten(DGV_Counter, 3) = CDate(dt2(ZaehlerB + 1, 3))
                DGV_Daten(DGV_Counter, 4) = CDate(dt2(ZaehlerB + 1, 4))
                DGV_Daten(DGV_Counter, 5) = dt2(ZaehlerB + 1, 5)
                ' LastBackup is overwritten for each included row, so after the loop it holds the
                ' last one in output order.
                LastBackup(0) = dt2(ZaehlerB + 1, 1)
                LastBackup(1) = CDate(dt2(ZaehlerB + 1, 1))
                LastBackup(2) = dt2(ZaehlerB + 1, 2)
                LastBackup(3) = CDate(dt2(ZaehlerB + 1, 3))
                LastBackup(4) = CDate(dt2(ZaehlerB + 1, 4))
                LastBackup(5) = dt2(ZaehlerB + 1, 5)
                DGV_Counter = DGV_Counter + 1

            End If

            If Color = 1 Then
                Color = 0
            Else
                Color = 1
            End If
            ZaehlerB += 1
        End While
        'Die Sortierung ist glaub ich fertig und die DGV_Daten sind auch fertig
        Dim Backup As New ArrayList()
        Dim lastColumn As Integer = dt2.GetUpperBound(0)
        For i As Integer = 1 To lastColumn
            Dim dt5(dt2.GetUpperBound(1)) As String
            For j As Integer = 0 To dt2.GetUpperBound(1)
                If j = 1 Or j = 3 Then
                    dt5(j) = dt2(i, j)

                Else
                    dt5(j) = dt2(i, j)
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Returns True only for the listed event IDs. The parameter is Integer, so callers passing
    ''' strings rely on implicit conversion, which throws InvalidCastException for non-numeric text.
    ''' ID 1, which opens a run in Daten_aktualisieren, is not in the list.
    ''' </summary>
    Function BackuID_Pruefen_Relevant(BackupID As Integer) As Boolean
        Dim Relevant As Boolean
        Select Case BackupID
            Case 4
                Relevant = True
            Case 5
                Relevant = True
            Case 8
                Relevant = True
            Case 9
                Relevant = True
            Case 17
                Relevant = True
            Case 18
                Relevant = True
            Case 19
                Relevant = True
            Case 20
                Relevant = True
            Case 21
                Relevant = True
            Case 22
                Relevant = True
            Case 49
                Relevant = True
            Case 50
                Relevant = True
            Case 52
                Relevant = True
            Case 100
                Relevant = True
            Case 517
                Relevant = True
            Case 518
                Relevant = True
            Case 521
                Relevant = True
            Case 527
                Relevant = True
            Case 528
                Relevant = True
            Case 544
                Relevant = True
            Case 545
                Relevant = True
            Case 546
                Relevant = True
            Case 561
                Relevant = True
            Case 564
                Relevant = True
            Case 612
                Relevant = True
            Case Else
                Relevant = False
        End Select

        Return Relevant
    End Function

    ''' <summary>
    ''' Only event ID 4 yields True; Daten_aktualisieren shows every other relevant ID as Backup
    ''' failed.
    ''' </summary>
    Function Backup_Pruefen(BackupID As Integer) As Boolean
        Dim Relevant As Boolean = False
        If BackupID = 4 Then Relevant = True

        Return Relevant
    End Function

    ''' <summary>
    ''' Refreshes each backup sensor row in Form1.dgv_sensor from LastBackup and sends an alarm mail
    ''' when the status turns to the alarm text. Daten_aktualisieren(1, 1) runs first, so LastBackup
    ''' holds the last included run in load order. The same LastBackup serves every backup in
    ''' DBB.Backups.
    ''' </summary>
    Public Sub backups_auslesen_aktiv()
        Dim DBB As New CL_DB_Backup
        Dim Counter As Integer = 0
        ' The row count is read once, so rows added to the grid during the loop are not visited.
        Dim Counter2 As Integer = Monitoring.Form1.dgv_sensor.Rows.Count
        Dim i As Integer = 0
        Dim Status As String = ""
        Dim DGC_Value As String = ""
        Dim NewValues As Boolean = False
        Dim CMail As New CL_Mail
        Dim Mailbody As String = ""
        DBB.Sensor_Backup_auslesen()
        Daten_aktualisieren(1, 1)
        DBB.Get_Last_Backup()

        While Counter < DBB.Backup_Counter
            DBB.Sensor_aktiv_Backup_auslesen(DBB.Backups(Counter, 0))
            i = 0
            While i < Counter2
                ' A grid row belongs to a backup when its column 0 reads 'backup' followed by that
                ' backup's ID from DBB.Backups.
                If Monitoring.Form1.dgv_sensor.Item(0, i).Value = "backup" & DBB.Backups(Counter, 0) Then
                    NewValues = False
                    ' Any status other than Backup Successful is treated as failed and gets the
                    ' alarm text.
                    If LastBackup(2) = "Backup Successful" Then
                        Status = "Backup Successful"
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(5).Style.ForeColor = Color.Green
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(8).Style.ForeColor = Color.Green
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(1).Style.BackColor = Color.LightGreen
                        DGC_Value = "Backup Successful"
                        NewValues = True
                    Else
                        Status = "Backup failed"
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(5).Style.ForeColor = Color.Red
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(8).Style.ForeColor = Color.Red
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(1).Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(24, Byte), Integer))
                        DGC_Value = "ALARM - mail send - please reactivate after correcting the error"
                        NewValues = True
                    End If
                    ' This check comes after the success/failure branch and overrides it, so an
                    ' empty status shows '-' in green instead of an alarm.
                    If LastBackup(2) = "" Then
                        Status = "-"
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(5).Style.ForeColor = Color.Green
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(8).Style.ForeColor = Color.Green
                        Monitoring.Form1.dgv_sensor.Rows(i).Cells(1).Style.BackColor = Color.LightGreen
                        DGC_Value = "-"
                        NewValues = True
                    End If

                    ' The status is written only when it differs from the stored one, which avoids
                    ' a database update on every cycle. A change to the alarm sends the mail below.
                    Dim Geaendert As Boolean = Not DBB.Backup_Status_Auslesen(DBB.Backups(Counter, 0)) = DGC_Value
                    If Geaendert Then DBB.Backup_Status_Update(DBB.Backups(Counter, 0), DGC_Value)

                    Dim DBS As New CL_DB_Settings

                    Dim Mailsubject As String = ""
                    ' Called before mail_subject_backup and mail_body_backup are used as fallbacks
                    ' for a backup without its own subject or body.
                    DBS.Mail_subject_auslesen()
                    DBS.Mail_body_auslesen()
                    Mailsubject = DBB.Get_Mail_Subject(DBB.Backups(Counter, 0))
                    Mailbody = DBB.Get_Mail_Body(DBB.Backups(Counter, 0))

                    If Mailsubject = "" Then Mailsubject = DBS.mail_subject_backup
                    If Mailbody = "" Then Mailbody = DBS.mail_body_backup

                    ' Placeholders are replaced in both the body and the subject. $backupstart,
                    ' $backupend and $backupstatus take DBB.last_backup entries 2, 6 and 7.
                    Mailbody = Replace(Mailbody, "$computername", My.Computer.Name)
                    Mailbody = Replace(Mailbody, "$backupstart", DBB.last_backup(2))
                    Mailbody = Replace(Mailbody, "$backupend", DBB.last_backup(6))
                    Mailbody = Replace(Mailbody, "$backupstatus", DBB.last_backup(7))

                    Mailsubject = Replace(Mailsubject, "$computername", My.Computer.Name)
                    Mailsubject = Replace(Mailsubject, "$backupstart", DBB.last_backup(2))
                    Mailsubject = Replace(Mailsubject, "$backupend", DBB.last_backup(6))
                    Mailsubject = Replace(Mailsubject, "$backupstatus", DBB.last_backup(7))
                    ' In a single-line If, the statements after the colon belong to Then, so
                    ' recipients are loaded and the mail is sent only when all three conditions
                    ' hold. And does not short-circuit, so Mail_aktiv is called even when the
                    ' status is unchanged.
                    If Geaendert And DGC_Value.Contains("ALARM") And DBB.Mail_aktiv(DBB.Backups(Counter, 0)) = True Then DBB.Get_All_Mail_To(DBB.Backups(Counter, 0)) : CMail.SMTP_Mail_Send(Mailsubject, Mailbody, "", True, DBB.MailTo, DBB.MailTo_Counter)

                    ' Columns 8, 5 and 7 get the alarm text, the status and DBB.Backup_aktiv(2) on
                    ' every pass, whether or not the status changed.
                    Monitoring.Form1.dgv_sensor.Item(8, i).Value = DGC_Value
                    Monitoring.Form1.dgv_sensor.Item(5, i).Value = Status
                    Monitoring.Form1.dgv_sensor.Item(7, i).Value = DBB.Backup_aktiv(2)
                End If
                i += 1
            End While
            Counter += 1
        End While

    End Sub

    ''' <summary>
    ''' Hands up to 100 of the newest records from the backup event log file to DBB, skipping
    ''' records whose RecordId DBB.ID_vorhanden reports as present. When Mail_aktiv is True and the
    ''' event ID is relevant, the message text is looked up with Message_aus_Log before the entry is
    ''' written.
    ''' </summary>
    Public Sub Ereignisse_auslesen(Mail_aktiv As Boolean)
        Dim DBB As CL_DB_Backup = New CL_DB_Backup
        Dim eventquery As EventLogQuery = New EventLogQuery("C:\Windows\System32\winevt\Logs\Microsoft-Windows-Backup.evtx", PathType.FilePath)
        Dim Message As String = ""

        Dim eventsSession As EventLogReader
        Try
            ' ReverseDirection makes ReadEvent return the newest record first, so the 100-record
            ' limit keeps the latest events.
            eventquery.ReverseDirection = True
            eventsSession = New EventLogReader(eventquery)
        Catch ex As EventLogNotFoundException
        End Try
        ' A missing log file is swallowed above and ends the method here; other exceptions from
        ' the reader propagate.
        If eventsSession Is Nothing Then Exit Sub

        Dim A As Integer
        A = 0
        Dim aEventdetail As EventRecord
        aEventdetail = eventsSession.ReadEvent()

        While Not aEventdetail Is Nothing And A < 100

            ' RecordId is a nullable Long, and ToString on an empty value gives an empty string,
            ' so records without an ID are skipped.
            If aEventdetail.RecordId.ToString = "" Then

            Else
                If Not (DBB.ID_vorhanden(aEventdetail.RecordId.ToString)) Then
                    If Mail_aktiv = True Then
                        If BackuID_Pruefen_Relevant(aEventdetail.Id.ToString) = True Then
                            Message = Message_aus_Log(aEventdetail.Id.ToString, aEventdetail.TimeCreated.Value.ToShortDateString, aEventdetail.TimeCreated.Value.ToLongTimeString)


                        Else
                        End If
                        DBB.Backupeintrag_erstellen(aEventdetail.RecordId.ToString, aEventdetail.TimeCreated, aEventdetail.Id.ToString, Message, 0, Date.Now)
                    Else
                        DBB.Backupeintrag_erstellen(aEventdetail.RecordId.ToString, aEventdetail.TimeCreated, aEventdetail.Id.ToString, Message, 0, Date.Now)
                    End If
                End If
            End If
            A = A + 1
            ' Each record is disposed before the next read.
            aEventdetail.Dispose()
            aEventdetail = eventsSession.ReadEvent()

        End While
        ' When the loop stops at the 100 limit, the record read last is still open and is disposed
        ' here.
        If aEventdetail IsNot Nothing Then aEventdetail.Dispose()
        eventsSession.Dispose()

    End Sub

    ''' <summary>
    ''' Finds the message text of an event in the text output of wevtutil for the
    ''' Microsoft-Windows-Backup channel. It matches by event ID and by date and time strings in the
    ''' caller's short date and long time format. Returns an empty string when nothing matches; if
    ''' several records match, the last one in the output wins. Each call runs wevtutil again
    ''' through PS_Befehl.
    ''' </summary>
    Function Message_aus_Log(EventID As String, Datum As String, Zeit As String) As String
        Message_aus_Log = ""
        Dim Eventlog(10000, 20) As String
        Dim Counter As Integer
        Dim Counter2 As Integer
        'Array beladen wenn wir das einmal so haben, fährt das Programm stark hoch dürfen wir es nicht jedes mal auslesen
        'Daten
        'Vorbereitung
        Counter = 0

        Counter2 = 0
        Dim Ergebnis As String
        Dim b_orDate As Boolean
        Dim b_orEvent As Boolean
        Dim subKey1 As String
        Dim subKey2 As String
        Dim localZone As TimeZoneInfo = TimeZoneInfo.Local
        ' BaseUtcOffset excludes daylight saving. SummerZeit adds 60 minutes when the current
        ' moment is in daylight time, whatever the event's own date.
        Dim offset As TimeSpan = localZone.BaseUtcOffset

        Dim SummerZeit As Integer
        SummerZeit = 0

        Dim FirstChar As String = If(offset.TotalMinutes >= 0, "+", "")
        Dim formattedOffset = $"{FirstChar}{offset.Hours:00}:{offset.Minutes:00}"

        If TimeZoneInfo.Local.IsDaylightSavingTime(Now()) Then
            SummerZeit = 60
        End If

        ' Reads up to 10000 events as text. The result is split into lines by removing LF and
        ' splitting on CR.
        Ergebnis = PS_Befehl("wevtutil qe Microsoft-Windows-Backup /c:10000 /f:text")

        Ergebnis = Replace(Ergebnis, vbLf, "")

        Dim Parts() As String

        Parts = Ergebnis.Split(vbCr)


        For Each part In Parts


            ' Lines of four characters or fewer are skipped and not counted, so the field
            ' positions below count only longer lines.
            If part.Length > 4 Then


                ' An Event[ header starts a new record and resets the line counter and both match
                ' flags.
                If part.StartsWith("Event[", StringComparison.Ordinal) Then
                    Counter2 = 0
                    Counter = Counter + 1
                    Eventlog(Counter - 1, Counter2) = part
                    b_orDate = False
                    b_orEvent = False
                Else
                Counter2 += 1
                    ' The third counted line is parsed as the date. It matches either as printed
                    ' or shifted back by the offset plus the daylight minutes. Example: an offset
                    ' of +01:00 in summer shifts by 120 minutes, so a logged 14:30:00 matches a
                    ' Zeit of 12:30:00.
                    If Counter2 = 3 Then

                        part = Replace(part, " Date: ", "")
                        ' CDate throws if the line is not a date, and the exception reaches the
                        ' caller.
                        subKey1 = CDate(part).ToShortDateString
                        subKey2 = CDate(part).ToLongTimeString
                        If subKey1 = Datum And subKey2 = Zeit Then
                            b_orDate = True
                        End If
                        subKey1 = CDate(part).AddMinutes((offset.TotalMinutes + SummerZeit) * -1).ToShortDateString
                        subKey2 = CDate(part).AddMinutes((offset.TotalMinutes + SummerZeit) * -1).ToLongTimeString
                        If subKey1 = Datum And subKey2 = Zeit Then
                            b_orDate = True
                        End If
                    End If
                    ' The fourth counted line is reduced to its digits by removing the label,
                    ' bracket, colons and spaces, then compared as text to EventID.
                    If Counter2 = 4 Then
                        part = Replace(part, "Event ID", "")
                        part = Replace(part, "]", "")
                        part = Replace(part, ":", "")
                        part = Replace(part, " ", "")
                        If EventID = part Then
                            b_orEvent = True
                        End If
                    End If
                    ' The 13th counted line is taken as the message when both the date and the ID
                    ' matched in this record.
                    If Counter2 = 13 Then
                        If b_orDate = True And b_orEvent = True Then Message_aus_Log = part

                    End If
                    If Counter2 <= Eventlog.GetUpperBound(1) Then Eventlog(Counter - 1, Counter2) = part
                End If

            End If
        Next

    End Function

    ''' <summary>
    ''' Runs Befehl as a script in a new local PowerShell runspace and returns its output as text.
    ''' Out-String is added to the pipeline so the output arrives as formatted strings, and each
    ''' result object is appended with a line break. The runspace is opened and closed on every
    ''' call.
    ''' </summary>
    Public Function PS_Befehl(Befehl As String) As String

        Dim runspace As Runspace = RunspaceFactory.CreateRunspace()
        runspace.Open()

        Dim pipeline As Pipeline = runspace.CreatePipeline()
        pipeline.Commands.AddScript(Befehl)
        pipeline.Commands.Add("Out-String")

        ' Der Rueckgabewert, der von der PowerShell erzeugt wird
        Dim results As System.Collections.ObjectModel.Collection(Of PSObject) = pipeline.Invoke()
        runspace.Close()

        ' Die Texteingabe wird zurück in einen in einen Text umgewandelt
        Dim stringBuilder As New StringBuilder()
        For Each obj As PSObject In results
            stringBuilder.AppendLine(obj.ToString())
        Next

        Return stringBuilder.ToString()
    End Function

End Class
