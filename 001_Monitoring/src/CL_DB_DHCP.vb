' Stores and reads two kinds of monitoring sensors, service sensors and DHCP sensors, in a
' Jet/Access database file. Each kind has tables for its settings (Sensor_Services, Sensor_DHCP),
' its timed measurements (Data_Service, Data_DHCP) and its mail recipients (MailTo_Service,
' MailTo_DHCP). Every method gets a new connection from GetConnection, opens it around a single
' command and closes it again, so no connection state carries over between calls. Readers either
' return a value or fill the public arrays and counters of the instance, so a fill method must run
' before its array and counter are read. Most methods come in Service and DHCP pairs that differ
' only in the tables they address.
Imports System.IO
Imports System.Management.Automation
Imports System.Management.Automation.Runspaces
Imports System.Net.Mail
Imports System.Net.NetworkInformation

''' <summary>
''' An instance keeps the results of its most recent reads in public fields. A second read of the
''' same kind overwrites the first, so callers must use an array and its counter before calling the
''' matching fill method again.
''' </summary>
Public Class CL_DB_DHCP


    ''' <summary>
    ''' Holds up to 1001 rows (indices 0 to 1000) of five text columns, copied by
    ''' Sensor_Service_auslesen in the column order of SELECT *. Services_Counter says how many
    ''' leading rows belong to the last read. Rows past it can still hold data from an earlier,
    ''' longer read.
    ''' </summary>
    Public Services(1000, 4) As String
    Public Services_Counter As Integer
    ''' <summary>
    ''' Same layout as Services, filled from Sensor_DHCP by Sensor_DHCP_auslesen, with DHCP_counter
    ''' as its row count.
    ''' </summary>
    Public DHCP(1000, 4) As String
    Public DHCP_counter As Integer

    ''' <summary>
    ''' Columns 0 to 3 of the newest Data_Service row for one sensor, written by
    ''' Sensor_aktiv_Service_auslesen. When that method finds no row, these slots are empty strings.
    ''' </summary>
    Public Service_aktiv(4) As String
    ''' <summary>
    ''' DHCP counterpart of Service_aktiv, written by Sensor_aktiv_DHCP_auslesen from Data_DHCP.
    ''' </summary>
    Public DHCP_aktiv(4) As String

    ''' <summary>
    ''' Set to True by Sensor_aktiv_Service_auslesen only when a newest row was found. Both the
    ''' aktiv and the Analyse read methods reset it to False first.
    ''' </summary>
    Public aktiv_status_service As Boolean
    Public aktiv_status_dhcp As Boolean

    ''' <summary>
    ''' History of status changes for one sensor, written by Sensor_Analyse_Service_auslesen. Each
    ''' entry holds columns 0 to 3 of a row whose status differs from the entry before it. The
    ''' Double counter is used as the array index through implicit conversion.
    ''' </summary>
    Public Service_Analyse(100000, 4) As String
    Public Service_Anaylse_Counter As Double

    ''' <summary>
    ''' DHCP counterpart of Service_Analyse, written by Sensor_Analyse_DHCP_auslesen.
    ''' </summary>
    Public DHCP_Analyse(100000, 4) As String
    Public DHCP_Anaylse_Counter As Double


    ''' <summary>
    ''' All five columns of one Sensor_DHCP row, written by Sensor_auslesen_one.
    ''' </summary>
    Public DHCP_One(4) As String

    ''' <summary>
    ''' Result of Sensor_graph_Volume_auslesen and Sensor_graph_Volume_auslesen24. It is reset to 0
    ''' at the start of each call and stays 0 when no row matches.
    ''' </summary>
    Public status As Integer

    ''' <summary>
    ''' Recipient addresses for one DHCP sensor, written by Get_All_Mail_To_DHCP.
    ''' MailTo_Counter_DHCP gives the number of valid leading entries.
    ''' </summary>
    Public MailTo_DHCP(1000) As String
    Public MailTo_Counter_DHCP As Integer
    ''' <summary>
    ''' Recipient addresses for one service sensor, written by Get_All_Mail_To_Service.
    ''' MailTo_Counter_Service gives the number of valid leading entries.
    ''' </summary>
    Public MailTo_Service(1000) As String
    Public MailTo_Counter_Service As Integer

    ''' <summary>
    ''' A relative file name. FileInfo resolves it against the process's current directory, so the
    ''' database opened depends on the working directory at call time.
    ''' </summary>
    Dim locPathAndName As String = "datadhcp"

    ''' <summary>
    ''' Builds a Jet OLE DB 4.0 connection string for the given file and returns the connection
    ''' unopened. Each caller opens it, runs one command and closes it.
    ''' </summary>
    Private Function GetConnection(AccessDatabaseName As FileInfo) As OleDb.OleDbConnection

        Dim locConnection As String = "Jet OLEDB:Global Partial Bulk Ops=2;"
        locConnection &= "Jet OLEDB:Registry Path=;"
        locConnection &= "Jet OLEDB:Database Locking Mode=1;"
        locConnection &= "Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
        locConnection &= "Data Source=" & AccessDatabaseName.FullName & ";Password=;"
        locConnection &= "Jet OLEDB:Engine Type=5;"
        locConnection &= "Jet OLEDB:Global Bulk Transactions=1;"
        locConnection &= "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        locConnection &= "Jet OLEDB:System database=;"
        locConnection &= "Jet OLEDB:SFP=False;"
        locConnection &= "Extended Properties=;"
        ' Share Deny None lets other connections and processes open the same file while this one
        ' is open.
        locConnection &= "Mode=Share Deny None;"
        locConnection &= "Jet OLEDB:New Database Password=;"
        locConnection &= "Jet OLEDB:Create System Database=False;"
        locConnection &= "Jet OLEDB:Compact Without Replica Repair=False;"
        locConnection &= "User ID=Admin;"
        locConnection &= "Jet OLEDB:Encrypt Database=False"

        Return New OleDb.OleDbConnection(locConnection)
    End Function

    ''' <summary>
    ''' Adds a Sensor_Services row with Service_aktiv, Aktiv and Mail all set to 1. Any other
    ''' columns get their table defaults, and the new row's ID is not read back.
    ''' </summary>
    Public Sub Sensor_Service_eintragen()
        Dim sql_qerry As String
        sql_qerry = "INSERT INTO [Sensor_Services] "
        Dim A As Integer = 1
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        ' Jet reads double-quoted values as text literals. The value 1 is therefore stored as
        ' text, which is the form the later "= 1" comparisons convert back to a number.
        sql_qerry &= "([Service_aktiv],[Aktiv],[Mail]) VALUES (" & """" & A & """" & "," & """" & A & """" & "," & """" & A & """" & ")"
        Dim Update1 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        connection.Open()
        Update1.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Adds a DHCP sensor with the given Anzahl, and with Aktiv and Mail set to 1.
    ''' </summary>
    Public Sub Sensor_DHCP_eintragen(Anzahl As String)
        Dim sql_qerry As String
        sql_qerry = "INSERT INTO [Sensor_DHCP] "
        Dim A As Integer = 1
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        sql_qerry &= "([Anzahl],[Aktiv],[Mail]) VALUES (?," & """" & A & """" & "," & """" & A & """" & ")"
        Dim Update1 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        ' OleDb binds ? placeholders by position and ignores the parameter names. The order of the
        ' AddWithValue calls must match the order of the ? marks. A Nothing argument is stored as
        ' an empty string.
        Update1.Parameters.AddWithValue("@Anzahl", If(Anzahl, ""))
        connection.Open()
        Update1.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Returns the value at column ordinal 1 of the Sensor_DHCP row with this ID, so the result
    ''' depends on the table's column order. It returns 0 when no row matches.
    ''' </summary>
    Public Function Graop_Schwellwert_DHCP(SensorID As String) As Integer
        Dim i As Integer = 0
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        ' CDbl throws InvalidCastException when SensorID is not numeric. This happens before the
        ' connection opens.
        Dim oda As New OleDb.OleDbCommand("SELECT *  FROM [Sensor_DHCP] WHERE [ID]= " & CDbl(SensorID) & "", connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            ' The text is converted implicitly to Integer, so a non-numeric or empty value throws.
            ' If several rows match, the last one read wins.
            i = reader.GetValue(1).ToString
        End While
        connection.Close()
        Return i
    End Function

    ''' <summary>
    ''' Reports whether mail is enabled for a service sensor by checking column ordinal 4 of its
    ''' row. It returns False when the row is missing.
    ''' </summary>
    Public Function Mail_aktiv_Service(SensorID As String) As Boolean
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim ret As Boolean = False
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand("SELECT *  FROM [Sensor_Services] WHERE [ID]= " & CDbl(SensorID) & "", connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True

            ' Comparing the text with the number 1 converts the text to a number. For example, "1"
            ' and "1.0" give True and "0" gives False. An empty or non-numeric value makes the
            ' comparison throw.
            If reader.GetValue(4).ToString = 1 Then
                ret = True
            Else
                ret = False
            End If

        End While
        connection.Close()
        Return ret
    End Function
    ''' <summary>
    ''' DHCP counterpart of Mail_aktiv_Service. It reads column ordinal 4 of the Sensor_DHCP row.
    ''' </summary>
    Public Function Mail_aktiv_DHCP(SensorID As String) As Boolean
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim ret As Boolean = False
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand("SELECT *  FROM [Sensor_DHCP] WHERE [ID]= " & CDbl(SensorID) & "", connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True

            If reader.GetValue(4).ToString = 1 Then
                ret = True
            Else
                ret = False
            End If

        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Sets the Mail column of one service sensor to Status. This is the write counterpart of
    ''' Mail_aktiv_Service.
    ''' </summary>
    Public Sub Mail_Aktiv_Service_Update(SensorID As String, Status As Integer)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_Services] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        ' Status is concatenated in single quotes and stored as text. Only the ID goes through a
        ' parameter.
        sql_qerry &= "[Mail]= '" & Status & "'"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub
    ''' <summary>
    ''' DHCP counterpart of Mail_Aktiv_Service_Update, writing the Mail column of Sensor_DHCP.
    ''' </summary>
    Public Sub Mail_Aktiv_DHCP_Update(SensorID As String, Status As Integer)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_DHCP] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Mail]= '" & Status & "'"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Appends one measurement (sensor ID, status, time) to Data_Service. The Analyse, aktiv and
    ''' graph readers read this table.
    ''' </summary>
    Public Sub Sensor_Service_Data_eintragen(ServiceID As String, Status As String)
        Dim sql_qerry As String
        sql_qerry = "INSERT INTO [Data_Service] "
        Dim A As Integer = 1
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        ' The current local time is concatenated as its culture-formatted string in double quotes
        ' and parsed by Jet. The graph readers later parse the stored value back with CDate.
        sql_qerry &= "([Sensor_ID],[Status],[Timestamp]) VALUES (?,?," & """" & DateTime.Now & """" & ")"
        Dim Update1 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        ' The parameter order matches the ? marks, with Sensor_ID first and Status second. Nothing
        ' arguments become empty strings.
        Update1.Parameters.AddWithValue("@Sensor_ID", If(ServiceID, ""))
        Update1.Parameters.AddWithValue("@Status", If(Status, ""))
        connection.Open()
        Update1.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' DHCP counterpart of Sensor_Service_Data_eintragen, writing to Data_DHCP.
    ''' </summary>
    Public Sub Sensor_DHCP_Data_eintragen(ServiceID As String, Status As String)
        Dim sql_qerry As String
        sql_qerry = "INSERT INTO [Data_DHCP] "
        Dim A As Integer = 1
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        sql_qerry &= "([Sensor_ID],[Status],[Timestamp]) VALUES (?,?," & """" & DateTime.Now & """" & ")"
        Dim Update1 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Update1.Parameters.AddWithValue("@Sensor_ID", If(ServiceID, ""))
        Update1.Parameters.AddWithValue("@Status", If(Status, ""))
        connection.Open()
        Update1.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Sets the Aktiv column of one service sensor. Sensor_Service_Status_aktiv reads it back from
    ''' column ordinal 2.
    ''' </summary>
    Public Sub Sensor_Service_Aktiv_Status_Update(SensorID As String, Status As Integer)

        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_Services] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        ' Status is inserted as a quoted text literal, so 1 is stored as '1'.
        sql_qerry &= "[Aktiv]= '" & Status & "'"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()

    End Sub

    ''' <summary>
    ''' DHCP counterpart of Sensor_Service_Aktiv_Status_Update.
    ''' </summary>
    Public Sub Sensor_DHCP_Aktiv_Status_Update(SensorID As String, Status As Integer)

        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_DHCP] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Aktiv]= '" & Status & "'"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()

    End Sub

    ''' <summary>
    ''' Returns True when column ordinal 2 of the service sensor's row equals 1 numerically. It
    ''' returns False for other values or when no row exists, and it throws on empty or non-numeric
    ''' text. CDbl throws if SensorID is not numeric.
    ''' </summary>
    Public Function Sensor_Service_Status_aktiv(SensorID As String) As Boolean
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim ret As Boolean = False
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand("SELECT *  FROM [Sensor_Services] WHERE [ID]= " & CDbl(SensorID) & "", connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True

            If reader.GetValue(2).ToString = 1 Then
                ret = True
            Else
                ret = False
            End If

        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' DHCP counterpart of Sensor_Service_Status_aktiv, reading the Sensor_DHCP row.
    ''' </summary>
    Public Function Sensor_DHCP_Status_aktiv(SensorID As String) As Boolean
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim ret As Boolean = False
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand("SELECT *  FROM [Sensor_DHCP] WHERE [ID]= " & CDbl(SensorID) & "", connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True

            If reader.GetValue(2).ToString = 1 Then
                ret = True
            Else
                ret = False
            End If

        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Deletes only the Sensor_Services row with this ID. Rows in Data_Service and MailTo_Service
    ''' for that sensor are not touched here. Jet accepts the "Delete *" form.
    ''' </summary>
    Public Sub Sensor_Service_Loeschen(SensorID As String)
        Dim sql_qerry As String
        sql_qerry = "Delete * From Sensor_Services "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "WHERE [ID]= ?"

        Dim Sql2 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql2.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql2.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' DHCP counterpart of Sensor_Service_Loeschen, deleting from Sensor_DHCP only.
    ''' </summary>
    Public Sub Sensor_DHCP_Loeschen(SensorID As String)
        Dim sql_qerry As String
        sql_qerry = "Delete * From Sensor_DHCP "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "WHERE [ID]= ?"

        Dim Sql2 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql2.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql2.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Loads every Sensor_Services row into Services, one row per index starting at 0, and sets
    ''' Services_Counter to the number read.
    ''' </summary>
    Public Sub Sensor_Service_auslesen()
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT *  FROM [Sensor_Services] "), connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        Dim i As Integer = 0
        ' A 1002nd row would index past the array bounds and raise IndexOutOfRangeException. The
        ' counter is set only after the loop, so on that error it keeps its old value.
        While reader.Read = True
            Services(i, 0) = reader.GetValue(0).ToString
            Services(i, 1) = reader.GetValue(1).ToString
            Services(i, 2) = reader.GetValue(2).ToString
            Services(i, 3) = reader.GetValue(3).ToString
            Services(i, 4) = reader.GetValue(4).ToString
            i = i + 1
        End While
        connection.Close()
        ' With an empty table the counter becomes 0. Old rows stay in the array but fall outside
        ' the counter.
        Services_Counter = i
    End Sub
    ''' <summary>
    ''' DHCP counterpart of Sensor_Service_auslesen, filling DHCP and DHCP_counter.
    ''' </summary>
    Public Sub Sensor_DHCP_auslesen()
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT *  FROM [Sensor_DHCP] "), connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        Dim i As Integer = 0
        While reader.Read = True
            DHCP(i, 0) = reader.GetValue(0).ToString
            DHCP(i, 1) = reader.GetValue(1).ToString
            DHCP(i, 2) = reader.GetValue(2).ToString
            DHCP(i, 3) = reader.GetValue(3).ToString
            DHCP(i, 4) = reader.GetValue(4).ToString
            i = i + 1
        End While
        connection.Close()
        DHCP_counter = i
    End Sub

    ''' <summary>
    ''' Builds the status-change history of one service sensor from up to 100000 Data_Service rows.
    ''' It keeps a row only when its status (ordinal 2) differs from the last kept row.
    ''' </summary>
    Public Sub Sensor_Analyse_Service_auslesen(sensorID As String)

        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        aktiv_status_service = False
        ' There is no ORDER BY, so the sequence, and with it the detected changes, follows the
        ' order in which the provider returns the rows.
        Dim oda As New OleDb.OleDbCommand(("SELECT TOP 100000 *  FROM [DATA_Service] WHERE [Sensor_ID]= ?"), connection)
        oda.Parameters.AddWithValue("@Sensor_ID", sensorID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        Dim old_status As String = ""
        ' Columns 0 to 3 of the first 100000 entries are cleared, so a shorter new history leaves
        ' no text from an earlier call in those slots.
        For i As Integer = 0 To 99999
            Service_Analyse(i, 0) = ""
            Service_Analyse(i, 1) = ""
            Service_Analyse(i, 2) = ""
            Service_Analyse(i, 3) = ""
        Next
        Service_Anaylse_Counter = 0
        While reader.Read = True
            ' Worked example: statuses OK, OK, FAIL, FAIL, OK keep three entries (OK, FAIL, OK),
            ' and the counter ends at 3. Because old_status starts empty, the first row is kept
            ' unless its own status is empty.
            If old_status <> reader.GetValue(2).ToString Then
                Service_Analyse(Service_Anaylse_Counter, 0) = reader.GetValue(0).ToString
                Service_Analyse(Service_Anaylse_Counter, 1) = reader.GetValue(1).ToString
                Service_Analyse(Service_Anaylse_Counter, 2) = reader.GetValue(2).ToString
                Service_Analyse(Service_Anaylse_Counter, 3) = reader.GetValue(3).ToString
                old_status = reader.GetValue(2).ToString
                Service_Anaylse_Counter = Service_Anaylse_Counter + 1
            End If
        End While
        connection.Close()

    End Sub
    ''' <summary>
    ''' DHCP counterpart of Sensor_Analyse_Service_auslesen, reading Data_DHCP into DHCP_Analyse.
    ''' </summary>
    Public Sub Sensor_Analyse_DHCP_auslesen(sensorID As String)

        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        aktiv_status_dhcp = False
        Dim oda As New OleDb.OleDbCommand(("SELECT TOP 100000 *  FROM [DATA_DHCP] WHERE [Sensor_ID]= ?"), connection)
        oda.Parameters.AddWithValue("@Sensor_ID", sensorID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        Dim old_status As String = ""
        For i As Integer = 0 To 99999
            DHCP_Analyse(i, 0) = ""
            DHCP_Analyse(i, 1) = ""
            DHCP_Analyse(i, 2) = ""
            DHCP_Analyse(i, 3) = ""
        Next
        DHCP_Anaylse_Counter = 0
        While reader.Read = True
            If old_status <> reader.GetValue(2).ToString Then
                DHCP_Analyse(DHCP_Anaylse_Counter, 0) = reader.GetValue(0).ToString
                DHCP_Analyse(DHCP_Anaylse_Counter, 1) = reader.GetValue(1).ToString
                DHCP_Analyse(DHCP_Anaylse_Counter, 2) = reader.GetValue(2).ToString
                DHCP_Analyse(DHCP_Anaylse_Counter, 3) = reader.GetValue(3).ToString
                old_status = reader.GetValue(2).ToString
                DHCP_Anaylse_Counter = DHCP_Anaylse_Counter + 1
            End If
        End While
        connection.Close()

    End Sub

    ''' <summary>
    ''' Fetches the newest Data_Service row of one sensor into Service_aktiv. It sets
    ''' aktiv_status_service to True only if a row exists.
    ''' </summary>
    Public Sub Sensor_aktiv_Service_auslesen(sensorID As String)

        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        aktiv_status_service = False
        ' "Newest" here means the row with the highest ID. TOP 1 limits the result to that row, so
        ' the loop runs at most once.
        Dim oda As New OleDb.OleDbCommand(("SELECT top 1 *  FROM [DATA_Service] WHERE [Sensor_ID]= ? Order by [ID] DESC"), connection)
        oda.Parameters.AddWithValue("@Sensor_ID", sensorID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        Service_aktiv(0) = ""
        Service_aktiv(1) = ""
        Service_aktiv(2) = ""
        Service_aktiv(3) = ""
        Dim i As Integer = 0
        ' When no row matches, the loop body never runs: the flag stays False and the four slots
        ' stay empty.
        While reader.Read = True
            aktiv_status_service = True
            Service_aktiv(0) = reader.GetValue(0).ToString
            Service_aktiv(1) = reader.GetValue(1).ToString
            Service_aktiv(2) = reader.GetValue(2).ToString
            Service_aktiv(3) = reader.GetValue(3).ToString
            i = i + 1
        End While
        connection.Close()

    End Sub
    ''' <summary>
    ''' DHCP counterpart of Sensor_aktiv_Service_auslesen, filling DHCP_aktiv and aktiv_status_dhcp
    ''' from Data_DHCP.
    ''' </summary>
    Public Sub Sensor_aktiv_DHCP_auslesen(sensorID As String)

        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        aktiv_status_dhcp = False
        Dim oda As New OleDb.OleDbCommand(("SELECT top 1 *  FROM [DATA_DHCP] WHERE [Sensor_ID]= ? Order by [ID] DESC"), connection)
        oda.Parameters.AddWithValue("@Sensor_ID", sensorID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        DHCP_aktiv(0) = ""
        DHCP_aktiv(1) = ""
        DHCP_aktiv(2) = ""
        DHCP_aktiv(3) = ""
        Dim i As Integer = 0
        While reader.Read = True
            aktiv_status_dhcp = True
            DHCP_aktiv(0) = reader.GetValue(0).ToString
            DHCP_aktiv(1) = reader.GetValue(1).ToString
            DHCP_aktiv(2) = reader.GetValue(2).ToString
            DHCP_aktiv(3) = reader.GetValue(3).ToString
            i = i + 1
        End While
        connection.Close()

    End Sub

    ''' <summary>
    ''' Loads the Sensor_DHCP row with the given ID into DHCP_One. Closing the not-yet-opened
    ''' connection first has no effect.
    ''' </summary>
    Public Sub Sensor_auslesen_one(sensorID As String)
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        connection.Close()
        Dim oda As New OleDb.OleDbCommand(("SELECT *  FROM [Sensor_DHCP] WHERE [ID]= ? "), connection)
        oda.Parameters.AddWithValue("@ID", sensorID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        Dim i As Integer = 0
        While i < 4
            DHCP_One(i) = ""
            i = i + 1
        End While
        i = 0
        ' ID matches at most one row in the usual case. If several rows matched, the last one read
        ' would remain.
        While reader.Read = True
            DHCP_One(0) = reader.GetValue(0).ToString
            DHCP_One(1) = reader.GetValue(1).ToString
            DHCP_One(2) = reader.GetValue(2).ToString
            DHCP_One(3) = reader.GetValue(3).ToString
            DHCP_One(4) = reader.GetValue(4).ToString
            i = i + 1
        End While
        connection.Close()

    End Sub

    ''' <summary>
    ''' Changes the Anzahl value of one DHCP sensor.
    ''' </summary>
    Public Sub DHCP_Sensor_Update(DHCP_ID As String, Anzahl As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_DHCP] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim crypt As New CL_crypt
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Anzahl]= ?"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        ' The parameters are added as Anzahl then ID, which is the order of the two ? marks in the
        ' statement.
        Sql.Parameters.AddWithValue("@Anzahl", If(Anzahl, ""))
        Sql.Parameters.AddWithValue("@ID", DHCP_ID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub


    ''' <summary>
    ''' Clears the Alarm text of a service sensor. Afterwards Get_Alarm_Status_Service returns False
    ''' for it.
    ''' </summary>
    Public Sub Alarm_Service_Reset(SensorID As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_Services] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        ' An empty string, not NULL, is written. The alarm readers treat both as "no alarm",
        ' because DBNull.ToString also gives an empty string.
        sql_qerry &= "[Alarm]= ''"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql2 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql2.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql2.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' DHCP counterpart of Alarm_Service_Reset, clearing Alarm in Sensor_DHCP.
    ''' </summary>
    Public Sub Alarm_DHCP_Reset(SensorID As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_DHCP] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Alarm]= ''"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql2 As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql2.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql2.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Sets status to one Data_DHCP Status value of the given calendar day for this sensor. It
    ''' compares only the date part of the timestamp.
    ''' </summary>
    Public Sub Sensor_graph_Volume_auslesen(sensorID As String, Datum As DateTime)
        Dim i As Integer = 0
        status = 0
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        ' Rows come sorted by Status ascending, and each match overwrites status. The last match
        ' is therefore the largest value by the column's sort order. For example, day values 3, 7
        ' and 5 give 7.
        Dim oda As New OleDb.OleDbCommand(("SELECT *  FROM [Data_DHCP] WHERE [Sensor_ID]= ? order by [Status] "), connection)
        oda.Parameters.AddWithValue("@Sensor_ID", sensorID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        i = 0
        While reader.Read = True
            ' Both dates are turned into short date strings of the current culture and compared as
            ' text. A timestamp that CDate cannot parse throws.
            If Datum.ToShortDateString = CDate(reader.GetValue(3).ToString).ToShortDateString Then
                ' The implicit conversion to Integer throws if the Status text is not numeric.
                status = reader.GetValue(2).ToString
                i = i + 1
            End If
        End While
        connection.Close()
    End Sub
    ''' <summary>
    ''' Same as Sensor_graph_Volume_auslesen, but a row also has to fall in the given hour (0 to 23)
    ''' of that day.
    ''' </summary>
    Public Sub Sensor_graph_Volume_auslesen24(sensorID As String, Datum As DateTime, hour As Integer)
        Dim i As Integer = 0
        status = 0
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT *  FROM [Data_DHCP] WHERE [Sensor_ID]= ? order by [Status] "), connection)
        oda.Parameters.AddWithValue("@Sensor_ID", sensorID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        i = 0
        While reader.Read = True
            If Datum.ToShortDateString = CDate(reader.GetValue(3).ToString).ToShortDateString Then
                ' The hour is taken from the parsed timestamp. For example, 14:59 counts for hour
                ' 14 and 15:00 for hour 15.
                If hour = CDate(reader.GetValue(3).ToString).Hour Then
                    status = reader.GetValue(2).ToString
                    i = i + 1
                End If
            End If
        End While
        connection.Close()
    End Sub

    ''' <summary>
    ''' Returns column ordinal 3 of the service sensor's row as text, or an empty string when the
    ''' row is missing.
    ''' </summary>
    Public Function Service_Status_Auslesen(ServiceID As String) As String
        Dim ret As String = ""
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT *  FROM [Sensor_Services] WHERE [ID]= ?"), connection)
        oda.Parameters.AddWithValue("@ID", ServiceID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            ret = reader.GetValue(3).ToString
        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' DHCP counterpart of Service_Status_Auslesen, reading column ordinal 3 of Sensor_DHCP.
    ''' </summary>
    Public Function DHCP_Status_Auslesen(ServiceID As String) As String
        Dim ret As String = ""
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT *  FROM [Sensor_DHCP] WHERE [ID]= ?"), connection)
        oda.Parameters.AddWithValue("@ID", ServiceID)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            ret = reader.GetValue(3).ToString
        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Stores an alarm message for a service sensor. Any non-empty text makes
    ''' Get_Alarm_Status_Service return True until Alarm_Service_Reset clears it.
    ''' </summary>
    Public Sub Service_Status_Update(ServiceID As String, Status_Meldung As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_Services] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim crypt As New CL_crypt
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Alarm]= ?"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        ' A Nothing message is stored as an empty string, which reads back as "no alarm".
        Sql.Parameters.AddWithValue("@Alarm", If(Status_Meldung, ""))
        Sql.Parameters.AddWithValue("@ID", ServiceID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Sets the Interval of one service sensor. Get_Update_Interval_services and
    ''' Get_Longest_Update_Interval_service read it back.
    ''' </summary>
    Public Sub Interval_Update_Service(SensorID As String, Interval As Integer)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_Services] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim crypt As New CL_crypt
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        ' The Integer is concatenated as a plain number; only the ID is a parameter.
        sql_qerry &= "[Interval]= " & Interval
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' DHCP counterpart of Service_Status_Update, writing Alarm in Sensor_DHCP.
    ''' </summary>
    Public Sub DHCP_Status_Update(ServiceID As String, Status_Meldung As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_DHCP] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim crypt As New CL_crypt
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Alarm]= ?"
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@Alarm", If(Status_Meldung, ""))
        Sql.Parameters.AddWithValue("@ID", ServiceID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' DHCP counterpart of Interval_Update_Service.
    ''' </summary>
    Public Sub Interval_Update_DHCP(SensorID As String, Interval As Integer)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_DHCP] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim crypt As New CL_crypt
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Interval]= " & Interval
        sql_qerry &= " WHERE [ID]= ?"

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@ID", SensorID)
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub


    ''' <summary>
    ''' Returns the Interval of one DHCP sensor. It falls back to 300 when the row is missing or the
    ''' column is NULL or empty.
    ''' </summary>
    Public Function Get_Update_Interval_dhcp(sensor_id As Integer) As Integer
        Dim ret As Integer = 300
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Interval]  FROM [Sensor_DHCP] WHERE [ID]= " & sensor_id & ""), connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        While reader.Read = True
            ' DBNull.ToString returns an empty string, so this check skips NULL as well as empty
            ' values. The implicit conversion to Integer throws on non-numeric text.
            If reader.GetValue(0).ToString <> "" Then
                ret = reader.GetValue(0).ToString
            End If
        End While
        connection.Close()
        Return ret
    End Function
    ''' <summary>
    ''' Service counterpart of Get_Update_Interval_dhcp, with the same default of 300.
    ''' </summary>
    Public Function Get_Update_Interval_services(sensor_id As Integer) As Integer
        Dim ret As Integer = 300
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Interval]  FROM [Sensor_Services] WHERE [ID]= " & sensor_id & ""), connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                ret = reader.GetValue(0).ToString
            End If
        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Adds one recipient for a DHCP sensor without checking for an existing entry. The same
    ''' address added twice is stored twice, and Mail_To_Delete_DHCP removes both rows together.
    ''' </summary>
    Public Sub Mail_To_Add_DHCP(SensorID As Integer, MailTo As String)
        Dim sql_qerry As String
        sql_qerry = "INSERT INTO [MailTo_DHCP] "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        ' SensorID goes in as a double-quoted text literal. DHCP recipients have their own table
        ' MailTo_DHCP, service recipients MailTo_Service, as export and import use them.
        sql_qerry &= "([SensorID],[To]) VALUES (" & """" & SensorID & """" & ",?)"
        Dim Sql = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@To", If(MailTo, ""))
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Removes a recipient from a DHCP sensor. The SensorID parameter is added before the To
    ''' parameter, which matches the order of the two ? marks.
    ''' </summary>
    Public Sub Mail_To_Delete_DHCP(SensorID As String, MailTo As String)
        Dim sql_qerry As String
        sql_qerry = "Delete * From MailTo_DHCP "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        ' A row is deleted only when both [SensorID] and [To] match. With no match, the statement
        ' affects no rows and raises no error.
        sql_qerry &= "WHERE [SensorID]= ? AND [To]= ?"
        Dim Sql2 = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql2.Parameters.AddWithValue("@ID", SensorID)
        Sql2.Parameters.AddWithValue("@To", If(MailTo, ""))

        connection.Open()
        Sql2.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Loads all recipient addresses of one DHCP sensor into MailTo_DHCP and sets
    ''' MailTo_Counter_DHCP to how many were stored.
    ''' </summary>
    Public Sub Get_All_Mail_To_DHCP(sensor_id As Integer)
        Dim ret As Integer = 300
        Dim i As Integer = 0
        ' Slots 0 to 999 are emptied first, so entries from a previous sensor do not remain in
        ' them.
        While i < 1000
            MailTo_DHCP(i) = ""
            i = i + 1
        End While
        i = 0
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT * FROM [MailTo_DHCP] WHERE [SensorID]= " & sensor_id & ""), connection)

        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            ' A row counts only when its ordinal-0 value is non-empty. The address itself is taken
            ' from ordinal 2. More rows than the array holds raise IndexOutOfRangeException.
            If reader.GetValue(0).ToString <> "" Then
                MailTo_DHCP(i) = reader.GetValue(2).ToString
                i = i + 1
            End If
        End While
        connection.Close()
        MailTo_Counter_DHCP = i
    End Sub

    ''' <summary>
    ''' Returns the Mailsubject of a DHCP sensor, or an empty string when the row is missing or the
    ''' value is NULL or empty.
    ''' </summary>
    Public Function Get_Mail_Subject_DHCP(sensor_id As Integer) As String
        Dim ret As String = ""

        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Mailsubject]  FROM [Sensor_DHCP] WHERE [ID]= " & sensor_id & ""), connection)

        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                ret = reader.GetValue(0).ToString
            End If
        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Returns the Mailbody of a DHCP sensor, or an empty string when the row is missing or the
    ''' value is NULL or empty.
    ''' </summary>
    Public Function Get_Mail_Body_DHCP(sensor_id As Integer) As String
        Dim ret As String = ""

        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Mailbody]  FROM [Sensor_DHCP] WHERE [ID]= " & sensor_id & ""), connection)

        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                ret = reader.GetValue(0).ToString
            End If
        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Writes the Mailsubject of a DHCP sensor. The text is bound as a parameter and the Integer ID
    ''' is concatenated, so only one ? mark is used.
    ''' </summary>
    Public Sub Update_Mail_Subject_DHCP(SensorID As Integer, Mailsubject As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_DHCP] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Mailsubject]= ?"
        sql_qerry &= " WHERE [ID]= " & SensorID & ""

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@Mailsubject", If(Mailsubject, ""))
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Writes the Mailsubject argument into the [Mailbody] column of the DHCP sensor. Nothing is
    ''' stored as an empty string.
    ''' </summary>
    Public Sub Update_Mail_Body_DHCP(SensorID As Integer, Mailsubject As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_DHCP] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Mailbody]= ?"
        sql_qerry &= " WHERE [ID]= " & SensorID & ""

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@Mailbody", If(Mailsubject, ""))
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Service counterpart of Mail_To_Add_DHCP: it inserts into MailTo_Service without a duplicate
    ''' check, storing SensorID as a quoted text literal.
    ''' </summary>
    Public Sub Mail_To_Add_Service(SensorID As Integer, MailTo As String)
        Dim sql_qerry As String
        sql_qerry = "INSERT INTO [MailTo_Service] "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        sql_qerry &= "([SensorID],[To]) VALUES (" & """" & SensorID & """" & ",?)"
        Dim Sql = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@To", If(MailTo, ""))
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Deletes every MailTo_Service row whose SensorID and To both match. The parameters are added
    ''' in the order of the ? marks.
    ''' </summary>
    Public Sub Mail_To_Delete_Service(SensorID As String, MailTo As String)
        Dim sql_qerry As String
        sql_qerry = "Delete * From MailTo_Service "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "WHERE [SensorID]= ? AND [To]= ?"
        Dim Sql2 = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql2.Parameters.AddWithValue("@ID", SensorID)
        Sql2.Parameters.AddWithValue("@To", If(MailTo, ""))

        connection.Open()
        Sql2.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Service counterpart of Get_All_Mail_To_DHCP. It clears slots 0 to 999 and then fills
    ''' MailTo_Service and MailTo_Counter_Service from MailTo_Service rows.
    ''' </summary>
    Public Sub Get_All_Mail_To_Service(sensor_id As Integer)
        Dim ret As Integer = 300
        Dim i As Integer = 0
        While i < 1000
            MailTo_Service(i) = ""
            i = i + 1
        End While
        i = 0
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT * FROM [MailTo_Service] WHERE [SensorID]= " & sensor_id & ""), connection)

        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                MailTo_Service(i) = reader.GetValue(2).ToString
                i = i + 1
            End If
        End While
        connection.Close()
        MailTo_Counter_Service = i
    End Sub

    ''' <summary>
    ''' Returns the Mailsubject of a service sensor, or an empty string when the row is missing or
    ''' the value is NULL or empty.
    ''' </summary>
    Public Function Get_Mail_Subject_Service(sensor_id As Integer) As String
        Dim ret As String = ""

        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        Dim oda As New OleDb.OleDbCommand(("SELECT [Mailsubject]  FROM [Sensor_Services] WHERE [ID]= " & sensor_id & ""), connection)

        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                ret = reader.GetValue(0).ToString
            End If
        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Returns the Mailbody of a service sensor, or an empty string when the row is missing or the
    ''' value is NULL or empty.
    ''' </summary>
    Public Function Get_Mail_Body_Service(sensor_id As Integer) As String
        Dim ret As String = ""

        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Mailbody]  FROM [Sensor_Services] WHERE [ID]= " & sensor_id & ""), connection)

        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()
        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                ret = reader.GetValue(0).ToString
            End If
        End While
        connection.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Writes the Mailsubject of a service sensor through a parameter, with the ID concatenated
    ''' into the WHERE clause.
    ''' </summary>
    Public Sub Update_Mail_Subject_Service(SensorID As Integer, Mailsubject As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_Services] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Mailsubject]= ?"
        sql_qerry &= " WHERE [ID]= " & SensorID & ""

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@Mailsubject", If(Mailsubject, ""))
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Writes the Mailsubject argument into [Mailbody] of the service sensor.
    ''' </summary>
    Public Sub Update_Mail_Body_Service(SensorID As Integer, Mailsubject As String)
        Dim sql_qerry As String
        sql_qerry = "UPDATE [Sensor_Services] SET "
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)

        sql_qerry &= "[Mailbody]= ?"
        sql_qerry &= " WHERE [ID]= " & SensorID & ""

        Dim Sql As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql_qerry, connection)
        Sql.Parameters.AddWithValue("@Mailbody", If(Mailsubject, ""))
        connection.Open()
        Sql.ExecuteNonQuery()
        connection.Close()
    End Sub


    ''' <summary>
    ''' Returns the largest Interval across all service sensors, skipping NULL and empty values.
    ''' </summary>
    Public Function Get_Longest_Update_Interval_service() As Integer
        Dim ret As Integer = 0
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Interval]  FROM [Sensor_Services]"), connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                If reader.GetValue(0).ToString <> "" Then
                    ' Comparing the text with the Integer converts the text to a number, so "90"
                    ' is greater than 60 numerically rather than as text. Non-numeric text throws.
                    If reader.GetValue(0).ToString > ret Then
                        ret = reader.GetValue(0).ToString
                    End If
                End If
            End If
        End While
        connection.Close()
        ' Worked example: intervals 60, 300 and NULL give 300. An empty table, or only NULL, empty
        ' or zero values, gives 120.
        If ret = 0 Then
            ret = 120
        End If
        Return ret
    End Function
    ''' <summary>
    ''' DHCP counterpart of Get_Longest_Update_Interval_service, with the same fallback to 120.
    ''' </summary>
    Public Function Get_Longest_Update_Interval_dhcp() As Integer
        Dim ret As Integer = 0
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Interval]  FROM [Sensor_DHCP]"), connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                If reader.GetValue(0).ToString <> "" Then
                    If reader.GetValue(0).ToString > ret Then
                        ret = reader.GetValue(0).ToString
                    End If
                End If
            End If
        End While
        connection.Close()
        If ret = 0 Then
            ret = 120
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Reports whether a DHCP sensor currently has an alarm, meaning its Alarm column holds
    ''' non-empty text.
    ''' </summary>
    Public Function Get_Alarm_Status_DHCP(sensor_id As Integer) As Boolean
        Dim ret As String = ""
        Dim SensorActive As Boolean = False
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Alarm]  FROM [Sensor_DHCP] WHERE [ID]= " & sensor_id & ""), connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        While reader.Read = True
            ' Empty and NULL values do not overwrite ret. A missing row, NULL or empty Alarm all
            ' lead to False.
            If reader.GetValue(0).ToString <> "" Then
                ret = reader.GetValue(0).ToString
            End If
        End While
        connection.Close()
        ' This is the reverse of DHCP_Status_Update and Alarm_DHCP_Reset: any stored message gives
        ' True, and a reset gives False.
        If ret <> "" Then
            SensorActive = True
        End If
        Return SensorActive
    End Function

    ''' <summary>
    ''' Service counterpart of Get_Alarm_Status_DHCP. It returns True only when Alarm in
    ''' Sensor_Services holds non-empty text.
    ''' </summary>
    Public Function Get_Alarm_Status_Service(sensor_id As Integer) As Boolean
        Dim ret As String = ""
        Dim SensorActive As Boolean = False
        Dim locDatabaseName As New FileInfo(locPathAndName)
        Dim connection As OleDb.OleDbConnection = GetConnection(locDatabaseName)
        Dim oda As New OleDb.OleDbCommand(("SELECT [Alarm]  FROM [Sensor_Services] WHERE [ID]= " & sensor_id & ""), connection)
        connection.Open()
        Dim reader As OleDb.OleDbDataReader = oda.ExecuteReader()

        While reader.Read = True
            If reader.GetValue(0).ToString <> "" Then
                ret = reader.GetValue(0).ToString
            End If
        End While
        connection.Close()
        If ret <> "" Then
            SensorActive = True
        End If
        Return SensorActive
    End Function

End Class
