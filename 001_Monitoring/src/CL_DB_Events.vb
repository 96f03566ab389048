Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' The event log sensors in dataevent. Read methods fill the public arrays and counters, which
''' callers read right after the call.
''' Sensor_Events: 0 ID, 1 Event (log), 2 Error, 3 Critical, 4 Warning, 5 Information, 6 Source,
''' 7 AllSource, 8 EventID, 9 AllEventID, 10 Aktiv, 11 Alarm, 12 Mail, 13 Interval, ...
''' Data: 0 ID, 1 Sensor_ID, 2 RecordID, 3 Eventlog, 4 Source, 5 EventID, 6 Message, 7 Timestamp,
''' 8 Level, 9 Mail (1 = mail sent).
''' </summary>
Public Class CL_DB_Events
    Inherits CL_DB_Sensor

    Public Events(1000, 16) As String
    Public Event_Counter As Integer
    Public Events_One(16) As String

    Public Events_aktiv(1000, 9) As String
    Public Event_Counter_Aktiv As Integer
    Public Events_Last(9) As String

    Public Events_Analyse(1000, 9) As String
    Public Events_Analyse_Counter As Integer

    Public Events_numbers As Integer

    Public Sub New()
        MyBase.New("dataevent", "Sensor_Events")
    End Sub

    Public Sub Sensor_Events_auslesen()
        Event_Counter = Tabelle_lesen(Events, "SELECT * FROM [Sensor_Events] ORDER BY [ID]")
    End Sub

    Public Sub Sensor_auslesen_one(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT * FROM [Sensor_Events] WHERE [ID]= ?", CDbl(sensorID))
        Do While SQLQueryResult.Read()
            For col = 0 To 16
                Events_One(col) = SQLQueryResult.GetValue(col).ToString
            Next
        Loop
        mdbConnection.Close()
    End Sub

    Public Sub Sensor_Event_eintragen(ByVal Eventlog As String, ByVal Level_Error As Integer, ByVal Critical As Integer, ByVal Warning As Integer, ByVal Information As Integer, ByVal Source As String, ByVal AllSource As Integer, ByVal EventID As String, ByVal AllEventID As Integer)
        Ausfuehren("INSERT INTO [Sensor_Events] ([Event],[Error],[Critical],[Warning],[Information],[Source],[AllSource],[EventID],[AllEventID],[Aktiv],[Mail]) VALUES (?,?,?,?,?,?,?,?,?,1,1)",
                   Eventlog, Level_Error, Critical, Warning, Information, Source, AllSource, EventID, AllEventID)
    End Sub

    Public Sub Sensor_Event_update(ByVal SensorID As String, ByVal Level_Error As Integer, ByVal Critical As Integer, ByVal Warning As Integer, ByVal Information As Integer, ByVal Source As String, ByVal AllSource As Integer, ByVal EventID As String, ByVal AllEventID As Integer)
        Ausfuehren("UPDATE [Sensor_Events] SET [Error]= ?,[Critical]= ?,[Warning]= ?,[Information]= ?,[Source]= ?,[AllSource]= ?,[EventID]= ?,[AllEventID]= ? WHERE [ID]= ?",
                   Level_Error, Critical, Warning, Information, Source, AllSource, EventID, AllEventID, CDbl(SensorID))
    End Sub

    ''' <summary>
    ''' Fills Events_aktiv with the sensor's stored events whose mail has not been sent yet.
    ''' </summary>
    Public Sub Sensor_aktiv_Events_auslesen(ByVal sensorID As String)
        Event_Counter_Aktiv = Tabelle_lesen(Events_aktiv, "SELECT * FROM [Data] WHERE [Sensor_ID]= ? AND ([Mail] IS NULL OR [Mail]= 0) ORDER BY [Timestamp]", CDbl(sensorID))
    End Sub

    ''' <summary>
    ''' Fills Events_Last with the sensor's newest stored event, or empty strings when it has none.
    ''' </summary>
    Public Sub Sensor_aktiv_Events_auslesen_Last(ByVal sensorID As String)
        Zeile_lesen(Events_Last, "SELECT TOP 1 * FROM [Data] WHERE [Sensor_ID]= ? ORDER BY [Timestamp] DESC", CDbl(sensorID))
    End Sub

    ''' <summary>
    ''' Fills Events_Analyse with the sensor's stored events, newest first.
    ''' </summary>
    Public Sub Sensor_Analyse_Events_auslesen(ByVal sensorID As String)
        Events_Analyse_Counter = Tabelle_lesen(Events_Analyse, "SELECT TOP 1000 * FROM [Data] WHERE [Sensor_ID]= ? ORDER BY [Timestamp] DESC", CDbl(sensorID))
    End Sub

    Public Sub Mail_Send_Update(ByVal RecordID As String)
        Ausfuehren("UPDATE [Data] SET [Mail]= 1 WHERE [RecordID]= ?", CDbl(RecordID))
    End Sub

    Public Function ID_vorhanden(ByVal RecordID As String) As Boolean
        Return Wert("SELECT [ID] FROM [Data] WHERE [RecordID]= ?", CDbl(RecordID)) <> ""
    End Function

    Public Sub Event_erstellen(ByVal SensorID As String, ByVal Eventlog As String, ByVal RecordID As String, ByVal Source As String, ByVal Zeit As Date, ByVal EventID As String, ByVal Message As String, ByVal Level As Integer)
        Ausfuehren("INSERT INTO [Data] ([Sensor_ID],[RecordID],[Eventlog],[Source],[EventID],[Message],[Timestamp],[Level],[Mail]) VALUES (?,?,?,?,?,?,?,?,0)",
                   CDbl(SensorID), CDbl(RecordID), Eventlog, Source, CDbl(EventID), Message, Zeit, Level)
    End Sub

    ''' <summary>
    ''' Counts the sensor's events on the given day; Events_numbers holds the count.
    ''' </summary>
    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        Events_numbers = CInt(Wert("SELECT COUNT(*) FROM [Data] WHERE [Sensor_ID]= ? AND [Timestamp]>= ? AND [Timestamp]< ?", CDbl(sensorID), Datum.Date, Datum.Date.AddDays(1)))
    End Sub

    ''' <summary>
    ''' Counts the sensor's events in the given hour of the day.
    ''' </summary>
    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        Dim start As Date = Datum.Date.AddHours(hour)
        Events_numbers = CInt(Wert("SELECT COUNT(*) FROM [Data] WHERE [Sensor_ID]= ? AND [Timestamp]>= ? AND [Timestamp]< ?", CDbl(sensorID), start, start.AddHours(1)))
    End Sub

    ''' <summary>
    ''' Deletes the sensor row with its stored events and recipients.
    ''' </summary>
    Public Overrides Sub Sensor_Loeschen(ByVal SensorID As String)
        MyBase.Sensor_Loeschen(SensorID)
        Ausfuehren("DELETE * FROM [Data] WHERE [Sensor_ID]= ?", CDbl(SensorID))
        Ausfuehren("DELETE * FROM [MailTo] WHERE [SensorID]= ?", CStr(SensorID))
    End Sub

    ''' <summary>
    ''' True while the Alarm column holds any text.
    ''' </summary>
    Public Overrides Function Get_Alarm_Status(ByVal sensor_id As Integer) As Boolean
        Return Spalte_auslesen("Alarm", sensor_id) <> ""
    End Function

End Class
