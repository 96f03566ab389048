Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Store of the Windows backup sensor (file databackup): the sensor row, the backup events read from
''' the backup log (Data) and the sensor's recipients. Read methods fill the public arrays and
''' counters, which callers read after the call.
''' </summary>
Public Class CL_DB_Backup

    ''' <summary>
    ''' Columns: 0 ID, 1 Aktiv, 2 Alarm, 3 Mail.
    ''' </summary>
    Public Backups(1000, 3) As String
    Public Backup_Counter As Integer

    ''' <summary>
    ''' The newest backup event: 0 ID, 1 RecordID, 2 TimeCreated, 3 EventID, 4 Message, 5 Mail,
    ''' 6 Timestamp.
    ''' </summary>
    Public Backup_aktiv(6) As String

    ''' <summary>
    ''' The newest backup run: the columns of its start event (ID 1), 2 being the start, then 6 the
    ''' time of its last relevant event and 7 its status, as CL_Backup rates the event IDs.
    ''' </summary>
    Public last_backup(7) As String

    ''' <summary>
    ''' The stored events, oldest first, columns as in Backup_aktiv.
    ''' </summary>
    Public Daten(100000, 6) As String
    Public Daten_counter As Integer

    Public MailTo(1000) As String
    Public MailTo_Counter As Integer

    Private locPathAndName As String = "databackup"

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

    Public Sub Sensor_Backup_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor_Backup] ", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            Backups(i, 0) = SQLQueryResult.GetValue(0).ToString
            Backups(i, 1) = SQLQueryResult.GetValue(1).ToString
            Backups(i, 2) = SQLQueryResult.GetValue(2).ToString
            Backups(i, 3) = SQLQueryResult.GetValue(3).ToString
            i = i + 1
        Loop
        mdbConnection.Close()
        Backup_Counter = i
    End Sub

    ''' <summary>
    ''' A new sensor starts active with mail enabled.
    ''' </summary>
    Public Sub Sensor_Backup_eintragen()
        Dim sql As String

        sql = "INSERT INTO [Sensor_Backup] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Aktiv],[Mail]) VALUES ("
        sql += "?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Aktiv", 1)
        SQLInsert.Parameters.AddWithValue("@Mail", 1)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' There is one backup log, so the newest event is the same for every sensor ID.
    ''' </summary>
    Public Sub Sensor_aktiv_Backup_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT top 1 * FROM [Data] Order by [TimeCreated] DESC, [RecordID] DESC", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        For i = 0 To 6
            Backup_aktiv(i) = ""
        Next
        Do While SQLQueryResult.Read()
            For i = 0 To 6
                Backup_aktiv(i) = SQLQueryResult.GetValue(i).ToString
            Next
        Loop
        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Goes through the events oldest first: a start event (ID 1) opens a run, and each later event
    ''' that CL_Backup counts as relevant sets the run's end and status. All slots stay "" without a
    ''' start event; end and status stay "-" while the run has no relevant event.
    ''' </summary>
    Public Sub Get_Last_Backup()
        Dim Bewertung As New CL_Backup
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Data] Order by [TimeCreated], [RecordID]", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        For i = 0 To 7
            last_backup(i) = ""
        Next
        Do While SQLQueryResult.Read()
            If SQLQueryResult.GetValue(3).ToString = "1" Then
                For i = 0 To 5
                    last_backup(i) = SQLQueryResult.GetValue(i).ToString
                Next
                last_backup(6) = "-"
                last_backup(7) = "-"
            ElseIf last_backup(0) <> "" And Bewertung.BackuID_Pruefen_Relevant(SQLQueryResult.GetValue(3)) = True Then
                last_backup(6) = SQLQueryResult.GetValue(2).ToString
                If Bewertung.Backup_Pruefen(SQLQueryResult.GetValue(3)) = True Then
                    last_backup(7) = "Backup Successful"
                Else
                    last_backup(7) = "Backup failed"
                End If
            End If
        Loop
        mdbConnection.Close()
    End Sub

    Public Function Backup_Status_Auslesen(ByVal SensorID As String) As String
        Return Spalte_auslesen("Alarm", SensorID)
    End Function

    Public Sub Backup_Status_Update(ByVal SensorID As String, ByVal Status_Meldung As String)
        Spalte_Update("Alarm", SensorID, Status_Meldung)
    End Sub

    ''' <summary>
    ''' True when an event with this record ID of the backup log is stored.
    ''' </summary>
    Public Function ID_vorhanden(ByVal RecordID As String) As Boolean
        Dim result As Boolean = False
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [ID]  FROM [Data] WHERE [RecordID]= ?", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@RecordID", CDbl(RecordID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            result = True
        Loop
        mdbConnection.Close()
        Return result
    End Function

    Public Sub Backupeintrag_erstellen(ByVal RecordID As String, ByVal TimeCreated As Date?, ByVal EventID As String, ByVal Message As String, ByVal Mail As Integer, ByVal Timestamp As Date)
        Dim sql As String

        sql = "INSERT INTO [Data] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([RecordID],[TimeCreated],[EventID],[Message],[Mail],[Timestamp]) VALUES ("
        sql += "?,?,?,?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@RecordID", CDbl(RecordID))
        SQLInsert.Parameters.AddWithValue("@TimeCreated", TimeCreated)
        SQLInsert.Parameters.AddWithValue("@EventID", CDbl(EventID))
        SQLInsert.Parameters.AddWithValue("@Message", Message)
        SQLInsert.Parameters.AddWithValue("@Mail", Mail)
        SQLInsert.Parameters.AddWithValue("@Timestamp", Timestamp)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Clears the Daten array read by the last Daten_laden; the stored events stay.
    ''' </summary>
    Public Sub Daten_loeschen()
        For i = 0 To Daten_counter - 1
            For n = 0 To 6
                Daten(i, n) = ""
            Next
        Next
        Daten_counter = 0
    End Sub

    ''' <summary>
    ''' Events of the same second keep the order of the log by their record ID.
    ''' </summary>
    Public Sub Daten_laden()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT TOP 100000 *  FROM [Data] Order by [TimeCreated], [RecordID]", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Do While SQLQueryResult.Read()
            For n = 0 To 6
                Daten(i, n) = SQLQueryResult.GetValue(n).ToString
            Next
            i = i + 1
        Loop
        mdbConnection.Close()
        Daten_counter = i
    End Sub

    ''' <summary>
    ''' Deletes only the sensor row; the events and recipients stay.
    ''' </summary>
    Public Sub Sensor_Loeschen(ByVal SensorID As String)
        Dim sql As String

        sql = "Delete * From Sensor_Backup "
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
    ''' True only when the Aktiv flag is 1.
    ''' </summary>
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
        Dim commSQLQuery As New OleDbCommand("SELECT [" & Spalte & "]  FROM [Sensor_Backup] WHERE [ID]= ?", mdbConnection)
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

        sql = "UPDATE [Sensor_Backup] SET "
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
