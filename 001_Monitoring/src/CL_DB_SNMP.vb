Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the SNMP sensors (file datasnmp). Read methods fill the public arrays and counters,
''' which callers read after the call. [Alarm] holds the threshold the value is compared with,
''' [Status] the last evaluated value or the alarm text.
''' </summary>
Public Class CL_DB_SNMP
    Inherits CL_DB_Sensor

    ''' <summary>
    ''' Columns: 0 ID, 1 IP, 2 Port, 3 Community, 4 Version, 5 OID, 6 Description, 7 Comparision,
    ''' 8 Alarm, 9 User, 10 Auth, 11 Privacy, 12 Protocol, 13 Activ, 14 Status, 15 Mail, 16 Interval,
    ''' 17 Mailsubject, 18 Mailbody, 19 Import.
    ''' </summary>
    Public SNMP(1000, 19) As String
    Public SNMP_Counter As Integer

    ''' <summary>
    ''' The same columns for one sensor, filled by Sensor_Status_auslesen_one.
    ''' </summary>
    Public SNMP_One(19) As String

    ''' <summary>
    ''' The newest reading of one sensor: 0 ID, 1 Sensor_ID, 2 Value, 3 Timestamp. aktiv_status is
    ''' True when such a reading exists.
    ''' </summary>
    Public SNMP_Aktiv(3) As String
    Public aktiv_status As Boolean

    ''' <summary>
    ''' All readings of one sensor, newest first, with the same columns as SNMP_Aktiv.
    ''' </summary>
    Public SNMP_Analyse(100000, 3) As String
    Public SNMP_Anaylse_Counter As Integer

    ''' <summary>
    ''' The active flag is [Activ] and the alarm status [Status]: Get_Alarm_Status is True when it
    ''' holds the alarm text, and the empty status that Alarm_Reset leaves lets the next evaluation
    ''' write the value again (and mail on a new alarm).
    ''' </summary>
    Public Sub New()
        MyBase.New("datasnmp", "Sensor_SNMP", "Activ", "Status")
    End Sub

    Public Sub SNMP_Senosr_Auslesen()
        SNMP_Counter = Tabelle_lesen(SNMP, "SELECT *  FROM [Sensor_SNMP] ")
    End Sub

    Public Sub Sensor_Status_auslesen_one(ByVal sensorID As String)
        Zeile_lesen(SNMP_One, "SELECT *  FROM [Sensor_SNMP] WHERE [ID]= ? ", CDbl(sensorID))
    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled. The arguments follow FR_SNMP's grid columns.
    ''' </summary>
    Public Sub Sensor_Service_eintragen(ByVal IP As String, ByVal Port As String, ByVal Community As String, ByVal Version As String, ByVal OID As String, ByVal Description As String, ByVal Comparision As String, ByVal Alarm As String, ByVal User As String, ByVal Auth As String, ByVal Privacy As String, ByVal Protocol As String)
        Ausfuehren("INSERT INTO [Sensor_SNMP] ([IP],[Port],[Community],[Version],[OID],[Description],[Comparision],[Alarm],[User],[Auth],[Privacy],[Protocol],[Activ],[Mail]) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                   IP, Port, Community, Version, OID, Description, Comparision, Alarm, User, Auth, Privacy, Protocol, 1, 1)
    End Sub

    Public Sub Sensor_Service_update(ByVal SensorID As String, ByVal IP As String, ByVal Port As String, ByVal Community As String, ByVal Version As String, ByVal OID As String, ByVal Description As String, ByVal Comparision As String, ByVal Alarm As String, ByVal User As String, ByVal Auth As String, ByVal Privacy As String, ByVal Protocol As String)
        Ausfuehren("UPDATE [Sensor_SNMP] SET [IP]= ?,[Port]= ?,[Community]= ?,[Version]= ?,[OID]= ?,[Description]= ?,[Comparision]= ?,[Alarm]= ?,[User]= ?,[Auth]= ?,[Privacy]= ?,[Protocol]= ? WHERE [ID]= ?",
                   IP, Port, Community, Version, OID, Description, Comparision, Alarm, User, Auth, Privacy, Protocol, CDbl(SensorID))
    End Sub

    Public Sub Sensor_SNMP_Data_eintragen(ByVal SensorID As String, ByVal Value As String)
        Ausfuehren("INSERT INTO [Data] ([Sensor_ID],[Value],[Timestamp]) VALUES (?,?,?)", SensorID, Value, CStr(Date.Now))
    End Sub

    Public Sub Sensor_aktiv_Service_auslesen(ByVal sensorID As String)
        aktiv_status = Zeile_lesen(SNMP_Aktiv, "SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", CDbl(sensorID))
    End Sub

    Public Sub Sensor_Analyse_SNMP_auslesen(ByVal sensorID As String)
        SNMP_Anaylse_Counter = Tabelle_lesen(SNMP_Analyse, "SELECT TOP 100000 *  FROM [Data] WHERE [Sensor_ID]= ? order by [ID] DESC", CDbl(sensorID))
    End Sub

    Public Function SNMP_Status_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Status", SensorID)
    End Function

    Public Sub SNMP_Status_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Status", SensorID, Status_Meldung)
    End Sub

End Class
