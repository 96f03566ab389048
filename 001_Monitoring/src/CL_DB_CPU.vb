Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the CPU and RAM sensor (file datacpu). Read methods fill the public arrays and
''' counters, which callers read after the call. A reading is the CPU and RAM use in percent.
''' </summary>
Public Class CL_DB_CPU
    Inherits CL_DB_Sensor

    ''' <summary>
    ''' Columns: 0 ID, 1 Aktiv.
    ''' </summary>
    Public Sensor_CPU(1000, 1) As String
    Public Sensor_CPU_Counter As Integer

    ''' <summary>
    ''' The newest reading of one sensor: 0 ID, 1 Sensor_ID, 2 CPU, 3 RAM, 4 Timestamp.
    ''' aktiv_status is True when such a reading exists.
    ''' </summary>
    Public CPU_Aktiv(4) As String
    Public aktiv_status As Boolean

    ''' <summary>
    ''' Peak CPU and RAM use of the day or hour asked for by the graph methods, 0 when there is
    ''' no reading.
    ''' </summary>
    Public cpu_max As Double
    Public ram_max As Double

    Public Sub New()
        MyBase.New("datacpu", "Sensor_CPU")
    End Sub

    Public Sub Sensor_CPU_auslesen()
        Sensor_CPU_Counter = Tabelle_lesen(Sensor_CPU, "SELECT *  FROM [Sensor_CPU] ")
    End Sub

    ''' <summary>
    ''' A new sensor starts active.
    ''' </summary>
    Public Sub Sensor_CPU_eintragen()
        Ausfuehren("INSERT INTO [Sensor_CPU] ([Aktiv]) VALUES (?)", 1)
    End Sub

    Public Sub Sensor_CPU_Data_eintragen(ByVal SensorID As String, ByVal CPU As Double, ByVal RAM As Double)
        Ausfuehren("INSERT INTO [Data] ([Sensor_ID],[CPU],[RAM],[Timestamp]) VALUES (?,?,?,?)", SensorID, CPU, RAM, CStr(Date.Now))
    End Sub

    Public Sub Sensor_aktiv_CPU_auslesen(ByVal sensorID As String)
        aktiv_status = Zeile_lesen(CPU_Aktiv, "SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", CDbl(sensorID))
    End Sub

    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        Maxima_lesen(sensorID, Datum, Nothing, cpu_max, ram_max)
    End Sub

    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        Maxima_lesen(sensorID, Datum, hour, cpu_max, ram_max)
    End Sub

End Class
