Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' What every sensor store has: the connection on its data file, the query helpers (values go in
''' as positional ? parameters) and the members that the analysis, settings, mail-text and
''' recipient forms call on each store, working on the store's sensor table and its MailTo table
''' (0 ID, 1 SensorID, 2 To). Flags are stored as 1/0.
''' </summary>
Public MustInherit Class CL_DB_Sensor

    Public MailTo(1000) As String
    Public MailTo_Counter As Integer

    Protected locPathAndName As String
    Private Sensor_Tabelle As String
    Private Spalte_Aktiv As String
    Private Spalte_Alarm As String

    ''' <summary>
    ''' Datei is the data file's relative name, Tabelle the sensor table; Aktiv names the column of
    ''' the active flag, Alarm the column of the alarm status.
    ''' </summary>
    Protected Sub New(ByVal Datei As String, ByVal Tabelle As String, Optional ByVal Aktiv As String = "Aktiv", Optional ByVal Alarm As String = "Alarm")
        locPathAndName = Datei
        Sensor_Tabelle = Tabelle
        Spalte_Aktiv = Aktiv
        Spalte_Alarm = Alarm
    End Sub

    Protected Function GetConnection(ByVal AccessDatabaseName As FileInfo) As OleDbConnection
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

    ''' <summary>
    ''' Opens the connection and runs the query with the values for its ? in order; the caller
    ''' closes the connection.
    ''' </summary>
    Protected Function Reader(ByVal mdbConnection As OleDbConnection, ByVal sql As String, ByVal ParamArray values() As Object) As OleDbDataReader
        Dim commSQLQuery As New OleDbCommand(sql, mdbConnection)
        For Each value As Object In values
            commSQLQuery.Parameters.AddWithValue("@p", value)
        Next
        mdbConnection.Open()
        Return commSQLQuery.ExecuteReader()
    End Function

    Protected Sub Ausfuehren(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        For Each value As Object In values
            SQLInsert.Parameters.AddWithValue("@p", value)
        Next
        mdbConnection.Open()
        SQLInsert.ExecuteNonQuery()
        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' The first column of the last row read; "" when there is no row.
    ''' </summary>
    Protected Function Wert(ByVal sql As String, ByVal ParamArray values() As Object) As String
        Dim result As String = ""
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, sql, values)
        Do While SQLQueryResult.Read()
            result = SQLQueryResult.GetValue(0).ToString
        Loop
        mdbConnection.Close()
        Return result
    End Function

    ''' <summary>
    ''' Sets Werte to "" and fills it with the columns 0 to its upper bound of the last row the
    ''' query reads; True when it read a row.
    ''' </summary>
    Protected Function Zeile_lesen(ByVal Werte() As String, ByVal sql As String, ByVal ParamArray values() As Object) As Boolean
        Dim gelesen As Boolean = False
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, sql, values)
        For col = 0 To UBound(Werte)
            Werte(col) = ""
        Next
        Do While SQLQueryResult.Read()
            gelesen = True
            For col = 0 To UBound(Werte)
                Werte(col) = SQLQueryResult.GetValue(col).ToString
            Next
        Loop
        mdbConnection.Close()
        Return gelesen
    End Function

    ''' <summary>
    ''' Fills a row of Werte for each row the query reads, with the columns 0 to its upper bound;
    ''' returns the number of rows.
    ''' </summary>
    Protected Function Tabelle_lesen(ByVal Werte(,) As String, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Dim i As Integer = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, sql, values)
        Do While SQLQueryResult.Read()
            For col = 0 To UBound(Werte, 2)
                Werte(i, col) = SQLQueryResult.GetValue(col).ToString
            Next
            i = i + 1
        Loop
        mdbConnection.Close()
        Return i
    End Function

    ''' <summary>
    ''' The columns 0 to Zeitspalte of the sensor's readings that the query reads (in its order)
    ''' whose timestamp in column Zeitspalte lies on Datum's day and, when hour is given, in that
    ''' hour of it.
    ''' </summary>
    Protected Function Tageswerte(ByVal sql As String, ByVal sensorID As String, ByVal Zeitspalte As Integer, ByVal Datum As Date, ByVal hour As Integer?) As List(Of String())
        Dim result As New List(Of String())
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, sql, CDbl(sensorID))
        Do While SQLQueryResult.Read()
            Dim Zeit As Date = CDate(SQLQueryResult.GetValue(Zeitspalte).ToString())
            If Datum.ToShortDateString = Zeit.ToShortDateString AndAlso (hour Is Nothing OrElse hour.Value = Zeit.Hour) Then
                Dim Zeile(Zeitspalte) As String
                For col = 0 To Zeitspalte
                    Zeile(col) = SQLQueryResult.GetValue(col).ToString
                Next
                result.Add(Zeile)
            End If
        Loop
        mdbConnection.Close()
        Return result
    End Function

    ''' <summary>
    ''' The highest values of columns 2 and 3 (CPU and RAM, download and upload) among the sensor's
    ''' readings of the day, or of that hour of it (timestamp in column 4); 0 when there is none.
    ''' </summary>
    Protected Sub Maxima_lesen(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer?, ByRef Max_2 As Double, ByRef Max_3 As Double)
        Max_2 = 0
        Max_3 = 0
        For Each Zeile As String() In Tageswerte("SELECT *  FROM [Data] WHERE [Sensor_ID]= ? ", sensorID, 4, Datum, hour)
            Max_2 = Math.Max(Max_2, CDbl(Zeile(2)))
            Max_3 = Math.Max(Max_3, CDbl(Zeile(3)))
        Next
    End Sub

    ''' <summary>
    ''' Reads one column of the sensor row; "" when the row is missing or the value empty.
    ''' </summary>
    Protected Function Spalte_auslesen(ByVal Spalte As String, ByVal SensorID As String) As String
        Return Wert("SELECT [" & Spalte & "] FROM [" & Sensor_Tabelle & "] WHERE [ID]= ?", CDbl(SensorID))
    End Function

    Protected Sub Spalte_Update(ByVal Spalte As String, ByVal SensorID As String, ByVal Inhalt As Object)
        Ausfuehren("UPDATE [" & Sensor_Tabelle & "] SET [" & Spalte & "]= ? WHERE [ID]= ?", Inhalt, CDbl(SensorID))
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
    ''' True only when the active flag is 1.
    ''' </summary>
    Public Function Sensor_Status_aktiv(ByVal SensorID As String) As Boolean
        Return Spalte_auslesen(Spalte_Aktiv, SensorID) = "1"
    End Function

    Public Sub Sensor_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)
        Spalte_Update(Spalte_Aktiv, SensorID, Status)
    End Sub

    ''' <summary>
    ''' Deletes only the sensor row; its readings and recipients stay.
    ''' </summary>
    Public Overridable Sub Sensor_Loeschen(ByVal SensorID As String)
        Ausfuehren("DELETE * FROM [" & Sensor_Tabelle & "] WHERE [ID]= ?", CDbl(SensorID))
    End Sub

    ''' <summary>
    ''' True while the alarm status column holds the alarm text.
    ''' </summary>
    Public Overridable Function Get_Alarm_Status(ByVal sensor_id As Integer) As Boolean
        Return Spalte_auslesen(Spalte_Alarm, sensor_id).Contains("ALARM")
    End Function

    Public Sub Alarm_Reset(ByVal SensorID As String)
        Spalte_Update(Spalte_Alarm, SensorID, "")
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

    ''' <summary>
    ''' The longest Interval of the sensors in seconds, skipping empty ones; 120 when none is set,
    ''' as CL_DB_User's and CL_DB_DHCP's Get_Longest_Update_Interval.
    ''' </summary>
    Public Function Get_Longest_Update_Interval() As Integer
        Dim result As String = Wert("SELECT MAX([Interval]) FROM [" & Sensor_Tabelle & "] WHERE [Interval] > 0")
        If result = "" Then
            Return 120
        End If
        Return CInt(result)
    End Function

    Public Sub Interval_Update(ByVal SensorID As String, ByVal Interval As Integer)
        Spalte_Update("Interval", SensorID, Interval)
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

    Public Sub Get_All_Mail_To(ByVal sensor_id As Integer)
        Dim i As Integer = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim SQLQueryResult As OleDbDataReader = Reader(mdbConnection, "SELECT [To] FROM [MailTo] WHERE [SensorID]= ?", sensor_id)
        Do While SQLQueryResult.Read()
            MailTo(i) = SQLQueryResult.GetValue(0).ToString
            i = i + 1
        Loop
        mdbConnection.Close()
        MailTo_Counter = i
    End Sub

    Public Sub Mail_To_Add(ByVal SensorID As Integer, ByVal MailTo As String)
        Ausfuehren("INSERT INTO [MailTo] ([SensorID],[To]) VALUES (?,?)", SensorID, MailTo)
    End Sub

    Public Sub Mail_To_Delete(ByVal SensorID As String, ByVal MailTo As String)
        Ausfuehren("DELETE * FROM [MailTo] WHERE [SensorID]= ? AND [To]= ?", CDbl(SensorID), MailTo)
    End Sub

End Class
