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

    Public Events(1000, 16) As String
    Public Event_Counter As Integer
    Public Events_One(16) As String

    Public Events_aktiv(1000, 9) As String
    Public Event_Counter_Aktiv As Integer
    Public Events_Last(9) As String

    Public Events_Analyse(1000, 9) As String
    Public Events_Analyse_Counter As Integer

    Public Events_numbers As Integer

    Public MailTo(1000) As String
    Public MailTo_Counter As Integer

    Private locPathAndName As String = "dataevent"

    Private Function GetConnection(ByVal AccessDatabaseName As FileInfo) As OleDbConnection
        Dim locConnectionstring As String = "Jet OLEDB:Global Partial Bulk Ops=2;"
        locConnectionstring &= "Jet OLEDB:Registry Path=;"
        locConnectionstring &= "Jet OLEDB:Database Locking Mode=1;"
        locConnectionstring &= "Data Source=" & AccessDatabaseName.FullName & ";Password=;"
        locConnectionstring &= "Jet OLEDB:Engine Type=5;"
        locConnectionstring &= "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        locConnectionstring &= "Mode=Share Deny None;"
        locConnectionstring &= "User ID=Admin;"
        Return New OleDbConnection(locConnectionstring)
    End Function

    Private Function Reader(ByVal mdbConnection As OleDbConnection, ByVal sql As String, ByVal ParamArray values() As Object) As OleDbDataReader
        Dim commSQLQuery As New OleDbCommand(sql, mdbConnection)
        For Each value As Object In values
            commSQLQuery.Parameters.AddWithValue("@p", value)
        Next
        mdbConnection.Open()
        Return commSQLQuery.ExecuteReader()
    End Function

    Private Sub Ausfuehren(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        For Each value As Object In values
            SQLInsert.Parameters.AddWithValue("@p", value)
        Next
        mdbConnection.Open()
        SQLInsert.ExecuteNonQuery()
        mdbConnection.Close()
    End Sub

    Private Function Wert(ByVal sql As String, ByVal ParamArray values() As Object) As String
        Dim result As String = ""
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, sql, values)
        Do While SQLQueryResult.Read()
            result = SQLQueryResult.GetValue(0).ToString
        Loop
        mdbConnection.Close()
        Return result
    End Function

    Public Sub Sensor_Events_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT * FROM [Sensor_Events] ORDER BY [ID]")
        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            For col = 0 To 16
                Events(i, col) = SQLQueryResult.GetValue(col).ToString
            Next
            i = i + 1
        Loop
        mdbConnection.Close()
        Event_Counter = i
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
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT * FROM [Data] WHERE [Sensor_ID]= ? AND ([Mail] IS NULL OR [Mail]= 0) ORDER BY [Timestamp]", CDbl(sensorID))
        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            For col = 0 To 9
                Events_aktiv(i, col) = SQLQueryResult.GetValue(col).ToString
            Next
            i = i + 1
        Loop
        mdbConnection.Close()
        Event_Counter_Aktiv = i
    End Sub

    ''' <summary>
    ''' Fills Events_Last with the sensor's newest stored event, or empty strings when it has none.
    ''' </summary>
    Public Sub Sensor_aktiv_Events_auslesen_Last(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT TOP 1 * FROM [Data] WHERE [Sensor_ID]= ? ORDER BY [Timestamp] DESC", CDbl(sensorID))
        For col = 0 To 9
            Events_Last(col) = ""
        Next
        Do While SQLQueryResult.Read()
            For col = 0 To 9
                Events_Last(col) = SQLQueryResult.GetValue(col).ToString
            Next
        Loop
        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Fills Events_Analyse with the sensor's stored events, newest first.
    ''' </summary>
    Public Sub Sensor_Analyse_Events_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT TOP 1000 * FROM [Data] WHERE [Sensor_ID]= ? ORDER BY [Timestamp] DESC", CDbl(sensorID))
        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            For col = 0 To 9
                Events_Analyse(i, col) = SQLQueryResult.GetValue(col).ToString
            Next
            i = i + 1
        Loop
        mdbConnection.Close()
        Events_Analyse_Counter = i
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

    Public Function Sensor_Status_aktiv(ByVal SensorID As String) As Boolean
        Return Wert("SELECT [Aktiv] FROM [Sensor_Events] WHERE [ID]= ?", CDbl(SensorID)) = "1"
    End Function

    Public Sub Sensor_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)
        Ausfuehren("UPDATE [Sensor_Events] SET [Aktiv]= ? WHERE [ID]= ?", Status, CDbl(SensorID))
    End Sub

    Public Function Mail_aktiv(ByVal SensorID As String) As Boolean
        Return Wert("SELECT [Mail] FROM [Sensor_Events] WHERE [ID]= ?", CDbl(SensorID)) = "1"
    End Function

    Public Sub Mail_Aktiv_Update(ByVal SensorID As String, ByVal Status As Integer)
        Ausfuehren("UPDATE [Sensor_Events] SET [Mail]= ? WHERE [ID]= ?", Status, CDbl(SensorID))
    End Sub

    Public Sub Sensor_Loeschen(ByVal SensorID As String)
        Ausfuehren("DELETE * FROM [Sensor_Events] WHERE [ID]= ?", CDbl(SensorID))
        Ausfuehren("DELETE * FROM [Data] WHERE [Sensor_ID]= ?", CDbl(SensorID))
        Ausfuehren("DELETE * FROM [MailTo] WHERE [SensorID]= ?", CStr(SensorID))
    End Sub

    Public Function Get_Alarm_Status(ByVal sensor_id As Integer) As Boolean
        Return Wert("SELECT [Alarm] FROM [Sensor_Events] WHERE [ID]= ?", sensor_id) <> ""
    End Function

    Public Sub Alarm_Reset(ByVal SensorID As String)
        Ausfuehren("UPDATE [Sensor_Events] SET [Alarm]= '' WHERE [ID]= ?", CDbl(SensorID))
    End Sub

    Public Function Get_Update_Interval(ByVal sensor_id As Integer) As Integer
        Dim result As String = Wert("SELECT [Interval] FROM [Sensor_Events] WHERE [ID]= ?", sensor_id)
        If result = "" Then Return 300
        Return CInt(result)
    End Function

    Public Sub Interval_Update(ByVal SensorID As String, ByVal Interval As Integer)
        Ausfuehren("UPDATE [Sensor_Events] SET [Interval]= ? WHERE [ID]= ?", Interval, CDbl(SensorID))
    End Sub

    Public Function Get_Mail_Subject(ByVal sensor_id As Integer) As String
        Return Wert("SELECT [Mailsubject] FROM [Sensor_Events] WHERE [ID]= ?", sensor_id)
    End Function

    Public Function Get_Mail_Body(ByVal sensor_id As Integer) As String
        Return Wert("SELECT [Mailbody] FROM [Sensor_Events] WHERE [ID]= ?", sensor_id)
    End Function

    Public Sub Update_Mail_Subject(ByVal SensorID As Integer, ByVal Mailsubject As String)
        Ausfuehren("UPDATE [Sensor_Events] SET [Mailsubject]= ? WHERE [ID]= ?", Mailsubject, SensorID)
    End Sub

    Public Sub Update_Mail_Body(ByVal SensorID As Integer, ByVal Mailbody As String)
        Ausfuehren("UPDATE [Sensor_Events] SET [Mailbody]= ? WHERE [ID]= ?", Mailbody, SensorID)
    End Sub

    Public Sub Get_All_Mail_To(ByVal sensor_id As Integer)
        Dim i As Integer = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT * FROM [MailTo] WHERE [SensorID]= ?", CStr(sensor_id))
        Do While SQLQueryResult.Read()
            MailTo(i) = SQLQueryResult.GetValue(2).ToString
            i = i + 1
        Loop
        mdbConnection.Close()
        MailTo_Counter = i
    End Sub

    Public Sub Mail_To_Add(ByVal SensorID As Integer, ByVal MailTo As String)
        Ausfuehren("INSERT INTO [MailTo] ([SensorID],[To]) VALUES (?,?)", CStr(SensorID), MailTo)
    End Sub

    Public Sub Mail_To_Delete(ByVal SensorID As String, ByVal MailTo As String)
        Ausfuehren("DELETE * FROM [MailTo] WHERE [SensorID]= ? AND [To]= ?", CStr(SensorID), MailTo)
    End Sub

End Class
