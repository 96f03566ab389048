Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the network traffic sensors (file datanetwork). Read methods fill the public arrays
''' and counters, which callers read after the call. A reading is the bytes received and sent
''' in one second.
''' </summary>
Public Class CL_DB_Network
    Inherits CL_DB_Sensor

    ''' <summary>
    ''' Columns: 0 ID, 1 MAC, 2 Networkadapter, 3 Aktiv, 4 Alarm, 5 Mail.
    ''' </summary>
    Public Network(1000, 5) As String
    Public Network_Counter As Integer

    ''' <summary>
    ''' The newest reading of one sensor: 0 ID, 1 Sensor_ID, 2 Download, 3 Upload, 4 Timestamp.
    ''' aktiv_status is True when such a reading exists.
    ''' </summary>
    Public Network_Aktiv(4) As String
    Public aktiv_status As Boolean

    ''' <summary>
    ''' Highest download and upload of the day or hour asked for by the graph methods, 0 when
    ''' there is no reading.
    ''' </summary>
    Public Download_Max As Double
    Public Upload_Max As Double

    Public Sub New()
        MyBase.New("datanetwork", "Sensor_Network")
    End Sub

    Public Sub Sensor_Network_auslesen()
        Network_Counter = Tabelle_lesen(Network, "SELECT *  FROM [Sensor_Network] ")
    End Sub

    Public Function ID_vorhanden(ByVal MAC As String) As Boolean
        Return Wert("SELECT [ID]  FROM [Sensor_Network] WHERE [MAC]= ?", MAC) <> ""
    End Function

    ''' <summary>
    ''' A new sensor starts active with mail enabled.
    ''' </summary>
    Public Sub Sensor_Network_eintragen(ByVal MAC As String, ByVal Networkadapter As String)
        Ausfuehren("INSERT INTO [Sensor_Network] ([MAC],[Networkadapter],[Aktiv],[Mail]) VALUES (?,?,?,?)", MAC, Networkadapter, 1, 1)
    End Sub

    Public Sub Network_erstellen(ByVal SensorID As String, ByVal Download As Double, ByVal Upload As Double)
        Ausfuehren("INSERT INTO [Data] ([Sensor_ID],[Download],[Upload],[Timestamp]) VALUES (?,?,?,?)", SensorID, Download, Upload, CStr(Date.Now))
    End Sub

    Public Sub Sensor_aktiv_Network_auslesen(ByVal sensorID As String)
        aktiv_status = Zeile_lesen(Network_Aktiv, "SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", CDbl(sensorID))
    End Sub

    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        Maxima_lesen(sensorID, Datum, Nothing, Download_Max, Upload_Max)
    End Sub

    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        Maxima_lesen(sensorID, Datum, hour, Download_Max, Upload_Max)
    End Sub

End Class
