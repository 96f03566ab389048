Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the SNMP sensors (file datasnmp). Read methods fill the public arrays and counters,
''' which callers read after the call. [Alarm] holds the threshold the value is compared with,
''' [Status] the last evaluated value or the alarm text.
''' </summary>
Public Class CL_DB_SNMP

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

    Public MailTo(1000) As String
    Public MailTo_Counter As Integer

    Private locPathAndName As String = "datasnmp"

    Private Function GetConnection(ByVal AccessDatabaseName As FileInfo) As OleDbConnection
        Dim locConnectionstring As String = "Jet OLEDB:Global Partial Bulk Ops=2;"
        locConnectionstring &= "Jet OLEDB:Registry Path=;"
        locConnectionstring &= "Jet OLEDB:Database Locking Mode=1;"
        locConnectionstring &= "Jet OLEDB:Database Password=<db-password>;"
        locConnectionstring &= "Data Source=" & AccessDatabaseName.FullName & ";Password=;"
        locConnectionstring &= "Jet OLEDB:Engine Type=5;"
        locConnectionstring &= "Jet OLEDB:Global Bulk Transactions=1;"
        locConnectionstring &= "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        locConnectionstring &= "Jet OLEDB:System database=;"
        locConnectionstring &= "Jet OLEDB:SFP=False;"
        locConnectionstring &= "Extended Properties=;"
        locConnectionstring &= "Mode=Share Deny None;"
        locConnectionstring &= "Jet OLEDB:New Database Password=;"
        locConnectionstring &= "Jet OLEDB:Create System Database=False;"
        locConnectionstring &= "Jet OLEDB:Compact Without Replica Repair=False;"
        locConnectionstring &= "User ID=Admin;"
        locConnectionstring &= "Jet OLEDB:Encrypt Database=False"

        Return New OleDbConnection(locConnectionstring)
    End Function

    Public Sub SNMP_Senosr_Auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor_SNMP] ", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            For col = 0 To 19
                SNMP(i, col) = SQLQueryResult.GetValue(col).ToString
            Next
            i = i + 1
        Loop
        mdbConnection.Close()
        SNMP_Counter = i
    End Sub

    Public Sub Sensor_Status_auslesen_one(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor_SNMP] WHERE [ID]= ? ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        For col = 0 To 19
            SNMP_One(col) = ""
        Next
        Do While SQLQueryResult.Read()
            For col = 0 To 19
                SNMP_One(col) = SQLQueryResult.GetValue(col).ToString
            Next
        Loop
        mdbConnection.Close()

    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled. The arguments follow FR_SNMP's grid columns.
    ''' </summary>
    Public Sub Sensor_Service_eintragen(ByVal IP As String, ByVal Port As String, ByVal Community As String, ByVal Version As String, ByVal OID As String, ByVal Description As String, ByVal Comparision As String, ByVal Alarm As String, ByVal User As String, ByVal Auth As String, ByVal Privacy As String, ByVal Protocol As String)
        Dim sql As String

        sql = "INSERT INTO [Sensor_SNMP] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([IP],[Port],[Community],[Version],[OID],[Description],[Comparision],[Alarm],[User],[Auth],[Privacy],[Protocol],[Activ],[Mail]) VALUES ("
        sql += "?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        For Each Wert As Object In {IP, Port, Community, Version, OID, Description, Comparision, Alarm, User, Auth, Privacy, Protocol, 1, 1}
            SQLInsert.Parameters.AddWithValue("@Wert", Wert)
        Next
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Sensor_Service_update(ByVal SensorID As String, ByVal IP As String, ByVal Port As String, ByVal Community As String, ByVal Version As String, ByVal OID As String, ByVal Description As String, ByVal Comparision As String, ByVal Alarm As String, ByVal User As String, ByVal Auth As String, ByVal Privacy As String, ByVal Protocol As String)
        Dim sql As String

        sql = "UPDATE [Sensor_SNMP] SET "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql &= "[IP]= ?,[Port]= ?,[Community]= ?,[Version]= ?,[OID]= ?,[Description]= ?,[Comparision]= ?,[Alarm]= ?,[User]= ?,[Auth]= ?,[Privacy]= ?,[Protocol]= ?"
        sql &= " WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        For Each Wert As Object In {IP, Port, Community, Version, OID, Description, Comparision, Alarm, User, Auth, Privacy, Protocol, CDbl(SensorID)}
            SQLInsert.Parameters.AddWithValue("@Wert", Wert)
        Next
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Sensor_SNMP_Data_eintragen(ByVal SensorID As String, ByVal Value As String)
        Dim sql As String

        sql = "INSERT INTO [Data] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Sensor_ID],[Value],[Timestamp]) VALUES ("
        sql += "?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Sensor_ID", SensorID)
        SQLInsert.Parameters.AddWithValue("@Value", Value)
        SQLInsert.Parameters.AddWithValue("@Timestamp", CStr(Date.Now))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Sensor_aktiv_Service_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = False
        Dim commSQLQuery As New OleDbCommand("SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        For col = 0 To 3
            SNMP_Aktiv(col) = ""
        Next
        Do While SQLQueryResult.Read()
            aktiv_status = True
            For col = 0 To 3
                SNMP_Aktiv(col) = SQLQueryResult.GetValue(col).ToString
            Next
        Loop
        mdbConnection.Close()

    End Sub

    Public Sub Sensor_Analyse_SNMP_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT TOP 100000 *  FROM [Data] WHERE [Sensor_ID]= ? order by [ID] DESC", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        SNMP_Anaylse_Counter = 0
        Do While SQLQueryResult.Read()
            For col = 0 To 3
                SNMP_Analyse(SNMP_Anaylse_Counter, col) = SQLQueryResult.GetValue(col).ToString
            Next
            SNMP_Anaylse_Counter = SNMP_Anaylse_Counter + 1
        Loop
        mdbConnection.Close()

    End Sub

    Public Function SNMP_Status_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Status", SensorID)
    End Function

    Public Sub SNMP_Status_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Status", SensorID, Status_Meldung)
    End Sub

    ''' <summary>
    ''' An empty status lets the next evaluation write the value again (and mail on a new alarm).
    ''' </summary>
    Public Sub Alarm_Reset(ByVal SensorID As String)
        SNMP_Status_Update(SensorID, "")
    End Sub

    ''' <summary>
    ''' True when the Status holds the alarm text.
    ''' </summary>
    Public Function Get_Alarm_Status(ByVal sensor_id As Integer) As Boolean
        Return SNMP_Status_Auslesen(sensor_id).Contains("ALARM")
    End Function

    ''' <summary>
    ''' Deletes only the sensor row; its readings and recipients stay.
    ''' </summary>
    Public Sub Sensor_Loeschen(ByVal SensorID As String)
        Dim sql As String

        sql = "Delete * From Sensor_SNMP "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql += "WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' True only when the Mail flag is 1.
    ''' </summary>
    Public Function Mail_aktiv(ByVal SensorID As String) As Boolean
        Return Spalte_auslesen("Mail", SensorID) = "1"
    End Function

    Public Sub Mail_Aktiv_Update(ByVal SensorID As String, ByVal Status As Integer)
        Spalte_Update("Mail", SensorID, Status)
    End Sub

    ''' <summary>
    ''' True only when the Activ flag is 1.
    ''' </summary>
    Public Function Sensor_Status_aktiv(ByVal SensorID As String) As Boolean
        Return Spalte_auslesen("Activ", SensorID) = "1"
    End Function

    Public Sub Sensor_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)
        Spalte_Update("Activ", SensorID, Status)
    End Sub

    Public Sub Interval_Update(ByVal SensorID As String, ByVal Interval As Integer)
        Spalte_Update("Interval", SensorID, Interval)
    End Sub

    ''' <summary>
    ''' 300 when the sensor is missing or its Interval is empty.
    ''' </summary>
    Public Function Get_Update_Interval(ByVal sensor_id As Integer) As Integer
        Dim result As String = Spalte_auslesen("Interval", sensor_id)
        If result = "" Then
            Return 300
        End If
        Return CInt(result)
    End Function

    Public Function Get_Mail_Subject(ByVal sensor_id As Integer) As String
        Return Spalte_auslesen("Mailsubject", sensor_id)
    End Function

    Public Function Get_Mail_Body(ByVal sensor_id As Integer) As String
        Return Spalte_auslesen("Mailbody", sensor_id)
    End Function

    Public Sub Update_Mail_Subject(ByVal SensorID As Integer, ByVal Mailsubject As String)
        Spalte_Update("Mailsubject", SensorID, Mailsubject)
    End Sub

    Public Sub Update_Mail_Body(ByVal SensorID As Integer, ByVal Mailbody As String)
        Spalte_Update("Mailbody", SensorID, Mailbody)
    End Sub

    ''' <summary>
    ''' Reads one column of the sensor row; "" when the row is missing or the value empty.
    ''' </summary>
    Private Function Spalte_auslesen(ByVal Spalte As String, ByVal SensorID As String) As String
        Dim result As String = ""
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [" & Spalte & "]  FROM [Sensor_SNMP] WHERE [ID]= ?", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            result = SQLQueryResult.GetValue(0).ToString
        Loop
        mdbConnection.Close()
        Return result
    End Function

    Private Sub Spalte_Update(ByVal Spalte As String, ByVal SensorID As String, ByVal Wert As Object)
        Dim sql As String

        sql = "UPDATE [Sensor_SNMP] SET "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql &= "[" & Spalte & "]= ?"
        sql &= " WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@" & Spalte, Wert)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Mail_To_Add(ByVal SensorID As Integer, ByVal MailTo As String)
        Dim sql As String

        sql = "INSERT INTO [MailTo] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([SensorID],[To]) VALUES ("
        sql += "?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@SensorID", SensorID)
        SQLInsert.Parameters.AddWithValue("@To", MailTo)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Mail_To_Delete(ByVal SensorID As String, ByVal MailTo As String)
        Dim sql As String

        sql = "Delete * From MailTo "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql &= "WHERE [SensorID]= ? AND [To]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@SensorID", CDbl(SensorID))
        SQLInsert.Parameters.AddWithValue("@To", MailTo)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Get_All_Mail_To(ByVal sensor_id As Integer)
        Dim i As Integer = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [To] FROM [MailTo] WHERE [SensorID]= ?", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@SensorID", sensor_id)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            MailTo(i) = SQLQueryResult.GetValue(0).ToString
            i = i + 1
        Loop
        mdbConnection.Close()
        MailTo_Counter = i
    End Sub

End Class
