Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the free-space sensors (file datahdd). Read methods fill the public arrays and
''' counters, which callers read after the call. A reading is the free space in bytes.
''' </summary>
Public Class CL_DB_HDD
    Inherits CL_DB_Sensor

    ''' <summary>
    ''' Columns: 0 ID, 1 Volume, 2 Description, 3 More_Less, 4 Value_Space, 5 Unit, 6 Aktiv,
    ''' 7 Alarm, 8 Mail.
    ''' </summary>
    Public Sensor_Volume(1000, 8) As String
    Public Sensor_Volume_Counter As Integer

    ''' <summary>
    ''' The newest reading of one sensor: 0 ID, 1 Sensor_ID, 2 free bytes, 3 Timestamp.
    ''' aktiv_status is True when such a reading exists.
    ''' </summary>
    Public HDD_Aktiv(3) As String
    Public aktiv_status As Boolean

    ''' <summary>
    ''' Smallest and largest free bytes of the day or hour asked for by the graph methods, 0 when
    ''' there is no reading.
    ''' </summary>
    Public HDD_Min As Double
    Public HDD_Max As Double

    Public Sub New()
        MyBase.New("datahdd", "Sensor_Free_Space")
    End Sub

    Public Sub Sensor_Volume_auslesen()
        Sensor_Volume_Counter = Tabelle_lesen(Sensor_Volume, "SELECT *  FROM [Sensor_Free_Space] ")
    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled. The value stays in the chosen unit.
    ''' </summary>
    Public Sub Sensor_Volume_eintragen(ByVal Volume As String, ByVal Description As String, ByVal More_Less As String, ByVal Value_Space As Double, ByVal Unit As String)
        Ausfuehren("INSERT INTO [Sensor_Free_Space] ([Volume],[Description],[More_Less],[Value_Space],[Unit],[Aktiv],[Mail]) VALUES (?,?,?,?,?,?,?)", Volume, Description, More_Less, Value_Space, Unit, 1, 1)
    End Sub

    Public Sub Volume_Sensor_Update(ByVal SensorID As Integer, ByVal Volume As String, ByVal Description As String, ByVal More_Less As String, ByVal Value_Space As String, ByVal Unit As String)
        Spalte_Update("Volume", SensorID, Volume)
        Spalte_Update("Description", SensorID, Description)
        Spalte_Update("More_Less", SensorID, More_Less)
        Spalte_Update("Value_Space", SensorID, Value_Space)
        Spalte_Update("Unit", SensorID, Unit)
    End Sub

    Public Function Volume_Letter_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Volume", SensorID)
    End Function

    Public Sub Sensor_HDD_Data_eintragen(ByVal SensorID As String, ByVal Value As Double)
        Ausfuehren("INSERT INTO [Data] ([Sensor_ID],[Value],[Timestamp]) VALUES (?,?,?)", SensorID, Value, CStr(Date.Now))
    End Sub

    Public Sub Sensor_aktiv_HDD_auslesen(ByVal sensorID As String)
        aktiv_status = Zeile_lesen(HDD_Aktiv, "SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", CDbl(sensorID))
    End Sub

    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        Grenzen_lesen(sensorID, Datum, Nothing)
    End Sub

    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        Grenzen_lesen(sensorID, Datum, hour)
    End Sub

    ''' <summary>
    ''' Rows come ordered by free space, so the first reading of the day (or hour) sets both limits
    ''' and each later one raises HDD_Max.
    ''' </summary>
    Private Sub Grenzen_lesen(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer?)
        Dim count As Integer = 0
        HDD_Min = 0
        HDD_Max = 0
        For Each Zeile As String() In Tageswerte("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? order by [Value] ", sensorID, 3, Datum, hour)
            HDD_Max = CDbl(Zeile(2))
            If count = 0 Then
                HDD_Min = HDD_Max
            End If
            count = count + 1
        Next
    End Sub

    Public Function HDD_Status_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Alarm", SensorID)
    End Function

    Public Sub HDD_Status_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Alarm", SensorID, Status_Meldung)
    End Sub

End Class
