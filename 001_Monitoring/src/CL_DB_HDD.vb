Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the free-space sensors (file datahdd). Read methods fill the public arrays and
''' counters, which callers read after the call. A reading is the free space in bytes.
''' </summary>
Public Class CL_DB_HDD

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

    Public MailTo(1000) As String
    Public MailTo_Counter As Integer

    Private locPathAndName As String = "datahdd"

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

    Public Sub Sensor_Volume_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor_Free_Space] ", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            For col = 0 To 8
                Sensor_Volume(i, col) = SQLQueryResult.GetValue(col).ToString
            Next
            i = i + 1
        Loop
        mdbConnection.Close()
        Sensor_Volume_Counter = i
    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled. The value stays in the chosen unit.
    ''' </summary>
    Public Sub Sensor_Volume_eintragen(ByVal Volume As String, ByVal Description As String, ByVal More_Less As String, ByVal Value_Space As Double, ByVal Unit As String)
        Dim sql As String

        sql = "INSERT INTO [Sensor_Free_Space] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Volume],[Description],[More_Less],[Value_Space],[Unit],[Aktiv],[Mail]) VALUES ("
        sql += "?,?,?,?,?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Volume", Volume)
        SQLInsert.Parameters.AddWithValue("@Description", Description)
        SQLInsert.Parameters.AddWithValue("@More_Less", More_Less)
        SQLInsert.Parameters.AddWithValue("@Value_Space", Value_Space)
        SQLInsert.Parameters.AddWithValue("@Unit", Unit)
        SQLInsert.Parameters.AddWithValue("@Aktiv", 1)
        SQLInsert.Parameters.AddWithValue("@Mail", 1)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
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

    Public Sub Sensor_aktiv_HDD_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = False
        Dim commSQLQuery As New OleDbCommand("SELECT top 1 * FROM [Data] WHERE [Sensor_ID]= ? Order by [ID] DESC", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        HDD_Aktiv(0) = ""
        HDD_Aktiv(1) = ""
        HDD_Aktiv(2) = ""
        HDD_Aktiv(3) = ""

        Do While SQLQueryResult.Read()
            aktiv_status = True

            HDD_Aktiv(0) = SQLQueryResult.GetValue(0).ToString
            HDD_Aktiv(1) = SQLQueryResult.GetValue(1).ToString
            HDD_Aktiv(2) = SQLQueryResult.GetValue(2).ToString
            HDD_Aktiv(3) = SQLQueryResult.GetValue(3).ToString
        Loop
        mdbConnection.Close()

    End Sub

    ''' <summary>
    ''' Rows come ordered by free space, so the first reading of the day sets both limits and each
    ''' later one raises HDD_Max.
    ''' </summary>
    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        Dim count As Integer = 0
        HDD_Min = 0
        HDD_Max = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? order by [Value] ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Datum.ToShortDateString = CDate(SQLQueryResult.GetValue(3).ToString()).ToShortDateString Then
                HDD_Max = CDbl(SQLQueryResult.GetValue(2).ToString())
                If count = 0 Then
                    HDD_Min = HDD_Max
                End If
                count = count + 1
            End If
        Loop
        mdbConnection.Close()

    End Sub

    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        Dim count As Integer = 0
        HDD_Min = 0
        HDD_Max = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? order by [Value] ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Datum.ToShortDateString = CDate(SQLQueryResult.GetValue(3).ToString()).ToShortDateString Then
                If hour = CDate(SQLQueryResult.GetValue(3).ToString()).Hour Then
                    HDD_Max = CDbl(SQLQueryResult.GetValue(2).ToString())
                    If count = 0 Then
                        HDD_Min = HDD_Max
                    End If
                    count = count + 1
                End If
            End If
        Loop
        mdbConnection.Close()

    End Sub

    Public Function HDD_Status_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Alarm", SensorID)
    End Function

    Public Sub HDD_Status_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Alarm", SensorID, Status_Meldung)
    End Sub

    Public Sub Alarm_Reset(ByVal SensorID As String)
        HDD_Status_Update(SensorID, "")
    End Sub

    ''' <summary>
    ''' True while the stored status holds the latched alarm text.
    ''' </summary>
    Public Function Get_Alarm_Status(ByVal sensor_id As Integer) As Boolean
        Return HDD_Status_Auslesen(sensor_id).Contains("ALARM")
    End Function

    ''' <summary>
    ''' Deletes only the sensor row; its readings and recipients stay.
    ''' </summary>
    Public Sub Sensor_Loeschen(ByVal SensorID As String)
        Dim sql As String

        sql = "Delete * From Sensor_Free_Space "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql += "WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    Public Function Mail_aktiv(ByVal SensorID As String) As Boolean
        Return Spalte_auslesen("Mail", SensorID) = "1"
    End Function

    Public Sub Mail_Aktiv_Update(ByVal SensorID As String, ByVal Status As Integer)
        Spalte_Update("Mail", SensorID, Status)
    End Sub

    Public Function Sensor_Status_aktiv(ByVal SensorID As String) As Boolean
        Return Spalte_auslesen("Aktiv", SensorID) = "1"
    End Function

    Public Sub Sensor_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)
        Spalte_Update("Aktiv", SensorID, Status)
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
        Dim commSQLQuery As New OleDbCommand("SELECT [" & Spalte & "]  FROM [Sensor_Free_Space] WHERE [ID]= ?", mdbConnection)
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

        sql = "UPDATE [Sensor_Free_Space] SET "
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
