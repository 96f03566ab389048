Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the Windows service sensors (file dataservices). Read methods fill the public arrays
''' and counters, which callers read after the call.
''' </summary>
Public Class CL_DB_Services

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

    Public MailTo(1000) As String
    Public MailTo_Counter As Integer

    Private locPathAndName As String = "dataservices"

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

    Public Sub Sensor_Service_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor_Services] ", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            Services(i, 0) = SQLQueryResult.GetValue(0).ToString
            Services(i, 1) = SQLQueryResult.GetValue(1).ToString
            Services(i, 2) = SQLQueryResult.GetValue(2).ToString
            Services(i, 3) = SQLQueryResult.GetValue(3).ToString
            Services(i, 4) = SQLQueryResult.GetValue(4).ToString
            Services(i, 5) = SQLQueryResult.GetValue(5).ToString
            i = i + 1
        Loop
        mdbConnection.Close()
        Services_Counter = i
    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled.
    ''' </summary>
    Public Sub Sensor_Service_eintragen(ByVal Service As String, ByVal Service_Public_Name As String)
        Dim sql As String

        sql = "INSERT INTO [Sensor_Services] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Service],[Service_Public_Name],[Aktiv],[Mail]) VALUES ("
        sql += "?,?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Service", Service)
        SQLInsert.Parameters.AddWithValue("@Service_Public_Name", Service_Public_Name)
        SQLInsert.Parameters.AddWithValue("@Aktiv", 1)
        SQLInsert.Parameters.AddWithValue("@Mail", 1)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Stores the running flag as "True" or "False".
    ''' </summary>
    Public Sub Sensor_Service_Data_eintragen(ByVal ServiceID As String, ByVal Status As Boolean)
        Dim sql As String

        sql = "INSERT INTO [Data] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Sensor_ID],[Status],[Timestamp]) VALUES ("
        sql += "?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Sensor_ID", ServiceID)
        SQLInsert.Parameters.AddWithValue("@Status", CStr(Status))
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

        Service_aktiv(0) = ""
        Service_aktiv(1) = ""
        Service_aktiv(2) = ""
        Service_aktiv(3) = ""

        Do While SQLQueryResult.Read()
            aktiv_status = True

            Service_aktiv(0) = SQLQueryResult.GetValue(0).ToString
            Service_aktiv(1) = SQLQueryResult.GetValue(1).ToString
            Service_aktiv(2) = SQLQueryResult.GetValue(2).ToString
            Service_aktiv(3) = SQLQueryResult.GetValue(3).ToString
        Loop
        mdbConnection.Close()

    End Sub

    ''' <summary>
    ''' Reads oldest first and keeps a reading only when its state differs from the reading kept
    ''' before it, so the list holds the start of each state.
    ''' </summary>
    Public Sub Sensor_Analyse_Service_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT TOP 100000 *  FROM [Data] WHERE [Sensor_ID]= ? order by [ID]", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim status_service As String = ""
        Service_Anaylse_Counter = 0
        Do While SQLQueryResult.Read()
            If Not status_service = SQLQueryResult.GetValue(2).ToString Then
                Service_Analyse(Service_Anaylse_Counter, 0) = SQLQueryResult.GetValue(0).ToString
                Service_Analyse(Service_Anaylse_Counter, 1) = SQLQueryResult.GetValue(1).ToString
                Service_Analyse(Service_Anaylse_Counter, 2) = SQLQueryResult.GetValue(2).ToString
                Service_Analyse(Service_Anaylse_Counter, 3) = SQLQueryResult.GetValue(3).ToString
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

    Public Sub Alarm_Reset(ByVal SensorID As String)
        Service_Status_Update(SensorID, "")
    End Sub

    ''' <summary>
    ''' True while the stored status is the alarm text; it also holds the text of a good reading.
    ''' </summary>
    Public Function Get_Alarm_Status(ByVal sensor_id As Integer) As Boolean
        Return Service_Status_Auslesen(sensor_id).Contains("ALARM")
    End Function

    ''' <summary>
    ''' Deletes only the sensor row; its readings and recipients stay.
    ''' </summary>
    Public Sub Sensor_Loeschen(ByVal SensorID As String)
        Dim sql As String

        sql = "Delete * From Sensor_Services "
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
        Dim commSQLQuery As New OleDbCommand("SELECT [" & Spalte & "]  FROM [Sensor_Services] WHERE [ID]= ?", mdbConnection)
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

        sql = "UPDATE [Sensor_Services] SET "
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
