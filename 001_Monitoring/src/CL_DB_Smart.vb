Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the SMART disk status sensors (file datasmart). Read methods fill the public arrays
''' and counters, which callers read after the call.
''' </summary>
Public Class CL_DB_Smart
    Inherits CL_DB_Sensor

    ''' <summary>
    ''' Columns: 0 ID, 1 Model, 2 Seriennummer, 3 Aktiv, 4 Alarm, 5 Mail.
    ''' </summary>
    Public Smart(1000, 5) As String
    Public Smart_Counter As Integer

    ''' <summary>
    ''' The newest reading of one sensor: 0 ID, 1 Sensor_ID, 2 status, 3 Timestamp. aktiv_status
    ''' is True when such a reading exists.
    ''' </summary>
    Public Smart_Aktiv(3) As String
    Public aktiv_status As Boolean

    Public SMART_Analyse(100000, 3) As String
    Public SMART_Anaylse_Counter As Integer

    Public Sub New()
        MyBase.New("datasmart", "Sensor_Smart")
    End Sub

    Public Sub Sensor_Smart_auslesen()
        Smart_Counter = Tabelle_lesen(Smart, "SELECT *  FROM [Sensor_Smart] ")
    End Sub

    ''' <summary>
    ''' True when a sensor for this serial number exists.
    ''' </summary>
    Public Function ID_vorhanden(ByVal Seriennummer As String) As Boolean
        Return Wert("SELECT [ID]  FROM [Sensor_Smart] WHERE [Seriennummer]= ?", Seriennummer) <> ""
    End Function

    ''' <summary>
    ''' A new sensor starts active with mail enabled.
    ''' </summary>
    Public Sub Sensor_Smart_eintragen(ByVal Model As String, ByVal Seriennummer As String)
        Ausfuehren("INSERT INTO [Sensor_Smart] ([Model],[Seriennummer],[Aktiv],[Mail]) VALUES (?,?,?,?)", Model, Seriennummer, 1, 1)
    End Sub

    Public Sub Sensor_SMART_Data_eintragen(ByVal SensorID As String, ByVal Status As String)
        Ausfuehren("INSERT INTO [Data] ([Sensor_ID],[Status],[Timestamp]) VALUES (?,?,?)", SensorID, Status, CStr(Date.Now))
    End Sub

    Public Sub Sensor_aktiv_SMART_auslesen(ByVal sensorID As String)
        aktiv_status = Zeile_lesen(Smart_Aktiv, "SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", CDbl(sensorID))
    End Sub

    ''' <summary>
    ''' All readings of one sensor, newest first.
    ''' </summary>
    Public Sub Sensor_Analyse_Smart_auslesen(ByVal sensorID As String)
        SMART_Anaylse_Counter = Tabelle_lesen(SMART_Analyse, "SELECT TOP 100000 *  FROM [Data] WHERE [Sensor_ID]= ? order by [ID] DESC", CDbl(sensorID))
    End Sub

    Public Function SMART_Status_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Alarm", SensorID)
    End Function

    Public Sub SMART_Status_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Alarm", SensorID, Status_Meldung)
    End Sub

End Class
