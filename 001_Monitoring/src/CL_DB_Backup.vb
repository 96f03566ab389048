Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the Windows backup sensor (file databackup): the sensor row, the backup events read from
''' the backup log (Data) and the sensor's recipients. Read methods fill the public arrays and
''' counters, which callers read after the call.
''' </summary>
Public Class CL_DB_Backup
    Inherits CL_DB_Sensor

    ''' <summary>
    ''' Columns: 0 ID, 1 Aktiv, 2 Alarm, 3 Mail.
    ''' </summary>
    Public Backups(1000, 3) As String
    Public Backup_Counter As Integer

    ''' <summary>
    ''' The newest backup event: 0 ID, 1 RecordID, 2 TimeCreated, 3 EventID, 4 Message, 5 Mail,
    ''' 6 Timestamp.
    ''' </summary>
    Public Backup_aktiv(6) As String

    ''' <summary>
    ''' The newest backup run: the columns of its start event (ID 1), 2 being the start, then 6 the
    ''' time of its last relevant event and 7 its status, as CL_Backup rates the event IDs.
    ''' </summary>
    Public last_backup(7) As String

    ''' <summary>
    ''' The stored events, oldest first, columns as in Backup_aktiv.
    ''' </summary>
    Public Daten(100000, 6) As String
    Public Daten_counter As Integer

    Public Sub New()
        MyBase.New("databackup", "Sensor_Backup")
    End Sub

    Public Sub Sensor_Backup_auslesen()
        Backup_Counter = Tabelle_lesen(Backups, "SELECT *  FROM [Sensor_Backup] ")
    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled.
    ''' </summary>
    Public Sub Sensor_Backup_eintragen()
        Ausfuehren("INSERT INTO [Sensor_Backup] ([Aktiv],[Mail]) VALUES (?,?)", 1, 1)
    End Sub

    ''' <summary>
    ''' There is one backup log, so the newest event is the same for every sensor ID.
    ''' </summary>
    Public Sub Sensor_aktiv_Backup_auslesen(ByVal sensorID As String)
        Zeile_lesen(Backup_aktiv, "SELECT top 1 * FROM [Data] Order by [TimeCreated] DESC, [RecordID] DESC")
    End Sub

    ''' <summary>
    ''' Goes through the events oldest first: a start event (ID 1) opens a run, and each later event
    ''' that CL_Backup counts as relevant sets the run's end and status. All slots stay "" without a
    ''' start event; end and status stay "-" while the run has no relevant event.
    ''' </summary>
    Public Sub Get_Last_Backup()
        Dim Bewertung As New CL_Backup
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT *  FROM [Data] Order by [TimeCreated], [RecordID]")

        For i = 0 To 7
            last_backup(i) = ""
        Next
        Do While SQLQueryResult.Read()
            If SQLQueryResult.GetValue(3).ToString = "1" Then
                For i = 0 To 5
                    last_backup(i) = SQLQueryResult.GetValue(i).ToString
                Next
                last_backup(6) = "-"
                last_backup(7) = "-"
            ElseIf last_backup(0) <> "" And Bewertung.BackuID_Pruefen_Relevant(SQLQueryResult.GetValue(3)) = True Then
                last_backup(6) = SQLQueryResult.GetValue(2).ToString
                If Bewertung.Backup_Pruefen(SQLQueryResult.GetValue(3)) = True Then
                    last_backup(7) = "Backup Successful"
                Else
                    last_backup(7) = "Backup failed"
                End If
            End If
        Loop
        mdbConnection.Close()
    End Sub

    Public Function Backup_Status_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Alarm", SensorID)
    End Function

    Public Sub Backup_Status_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Alarm", SensorID, Status_Meldung)
    End Sub

    ''' <summary>
    ''' True when an event with this record ID of the backup log is stored.
    ''' </summary>
    Public Function ID_vorhanden(ByVal RecordID As String) As Boolean
        Return Wert("SELECT [ID]  FROM [Data] WHERE [RecordID]= ?", CDbl(RecordID)) <> ""
    End Function

    Public Sub Backupeintrag_erstellen(ByVal RecordID As String, ByVal TimeCreated As Date?, ByVal EventID As String, ByVal Message As String, ByVal Mail As Integer, ByVal Timestamp As Date)
        Ausfuehren("INSERT INTO [Data] ([RecordID],[TimeCreated],[EventID],[Message],[Mail],[Timestamp]) VALUES (?,?,?,?,?,?)",
                   CDbl(RecordID), TimeCreated, CDbl(EventID), Message, Mail, Timestamp)
    End Sub

    ''' <summary>
    ''' Clears the Daten array read by the last Daten_laden; the stored events stay.
    ''' </summary>
    Public Sub Daten_loeschen()
        For i = 0 To Daten_counter - 1
            For n = 0 To 6
                Daten(i, n) = ""
            Next
        Next
        Daten_counter = 0
    End Sub

    ''' <summary>
    ''' Events of the same second keep the order of the log by their record ID.
    ''' </summary>
    Public Sub Daten_laden()
        Daten_counter = Tabelle_lesen(Daten, "SELECT TOP 100000 *  FROM [Data] Order by [TimeCreated], [RecordID]")
    End Sub

End Class
