Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the CPU and RAM sensor (file datacpu). Read methods fill the public arrays and
''' counters, which callers read after the call. A reading is the CPU and RAM use in percent.
''' </summary>
Public Class CL_DB_CPU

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

    Public MailTo(1000) As String
    Public MailTo_Counter As Integer

    Private locPathAndName As String = "datacpu"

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

    Public Sub Sensor_CPU_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor_CPU] ", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            Sensor_CPU(i, 0) = SQLQueryResult.GetValue(0).ToString
            Sensor_CPU(i, 1) = SQLQueryResult.GetValue(1).ToString
            i = i + 1
        Loop
        mdbConnection.Close()
        Sensor_CPU_Counter = i
    End Sub

    ''' <summary>
    ''' A new sensor starts active.
    ''' </summary>
    Public Sub Sensor_CPU_eintragen()
        Dim sql As String

        sql = "INSERT INTO [Sensor_CPU] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Aktiv]) VALUES ("
        sql += "?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Aktiv", 1)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Sensor_CPU_Data_eintragen(ByVal SensorID As String, ByVal CPU As Double, ByVal RAM As Double)
        Dim sql As String

        sql = "INSERT INTO [Data] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Sensor_ID],[CPU],[RAM],[Timestamp]) VALUES ("
        sql += "?,?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Sensor_ID", SensorID)
        SQLInsert.Parameters.AddWithValue("@CPU", CPU)
        SQLInsert.Parameters.AddWithValue("@RAM", RAM)
        SQLInsert.Parameters.AddWithValue("@Timestamp", CStr(Date.Now))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Sub Sensor_aktiv_CPU_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = False
        Dim commSQLQuery As New OleDbCommand("SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        For col = 0 To 4
            CPU_Aktiv(col) = ""
        Next

        Do While SQLQueryResult.Read()
            aktiv_status = True
            For col = 0 To 4
                CPU_Aktiv(col) = SQLQueryResult.GetValue(col).ToString
            Next
        Loop
        mdbConnection.Close()

    End Sub

    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        cpu_max = 0
        ram_max = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Datum.ToShortDateString = CDate(SQLQueryResult.GetValue(4).ToString()).ToShortDateString Then
                cpu_max = Math.Max(cpu_max, CDbl(SQLQueryResult.GetValue(2).ToString()))
                ram_max = Math.Max(ram_max, CDbl(SQLQueryResult.GetValue(3).ToString()))
            End If
        Loop
        mdbConnection.Close()

    End Sub

    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        cpu_max = 0
        ram_max = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Datum.ToShortDateString = CDate(SQLQueryResult.GetValue(4).ToString()).ToShortDateString Then
                If hour = CDate(SQLQueryResult.GetValue(4).ToString()).Hour Then
                    cpu_max = Math.Max(cpu_max, CDbl(SQLQueryResult.GetValue(2).ToString()))
                    ram_max = Math.Max(ram_max, CDbl(SQLQueryResult.GetValue(3).ToString()))
                End If
            End If
        Loop
        mdbConnection.Close()

    End Sub

    ''' <summary>
    ''' Deletes only the sensor row; its readings and recipients stay.
    ''' </summary>
    Public Sub Sensor_Loeschen(ByVal SensorID As String)
        Dim sql As String

        sql = "Delete * From Sensor_CPU "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql += "WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Function Sensor_Status_aktiv(ByVal SensorID As String) As Boolean
        Return Spalte_auslesen("Aktiv", SensorID) = "1"
    End Function

    Public Sub Sensor_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)
        Spalte_Update("Aktiv", SensorID, Status)
    End Sub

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
        Dim commSQLQuery As New OleDbCommand("SELECT [" & Spalte & "]  FROM [Sensor_CPU] WHERE [ID]= ?", mdbConnection)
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

        sql = "UPDATE [Sensor_CPU] SET "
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
