Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the ping sensors (file dataping). Read methods fill the public arrays and counters,
''' which callers read after the call. A reading is the reply time in ms, -100 when it failed.
''' </summary>
Public Class CL_DB_PING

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

    Public MailTo(1000) As String
    Public MailTo_Counter As Integer

    Private locPathAndName As String = "dataping"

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

    Public Sub Sensor_PING_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor_Ping] ", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            sensor_ping(i, 0) = SQLQueryResult.GetValue(0).ToString
            sensor_ping(i, 1) = SQLQueryResult.GetValue(1).ToString
            sensor_ping(i, 2) = SQLQueryResult.GetValue(2).ToString
            sensor_ping(i, 3) = SQLQueryResult.GetValue(3).ToString
            sensor_ping(i, 4) = SQLQueryResult.GetValue(4).ToString
            i = i + 1
        Loop
        mdbConnection.Close()
        Sensor_PING_Counter = i
    End Sub

    Public Sub Sensor_auslesen_one(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor_Ping] WHERE [ID]= ? ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Ping_One.Clear()
        Do While SQLQueryResult.Read()
            Ping_One.Add(SQLQueryResult.GetValue(0).ToString)
            Ping_One.Add(SQLQueryResult.GetValue(1).ToString)
            Ping_One.Add(SQLQueryResult.GetValue(2).ToString)
            Ping_One.Add(SQLQueryResult.GetValue(3).ToString)
            Ping_One.Add(SQLQueryResult.GetValue(4).ToString)
        Loop
        mdbConnection.Close()

    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled.
    ''' </summary>
    Public Sub Sensor_PING_eintragen(ByVal IP As String)
        Dim sql As String

        sql = "INSERT INTO [Sensor_Ping] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([IP],[Aktiv],[Mail]) VALUES ("
        sql += "?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@IP", IP)
        SQLInsert.Parameters.AddWithValue("@Aktiv", 1)
        SQLInsert.Parameters.AddWithValue("@Mail", 1)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub PING_Sensor_Update(ByVal SensorID As String, ByVal IP As String)
        Spalte_Update("IP", SensorID, IP)
    End Sub

    Public Sub Sensor_PING_Data_eintragen(ByVal SensorID As String, ByVal Status As String)
        Dim sql As String

        sql = "INSERT INTO [Data] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Sensor_ID],[Status],[Timestamp]) VALUES ("
        sql += "?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Sensor_ID", SensorID)
        SQLInsert.Parameters.AddWithValue("@Status", Status)
        SQLInsert.Parameters.AddWithValue("@Timestamp", CStr(Date.Now))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Sensor_aktiv_PING_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = False
        Dim commSQLQuery As New OleDbCommand("SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        PING_Aktiv(0) = ""
        PING_Aktiv(1) = ""
        PING_Aktiv(2) = ""
        PING_Aktiv(3) = ""

        Do While SQLQueryResult.Read()
            aktiv_status = True

            PING_Aktiv(0) = SQLQueryResult.GetValue(0).ToString
            PING_Aktiv(1) = SQLQueryResult.GetValue(1).ToString
            PING_Aktiv(2) = SQLQueryResult.GetValue(2).ToString
            PING_Aktiv(3) = SQLQueryResult.GetValue(3).ToString
        Loop
        mdbConnection.Close()

    End Sub

    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        Status = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? order by [ID] ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Datum.ToShortDateString = CDate(SQLQueryResult.GetValue(3).ToString()).ToShortDateString Then
                Status = CDbl(SQLQueryResult.GetValue(2).ToString())
            End If
        Loop
        mdbConnection.Close()

    End Sub

    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        Status = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? order by [ID] ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Datum.ToShortDateString = CDate(SQLQueryResult.GetValue(3).ToString()).ToShortDateString Then
                If hour = CDate(SQLQueryResult.GetValue(3).ToString()).Hour Then
                    Status = CDbl(SQLQueryResult.GetValue(2).ToString())
                End If
            End If
        Loop
        mdbConnection.Close()

    End Sub

    Public Function PING_AlarmStatus_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Alarm", SensorID)
    End Function

    Public Sub PING_AlarmStatus_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Alarm", SensorID, Status_Meldung)
    End Sub

    Public Sub Alarm_Reset(ByVal SensorID As String)
        PING_AlarmStatus_Update(SensorID, "")
    End Sub

    ''' <summary>
    ''' True while the stored status is the alarm text; it also holds the text of a good reading.
    ''' </summary>
    Public Function Get_Alarm_Status(ByVal sensor_id As Integer) As Boolean
        Return PING_AlarmStatus_Auslesen(sensor_id).Contains("ALARM")
    End Function

    ''' <summary>
    ''' Deletes only the sensor row; its readings and recipients stay.
    ''' </summary>
    Public Sub Sensor_Loeschen(ByVal SensorID As String)
        Dim sql As String

        sql = "Delete * From Sensor_Ping "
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
        Return Flag_auslesen("Mail", SensorID)
    End Function

    Public Sub Mail_Aktiv_Update(ByVal SensorID As String, ByVal Status As Integer)
        Spalte_Update("Mail", SensorID, Status)
    End Sub

    ''' <summary>
    ''' True only when the Aktiv flag is 1.
    ''' </summary>
    Public Function Sensor_Status_aktiv(ByVal SensorID As String) As Boolean
        Return Flag_auslesen("Aktiv", SensorID)
    End Function

    Public Sub Sensor_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)
        Spalte_Update("Aktiv", SensorID, Status)
    End Sub

    Public Sub Interval_Update(ByVal SensorID As String, ByVal Interval As Integer)
        Spalte_Update("Interval", SensorID, Interval)
    End Sub

    Public Sub Update_Mail_Subject(ByVal SensorID As Integer, ByVal Mailsubject As String)
        Spalte_Update("Mailsubject", SensorID, Mailsubject)
    End Sub

    Public Sub Update_Mail_Body(ByVal SensorID As Integer, ByVal Mailbody As String)
        Spalte_Update("Mailbody", SensorID, Mailbody)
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

    Private Function Flag_auslesen(ByVal Spalte As String, ByVal SensorID As String) As Boolean
        Return Spalte_auslesen(Spalte, SensorID) = "1"
    End Function

    ''' <summary>
    ''' Reads one column of the sensor row; "" when the row is missing or the value empty.
    ''' </summary>
    Private Function Spalte_auslesen(ByVal Spalte As String, ByVal SensorID As String) As String
        Dim result As String = ""
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [" & Spalte & "]  FROM [Sensor_Ping] WHERE [ID]= ?", mdbConnection)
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

        sql = "UPDATE [Sensor_Ping] SET "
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
