Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the ping sensors (file dataping). Read methods fill the public arrays and counters,
''' which callers read after the call. A reading is the reply time in ms, -100 when it failed.
''' </summary>
Public Class CL_DB_PING
    Inherits CL_DB_Sensor

    ''' <summary>
    ''' Columns: 0 ID, 1 IP, 2 Aktiv, 3 Alarm, 4 Mail.
    ''' </summary>
    Public sensor_ping(1000, 4) As String
    Public Sensor_PING_Counter As Integer

    ''' <summary>
    ''' The same columns for one sensor, filled by Sensor_auslesen_one.
    ''' </summary>
    Public Ping_One As New List(Of String)

    ''' <summary>
    ''' The newest reading of one sensor: 0 ID, 1 Sensor_ID, 2 ms, 3 Timestamp. aktiv_status is
    ''' True when such a reading exists.
    ''' </summary>
    Public PING_Aktiv(3) As String
    Public aktiv_status As Boolean

    ''' <summary>
    ''' The last reading of the day or hour asked for by the graph methods, 0 when there is none.
    ''' </summary>
    Public Status As Double

    Public Sub New()
        MyBase.New("dataping", "Sensor_Ping")
    End Sub

    Public Sub Sensor_PING_auslesen()
        Sensor_PING_Counter = Tabelle_lesen(sensor_ping, "SELECT *  FROM [Sensor_Ping] ")
    End Sub

    Public Sub Sensor_auslesen_one(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT *  FROM [Sensor_Ping] WHERE [ID]= ? ", CDbl(sensorID))
        Ping_One.Clear()
        Do While SQLQueryResult.Read()
            For col = 0 To 4
                Ping_One.Add(SQLQueryResult.GetValue(col).ToString)
            Next
        Loop
        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled.
    ''' </summary>
    Public Sub Sensor_PING_eintragen(ByVal IP As String)
        Ausfuehren("INSERT INTO [Sensor_Ping] ([IP],[Aktiv],[Mail]) VALUES (?,?,?)", IP, 1, 1)
    End Sub

    Public Sub PING_Sensor_Update(ByVal SensorID As String, ByVal IP As String)
        Spalte_Update("IP", SensorID, IP)
    End Sub

    Public Sub Sensor_PING_Data_eintragen(ByVal SensorID As String, ByVal Status As String)
        Ausfuehren("INSERT INTO [Data] ([Sensor_ID],[Status],[Timestamp]) VALUES (?,?,?)", SensorID, Status, CStr(Date.Now))
    End Sub

    Public Sub Sensor_aktiv_PING_auslesen(ByVal sensorID As String)
        aktiv_status = Zeile_lesen(PING_Aktiv, "SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", CDbl(sensorID))
    End Sub

    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        Letzten_Wert_lesen(sensorID, Datum, Nothing)
    End Sub

    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        Letzten_Wert_lesen(sensorID, Datum, hour)
    End Sub

    Private Sub Letzten_Wert_lesen(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer?)
        Status = 0
        For Each Zeile As String() In Tageswerte("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? order by [ID] ", sensorID, 3, Datum, hour)
            Status = CDbl(Zeile(2))
        Next
    End Sub

    Public Function PING_AlarmStatus_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Alarm", SensorID)
    End Function

    Public Sub PING_AlarmStatus_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Alarm", SensorID, Status_Meldung)
    End Sub

End Class
