Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the Windows service sensors (file dataservices). Read methods fill the public arrays
''' and counters, which callers read after the call.
''' </summary>
Public Class CL_DB_Services
    Inherits CL_DB_Sensor

    ''' <summary>
    ''' Columns: 0 ID, 1 Service, 2 Service_Public_Name, 3 Aktiv, 4 Alarm, 5 Mail.
    ''' </summary>
    Public Services(1000, 5) As String
    Public Services_Counter As Integer

    ''' <summary>
    ''' The newest reading of one sensor: 0 ID, 1 Sensor_ID, 2 "True"/"False", 3 Timestamp.
    ''' aktiv_status is True when such a reading exists.
    ''' </summary>
    Public Service_aktiv(3) As String
    Public aktiv_status As Boolean

    Public Service_Analyse(100000, 3) As String
    Public Service_Anaylse_Counter As Integer

    Public Sub New()
        MyBase.New("dataservices", "Sensor_Services")
    End Sub

    Public Sub Sensor_Service_auslesen()
        Services_Counter = Tabelle_lesen(Services, "SELECT *  FROM [Sensor_Services] ")
    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled.
    ''' </summary>
    Public Sub Sensor_Service_eintragen(ByVal Service As String, ByVal Service_Public_Name As String)
        Ausfuehren("INSERT INTO [Sensor_Services] ([Service],[Service_Public_Name],[Aktiv],[Mail]) VALUES (?,?,?,?)", Service, Service_Public_Name, 1, 1)
    End Sub

    ''' <summary>
    ''' Stores the running flag as "True" or "False".
    ''' </summary>
    Public Sub Sensor_Service_Data_eintragen(ByVal ServiceID As String, ByVal Status As Boolean)
        Ausfuehren("INSERT INTO [Data] ([Sensor_ID],[Status],[Timestamp]) VALUES (?,?,?)", ServiceID, CStr(Status), CStr(Date.Now))
    End Sub

    Public Sub Sensor_aktiv_Service_auslesen(ByVal sensorID As String)
        aktiv_status = Zeile_lesen(Service_aktiv, "SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", CDbl(sensorID))
    End Sub

    ''' <summary>
    ''' Reads oldest first and keeps a reading only when its state differs from the reading kept
    ''' before it, so the list holds the start of each state.
    ''' </summary>
    Public Sub Sensor_Analyse_Service_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT TOP 100000 *  FROM [Data] WHERE [Sensor_ID]= ? order by [ID]", CDbl(sensorID))

        Dim status_service As String = ""
        Service_Anaylse_Counter = 0
        Do While SQLQueryResult.Read()
            If Not status_service = SQLQueryResult.GetValue(2).ToString Then
                For col = 0 To 3
                    Service_Analyse(Service_Anaylse_Counter, col) = SQLQueryResult.GetValue(col).ToString
                Next
                status_service = SQLQueryResult.GetValue(2).ToString
                Service_Anaylse_Counter = Service_Anaylse_Counter + 1
            End If
        Loop
        mdbConnection.Close()

    End Sub

    Public Function Service_Status_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Alarm", SensorID)
    End Function

    Public Sub Service_Status_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Alarm", SensorID, Status_Meldung)
    End Sub

End Class
