' Reads and writes a Jet database through OLE DB: sensor settings, user status and logon history,
' service states, user counts and mail recipients. Each public method gets an unopened connection
' from GetConnection, opens it, runs one command and closes it again. Read methods place their
' results in the public arrays and counters of the instance, and callers read those after the
' call. Each read method clears or overwrites its own array, so the data stays valid until that
' method runs again. Some analyses call Username_from_id or LastLogonForUser for each row, which
' opens a second connection while the first reader is still open.
Imports System.Data.OleDb
Imports System.IO

Public Class CL_DB_User

    ''' <summary>
    ''' Filled by Sensor_auslesen with one row per Sensor table record, up to 1001 rows;
    ''' Sensor_Counter holds how many rows are valid. Columns 3 and 4 both receive field 3.
    ''' </summary>
    Public Sensor(1000, 4) As String
    Public Sensor_Counter As Integer
    ''' <summary>
    ''' Filled by Sensor_auslesen_one for a single sensor ID, in the same layout as one row of
    ''' Sensor.
    ''' </summary>
    Public Sensor_One(4) As String

    ''' <summary>
    ''' Field 2 of every DATA_User_Status row, filled by AllUser_auslesen; AllUser_Counter gives the
    ''' number of valid entries.
    ''' </summary>
    Public AllUser(100000) As String
    Public AllUser_Counter As Integer

    ''' <summary>
    ''' The newest DATA_Service row for a sensor, with its eight fields in order, written by
    ''' Sensor_aktiv_Service_auslesen.
    ''' </summary>
    Public Service_aktiv(7) As String
    Public aktiv_status_user As Boolean
    Public Analyse_User(100000, 4) As String
    Public Analyse_Counter_User As Integer

    ''' <summary>
    ''' Set to 0 at the start of several reads; only Sensor_aktiv_Service_auslesen sets it to -1,
    ''' and only when a service row was found.
    ''' </summary>
    Public aktiv_status As Integer

    ''' <summary>
    ''' Results of the two volume graph methods; both stay 0 when no row matches the requested date
    ''' or hour.
    ''' </summary>
    Public User_Min As Integer
    Public User_Max As Integer

    ''' <summary>
    ''' Rows of DATA_Service kept by Sensor_Analyse_Service_auslesen, with all eight fields.
    ''' Service_Anaylse_Counter counts the kept rows.
    ''' </summary>
    Public Service_Analyse(100000, 7) As String
    Public Service_Anaylse_Counter As Integer

    ''' <summary>
    ''' One entry per DATA_User_Status row: field 0, field 2 and the result of LastLogonForUser for
    ''' that field 0.
    ''' </summary>
    Public User_Analyse(100000, 4) As String
    Public User_Analyse_Counter As Integer

    ''' <summary>
    ''' Logon history for a whole sensor: field 2, the looked-up name, "logon" or "logout", and
    ''' field 4 of each DATA_User row.
    ''' </summary>
    Public Logon_Analyse(100000, 4) As String
    Public Logon_Analyse_Counter As Integer

    ''' <summary>
    ''' Same layout as Logon_Analyse, but limited to one user by
    ''' Sensor_Analyse_Logons_auslesen_for_user.
    ''' </summary>
    Public logons(100000, 3) As String
    Public logons_counter As Integer

    ''' <summary>
    ''' Recipient addresses for one sensor, filled by Get_All_Mail_To; MailTo_Counter holds the
    ''' number of entries.
    ''' </summary>
    Public MailTo(1000) As String
    Public MailTo_Counter As Integer
    ''' <summary>
    ''' A relative file name; FileInfo.FullName resolves it against the process's current directory,
    ''' so which database opens depends on where the program was started.
    ''' </summary>
    Private locPathAndName As String = "datards"
    ''' <summary>
    ''' Builds a Jet OLE DB 4.0 connection string and returns the connection unopened. Every caller
    ''' opens it, runs one command and closes it. Share Deny None lets other connections open the
    ''' same file at the same time.
    ''' </summary>
    Private Function GetConnection(ByVal AccessDatabaseName As FileInfo) As OleDbConnection
        Dim locConnectionstring As String = "Jet OLEDB:Global Partial Bulk Ops=2;"
        locConnectionstring &= "Jet OLEDB:Registry Path=;"
        locConnectionstring &= "Jet OLEDB:Database Locking Mode=1;"
        locConnectionstring &= "Jet OLEDB:Database Password=<db-password>;"
        ' FullName makes the path absolute, so the Data Source entry never carries a relative
        ' path.
        locConnectionstring &= "Data Source=" & AccessDatabaseName.FullName & ";Password=;"
        locConnectionstring &= "Jet OLEDB:Engine Type=5;"
        locConnectionstring &= "Jet OLEDB:Global Bulk Transactions=1;"
        ' The doubled quotes put literal quotation marks around the provider name inside the
        ' string.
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

        ' Each call creates a new connection object, so no state is shared between the methods'
        ' connections.
        Return New OleDbConnection(locConnectionstring)
    End Function

    ''' <summary>
    ''' Reads up to 100000 DATA_User rows for the sensor, newest first, and appends those whose
    ''' field 2 equals userid to logons. Each appended row records the user, the name, the direction
    ''' taken from field 3 and field 4.
    ''' </summary>
    Public Sub Sensor_Analyse_Logons_auslesen_for_user(ByVal sensorID As String, ByVal userid As Integer)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = 0
        Dim commSQLQuery As New OleDbCommand("SELECT TOP 100000 *  FROM [DATA_User] WHERE [Sensor_ID]= ? order by [Timestamp] DESC ", mdbConnection)
        ' CDbl throws when sensorID is not numeric, before any connection is opened.
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim status_pc As String = ""
        ' Clears columns 0 to 2 of rows 0 to 99999. Column 3 is overwritten only in rows that are
        ' appended again. TOP 100000 caps the count at 100000, so the highest index written is
        ' 99999 and stays inside the 100001-row array.
        For i = 0 To 100000 - 1 Step 1
            logons(i, 0) = ""
            logons(i, 1) = ""
            logons(i, 2) = ""
        Next
        logons_counter = 0
        Do While SQLQueryResult.Read()


            ' userid is an Integer, so the field text is converted to a number for this test; "7"
            ' matches 7, and a non-numeric field throws.
            If SQLQueryResult.GetValue(2).ToString = userid Then
                ' status_pc only ever holds "", "logon" or "logout", so field 2 is compared
                ' against one of those texts.
                If Not status_pc = SQLQueryResult.GetValue(2).ToString Then
                    ' Field 3 equal to "1" counts as a logon; every other value, including an
                    ' empty field, counts as a logout.
                    If SQLQueryResult.GetValue(3).ToString = "1" Then
                        status_pc = "logon"
                    Else
                        status_pc = "logout"
                    End If


                    logons(logons_counter, 0) = SQLQueryResult.GetValue(2).ToString
                    ' Runs a separate query on its own connection for every appended row. The text
                    ' of field 2 is converted to the Integer parameter, so a non-numeric value
                    ' throws here.
                    logons(logons_counter, 1) = Username_from_id(SQLQueryResult.GetValue(2).ToString)
                    logons(logons_counter, 2) = status_pc
                    logons(logons_counter, 3) = SQLQueryResult.GetValue(4).ToString
                    logons_counter = logons_counter + 1

                End If

            End If
        Loop
        mdbConnection.Close()

    End Sub
    ''' <summary>
    ''' Same pass as the per-user version, over every user of the sensor, and it fills Logon_Analyse
    ''' instead of logons. Rows come newest first, so index 0 holds the latest event.
    ''' </summary>
    Public Sub Sensor_Analyse_Logons_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = 0
        Dim commSQLQuery As New OleDbCommand("SELECT TOP 100000 *  FROM [DATA_User] WHERE [Sensor_ID]= ? order by [Timestamp] DESC ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim status_pc As String = ""
        For i = 0 To 100000 - 1 Step 1
            Logon_Analyse(i, 0) = ""
            Logon_Analyse(i, 1) = ""
            Logon_Analyse(i, 2) = ""
        Next
        Logon_Analyse_Counter = 0
        Do While SQLQueryResult.Read()


            ' The same test as in the per-user method: field 2 is compared with the status text
            ' held in status_pc.
            If Not status_pc = SQLQueryResult.GetValue(2).ToString Then
                If SQLQueryResult.GetValue(3).ToString = "1" Then
                    status_pc = "logon"
                Else
                    status_pc = "logout"
                End If


                Logon_Analyse(Logon_Analyse_Counter, 0) = SQLQueryResult.GetValue(2).ToString
                Logon_Analyse(Logon_Analyse_Counter, 1) = Username_from_id(SQLQueryResult.GetValue(2).ToString)
                Logon_Analyse(Logon_Analyse_Counter, 2) = status_pc
                Logon_Analyse(Logon_Analyse_Counter, 3) = SQLQueryResult.GetValue(4).ToString
                Logon_Analyse_Counter = Logon_Analyse_Counter + 1

            End If
        Loop
        mdbConnection.Close()

    End Sub
    ''' <summary>
    ''' Looks up a user by numeric ID in DATA_User_Status and returns its field 2. It returns "-"
    ''' when no row matches; if several rows match, the last one read wins.
    ''' </summary>
    Public Function Username_from_id(ByVal userID As Integer) As String
        Dim result As String = "-"
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        ' userID is an Integer, so only digits and an optional sign reach the SQL text.
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [DATA_User_Status] WHERE [ID]= " & userID & " ", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            result = SQLQueryResult.GetValue(2).ToString
        Loop
        mdbConnection.Close()
        Return result

    End Function

    ''' <summary>
    ''' Lists the sensor's DATA_User_Status rows in Username order and gives each one its last logon
    ''' from DATA_User. Every row adds one lookup query on a second connection.
    ''' </summary>
    Public Sub Sensor_Analyse_User_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = 0
        Dim commSQLQuery As New OleDbCommand("SELECT TOP 100000 *  FROM [DATA_User_Status] WHERE [Sensor_ID]= ? order by [Username] ASC", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim last_user As String = ""
        For i = 0 To 100000 - 1 Step 1
            User_Analyse(i, 0) = ""
            User_Analyse(i, 1) = ""
            User_Analyse(i, 2) = ""
        Next
        User_Analyse_Counter = 0
        Do While SQLQueryResult.Read()


            ' last_user is not reassigned inside the loop, so this test drops only rows whose
            ' field 2 is empty.
            If Not last_user = SQLQueryResult.GetValue(2).ToString Then

                User_Analyse(User_Analyse_Counter, 0) = SQLQueryResult.GetValue(0).ToString
                User_Analyse(User_Analyse_Counter, 1) = SQLQueryResult.GetValue(2).ToString
                ' Field 0 of the status row is passed as the UserID that LastLogonForUser matches
                ' in DATA_User; the result is "-" when that user never logged on.
                User_Analyse(User_Analyse_Counter, 2) = LastLogonForUser(SQLQueryResult.GetValue(0).ToString)
                User_Analyse_Counter = User_Analyse_Counter + 1


            End If
        Loop
        mdbConnection.Close()

    End Sub
    ''' <summary>
    ''' Returns "-" when the user has no row with status "1". The value is taken from column 4 of
    ''' the newest such row (rows come newest first).
    ''' </summary>
    Public Function LastLogonForUser(ByVal userID As Integer) As String
        Dim result As String = "-"
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        ' userID is an Integer concatenated into the SQL text. The DESC order is what makes the
        ' first match below the newest one.
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [DATA_User] WHERE [UserID]= " & userID & " order by [Timestamp] DESC ", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If SQLQueryResult.GetValue(3).ToString = "1" Then
                result = SQLQueryResult.GetValue(4).ToString
                ' Stops at the first status-"1" row so that older logons cannot overwrite the
                ' newest one.
                Exit Do
            End If
        Loop
        mdbConnection.Close()
        Return result

    End Function
    ''' <summary>
    ''' Keeps a row only when the five service columns 2 to 6 differ from those of the row kept
    ''' before it. Rows come newest first, so runs of equal values collapse. For example, A, A, B,
    ''' B, A gives the entries A, B, A.
    ''' </summary>
    Public Sub Sensor_Analyse_Service_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = 0
        ' Rows come newest first, and the reader is capped at 100000 rows so the counter never
        ' passes the array bounds.
        Dim commSQLQuery As New OleDbCommand("SELECT TOP 100000 *  FROM [DATA_Service] WHERE [Sensor_ID]= ? order by [Timestamp] DESC", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))

        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim status_pc As String = ""
        For i = 0 To 100000 - 1 Step 1
            Service_Analyse(i, 0) = ""
            Service_Analyse(i, 1) = ""
            Service_Analyse(i, 2) = ""
            Service_Analyse(i, 3) = ""
            Service_Analyse(i, 4) = ""
            Service_Analyse(i, 5) = ""
            Service_Analyse(i, 6) = ""
            Service_Analyse(i, 7) = ""
        Next
        Service_Anaylse_Counter = 0
        Do While SQLQueryResult.Read()


            ' Joins fields 2 to 6 with "|" into a single key, such as "1|1|0|1|1". Fields 0, 1 and
            ' 7 are not part of the key, so a row that differs only there is dropped as a repeat.
            If Not status_pc = SQLQueryResult.GetValue(2).ToString & "|" & SQLQueryResult.GetValue(3).ToString & "|" & SQLQueryResult.GetValue(4).ToString & "|" & SQLQueryResult.GetValue(5).ToString & "|" & SQLQueryResult.GetValue(6).ToString Then
                Service_Analyse(Service_Anaylse_Counter, 0) = SQLQueryResult.GetValue(0).ToString
                Service_Analyse(Service_Anaylse_Counter, 1) = SQLQueryResult.GetValue(1).ToString
                Service_Analyse(Service_Anaylse_Counter, 2) = SQLQueryResult.GetValue(2).ToString
                Service_Analyse(Service_Anaylse_Counter, 3) = SQLQueryResult.GetValue(3).ToString
                Service_Analyse(Service_Anaylse_Counter, 4) = SQLQueryResult.GetValue(4).ToString
                Service_Analyse(Service_Anaylse_Counter, 5) = SQLQueryResult.GetValue(5).ToString
                Service_Analyse(Service_Anaylse_Counter, 6) = SQLQueryResult.GetValue(6).ToString
                Service_Analyse(Service_Anaylse_Counter, 7) = SQLQueryResult.GetValue(7).ToString
                ' The key of the row just stored becomes the value that the next row is compared
                ' against.
                status_pc = SQLQueryResult.GetValue(2).ToString & "|" & SQLQueryResult.GetValue(3).ToString & "|" & SQLQueryResult.GetValue(4).ToString & "|" & SQLQueryResult.GetValue(5).ToString & "|" & SQLQueryResult.GetValue(6).ToString
                Service_Anaylse_Counter = Service_Anaylse_Counter + 1


            End If
        Loop
        mdbConnection.Close()

    End Sub
    ''' <summary>
    ''' Reads all DATA_User_Count rows for the sensor in [Anzahl] order and keeps those whose field
    ''' 3 falls on the same date as Datum. The first matching row sets both User_Min and User_Max,
    ''' and each later match replaces User_Max only. For example, matching values 3, 5 and 9 in that
    ''' order give Min 3 and Max 9.
    ''' </summary>
    Public Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)
        Dim mdbConnection As OleDbConnection
        Dim commSQLQuery As OleDbCommand
        Dim SQLQueryResult As OleDbDataReader
        Dim count As Integer = 0
        User_Max = 0
        User_Min = 0


        mdbConnection = GetConnection(New FileInfo(locPathAndName))
        commSQLQuery = New OleDbCommand("SELECT *  FROM [DATA_User_Count] WHERE [Sensor_ID]= ? order by [Anzahl] ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        SQLQueryResult = commSQLQuery.ExecuteReader()
        count = 0


        Do While SQLQueryResult.Read()


            ' Both sides are formatted with the current culture's short date, so only the calendar
            ' day is compared. CDate throws when field 3 is not a readable date.
            If Datum.ToShortDateString = CDate(SQLQueryResult.GetValue(3).ToString()).ToShortDateString Then
                ' Both branches set User_Max; only the first match (count 0) also sets User_Min.
                If count > 0 Then
                    User_Max = CInt(SQLQueryResult.GetValue(2).ToString())
                Else
                    User_Max = CInt(SQLQueryResult.GetValue(2).ToString())
                    User_Min = CInt(SQLQueryResult.GetValue(2).ToString())
                End If

                count = count + 1

            End If
        Loop
        mdbConnection.Close()

    End Sub
    ''' <summary>
    ''' Same as Sensor_graph_Volume_auslesen, narrowed further to rows whose time falls in the given
    ''' hour (0 to 23) of that day. For example, hour 14 keeps rows stamped 14:00 to 14:59.
    ''' </summary>
    Public Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)
        Dim mdbConnection As OleDbConnection
        Dim commSQLQuery As OleDbCommand
        Dim SQLQueryResult As OleDbDataReader
        Dim count As Integer = 0
        User_Max = 0
        User_Min = 0


        mdbConnection = GetConnection(New FileInfo(locPathAndName))
        commSQLQuery = New OleDbCommand("SELECT *  FROM [DATA_User_Count] WHERE [Sensor_ID]= ? order by [Anzahl] ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        SQLQueryResult = commSQLQuery.ExecuteReader()
        count = 0


        Do While SQLQueryResult.Read()


            If Datum.ToShortDateString = CDate(SQLQueryResult.GetValue(3).ToString()).ToShortDateString Then
                ' Field 3 is parsed a second time here to get its Hour component.
                If hour = CDate(SQLQueryResult.GetValue(3).ToString()).Hour Then
                    If count > 0 Then
                        User_Max = CInt(SQLQueryResult.GetValue(2).ToString())
                    Else
                        User_Max = CInt(SQLQueryResult.GetValue(2).ToString())
                        User_Min = CInt(SQLQueryResult.GetValue(2).ToString())
                    End If

                    count = count + 1

                End If
            End If
        Loop
        mdbConnection.Close()

    End Sub

    ''' <summary>
    ''' Takes the DATA_User_Service row with the highest ID for the sensor, so the last inserted
    ''' state is read rather than the row with the newest timestamp. aktiv_status becomes -1 only
    ''' when such a row exists.
    ''' </summary>
    Public Sub Sensor_aktiv_Service_auslesen(ByVal sensorID As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        aktiv_status = 0
        Dim commSQLQuery As New OleDbCommand("SELECT top 1 * FROM [DATA_Service] WHERE [Sensor_ID]= ? Order by [ID] DESC", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Sensor_ID", CDbl(sensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        ' Only elements 0 to 3 are cleared. When no row is found, elements 4 to 7 keep the values
        ' of the previous call.
        Service_aktiv(0) = ""
        Service_aktiv(1) = ""
        Service_aktiv(2) = ""
        Service_aktiv(3) = ""

        Dim i = 0
        Do While SQLQueryResult.Read()
            aktiv_status = -1

            Service_aktiv(0) = SQLQueryResult.GetValue(0).ToString
            Service_aktiv(1) = SQLQueryResult.GetValue(1).ToString
            Service_aktiv(2) = SQLQueryResult.GetValue(2).ToString
            Service_aktiv(3) = SQLQueryResult.GetValue(3).ToString
            Service_aktiv(4) = SQLQueryResult.GetValue(4).ToString
            Service_aktiv(5) = SQLQueryResult.GetValue(5).ToString
            Service_aktiv(6) = SQLQueryResult.GetValue(6).ToString
            Service_aktiv(7) = SQLQueryResult.GetValue(7).ToString

            i = i + 1
        Loop
        mdbConnection.Close()

    End Sub
    ''' <summary>
    ''' Sets Status on every DATA_User_Status row whose username matches, whatever its sensor. The
    ''' Integer is written as quoted text, so 1 becomes '1'.
    ''' </summary>
    Public Sub user_Status_Update(ByVal ServiceID As String, ByVal Username As String, ByVal Status As Integer)

        Dim sql As String

        sql = "UPDATE [DATA_User_Status] SET "
        Dim crypt As New CL_crypt
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql &= "[Status]= " & "'" & Status & "'"

        sql &= " WHERE [username]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@username", Username)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' Returns True when field 3 of the last matching DATA_User_Status row is non-zero. It returns
    ''' False when there is no row or the value is 0, and CInt throws on non-numeric text.
    ''' </summary>
    Public Function User_Online_Status(ByVal Username As String) As Boolean
        Dim result As Boolean = False
        Dim status As Integer = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [DATA_User_Status] WHERE [Username]= ? ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Username", Username)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            status = CInt(SQLQueryResult.GetValue(3).ToString)

        Loop
        If status = 0 Then
            result = False
        Else
            result = True
        End If
        mdbConnection.Close()
        Return result

    End Function
    ''' <summary>
    ''' Returns field 0 of the last DATA_User_Status row with this username, or "" when none exists.
    ''' </summary>
    Public Function UserID_from_Name(ByVal Username As String) As String
        Dim result As String = ""
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [DATA_User_Status] WHERE [Username]= ? ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@Username", Username)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            result = SQLQueryResult.GetValue(0).ToString

        Loop
        mdbConnection.Close()
        Return result
    End Function
    ''' <summary>
    ''' Creates a user status row with status "1" and the current local time as culture-formatted
    ''' text. OLE DB binds ? placeholders by position, so the AddWithValue calls must stay in column
    ''' order; the @ names are ignored.
    ''' </summary>
    Public Sub User_add(ByVal ServiceID As String, ByVal username As String)
        Dim sql As String

        sql = "INSERT INTO [DATA_User_Status] "


        Dim i As Integer = 1
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim status As String = "1"

        sql &= "([Sensor_ID],[Username],[Status],[Timestamp]) VALUES ("
        sql += "?,?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Sensor_ID", ServiceID)
        SQLInsert.Parameters.AddWithValue("@Username", username)
        SQLInsert.Parameters.AddWithValue("@Status", status)
        SQLInsert.Parameters.AddWithValue("@Timestamp", CStr(Date.Now))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' Appends one event to DATA_User, the history the logon analyses and LastLogonForUser read
    ''' back. Status is stored as text, and the analyses treat "1" as a logon.
    ''' </summary>
    Public Sub User_Status_add(ByVal ServiceID As String, ByVal UserID As String, ByVal Status As Integer)
        Dim sql As String

        sql = "INSERT INTO [DATA_User] "


        Dim i As Integer = 1
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Sensor_ID],[UserID],[Status],[Timestamp]) VALUES ("
        sql += "?,?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Sensor_ID", ServiceID)
        SQLInsert.Parameters.AddWithValue("@UserID", UserID)
        SQLInsert.Parameters.AddWithValue("@Status", CStr(Status))
        SQLInsert.Parameters.AddWithValue("@Timestamp", CStr(Date.Now))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' Reloads AllUser with field 2 of every DATA_User_Status row. Only the entries counted by the
    ''' previous AllUser_Counter are cleared, because every position below the new count is
    ''' overwritten anyway. More than 100001 rows throws an index error.
    ''' </summary>
    Public Sub AllUser_auslesen()
        Dim mdbConnection As OleDbConnection
        Dim commSQLQuery As OleDbCommand
        Dim SQLQueryResult As OleDbDataReader
        Dim i As Integer = 0
        For i = 0 To AllUser_Counter - 1 Step 1
            AllUser(i) = ""
        Next
        mdbConnection = GetConnection(New FileInfo(locPathAndName))
        commSQLQuery = New OleDbCommand("SELECT *  FROM [DATA_User_Status] ", mdbConnection)

        mdbConnection.Open()

        SQLQueryResult = commSQLQuery.ExecuteReader()

        i = 0
        Do While SQLQueryResult.Read()

            AllUser(i) = SQLQueryResult.GetValue(2).ToString

            i = i + 1

        Loop
        mdbConnection.Close()
        ' The counter is set only after the reader is finished, so it always equals the number of
        ' entries written in this call.
        AllUser_Counter = i
    End Sub
    'Data_User_Count
    Public Sub Data_User_Count_eintragen(ByVal SensorID As String, ByVal Anzahl As Integer)
        ' Appends one count sample stamped with the current local time as text.
        ' Sensor_graph_Volume_auslesen and its hourly version later select these samples by the
        ' day and hour of that text.
        Dim sql As String

        sql = "INSERT INTO [Data_User_Count] "


        Dim i As Integer = 1
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Sensor_ID],[Anzahl],[Timestamp]) VALUES ("
        sql += "?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Sensor_ID", SensorID)
        SQLInsert.Parameters.AddWithValue("@Anzahl", CStr(Anzahl))
        SQLInsert.Parameters.AddWithValue("@Timestamp", CStr(Date.Now))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' Stores one snapshot of five service states for a sensor. The rdtssdisms argument goes to the
    ''' tssdis column. Parameters bind by position, so their order must match the column list.
    ''' </summary>
    Public Sub Data_Service_eintragen(ByVal ServiceID As String, ByVal rdms As String, ByVal tscpubrpc As String, ByVal rdtssdisms As String, ByVal termservice As String, ByVal termservlicensing As String)
        Dim sql As String

        sql = "INSERT INTO [DATA_Service] "


        Dim i As Integer = 1
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Sensor_ID],[rdms],[tscpubrpc],[tssdis],[termservice],[termservlicensing],[Timestamp]) VALUES ("
        sql += "?,?,?,?,?,?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Sensor_ID", ServiceID)
        SQLInsert.Parameters.AddWithValue("@rdms", rdms)
        SQLInsert.Parameters.AddWithValue("@tscpubrpc", tscpubrpc)
        SQLInsert.Parameters.AddWithValue("@tssdis", rdtssdisms)
        SQLInsert.Parameters.AddWithValue("@termservice", termservice)
        SQLInsert.Parameters.AddWithValue("@termservlicensing", termservlicensing)
        SQLInsert.Parameters.AddWithValue("@Timestamp", CStr(Date.Now))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' Adds a Sensor row whose Aktiv and Mail fields are both the literal text "1". Jet reads
    ''' double-quoted values as string literals, so i becomes "1" and not a number.
    ''' </summary>
    Public Sub Sensor_eintragen()
        Dim sql As String

        sql = "INSERT INTO [Sensor] "


        Dim i As Integer = 1
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Aktiv],[Mail]) VALUES ("
        sql += """" & i & """,""" & i & """)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' Deletes the Sensor row with this ID only; its rows in DATA_Service, DATA_User and MailTo are
    ''' left in place. "Delete *" is Jet SQL syntax.
    ''' </summary>
    Public Sub Sensor_Service_Loeschen(ByVal SensorID As String)
        Dim sql As String


        sql = "Delete * From Sensor "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql += "WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub


    ''' <summary>
    ''' Returns True when field 1 of the sensor's row equals 1, and False when the row is missing or
    ''' holds any other number. CDbl throws on empty or non-numeric text.
    ''' </summary>
    Public Function Sensor_Service_aktiv(ByVal SensorID As String) As Boolean
        Dim result As Boolean = False
        Dim mdbConnection As OleDbConnection
        Dim commSQLQuery As OleDbCommand
        Dim SQLQueryResult As OleDbDataReader
        mdbConnection = GetConnection(New FileInfo(locPathAndName))
        ' CDbl(SensorID) is turned back into text here, so only a numeric ID reaches the SQL.
        commSQLQuery = New OleDbCommand("SELECT *  FROM [Sensor] WHERE [ID]= " & CDbl(SensorID) & "", mdbConnection)
        mdbConnection.Open()
        SQLQueryResult = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()

            If CDbl(SQLQueryResult.GetValue(1).ToString) = 1 Then
                result = True
            Else
                result = False
            End If
        Loop
        mdbConnection.Close()
        Return result

    End Function
    ''' <summary>
    ''' Loads every Sensor row into Sensor and sets Sensor_Counter. Rows above the new count are not
    ''' cleared and keep old data. More than 1001 rows throws an index error.
    ''' </summary>
    Public Sub Sensor_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        ' Closing a connection that was never opened does nothing, so this line has no effect on
        ' the query.
        mdbConnection.Close()
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor] ", mdbConnection)
        mdbConnection.Open()

        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Do While SQLQueryResult.Read()


            Sensor(i, 0) = SQLQueryResult.GetValue(0).ToString

            Sensor(i, 1) = SQLQueryResult.GetValue(1).ToString
            Sensor(i, 2) = SQLQueryResult.GetValue(2).ToString
            Sensor(i, 3) = SQLQueryResult.GetValue(3).ToString
            Sensor(i, 4) = SQLQueryResult.GetValue(3).ToString
            i = i + 1

        Loop
        mdbConnection.Close()
        Sensor_Counter = i
    End Sub
    ''' <summary>
    ''' Loads one sensor by ID into Sensor_One. If no row matches, elements 0 to 3 stay empty and
    ''' element 4 keeps its earlier value.
    ''' </summary>
    Public Sub Sensor_auslesen_one(ByVal sensorID As String)

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor] WHERE [ID]= ? ", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@ID", CDbl(sensorID))
        mdbConnection.Open()

        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()

        Dim i As Integer = 0
        Dim idx As Integer = 0
        For idx = 0 To 3 Step 1
            Sensor_One(idx) = ""

        Next
        i = 0
        Do While SQLQueryResult.Read()


            Sensor_One(0) = SQLQueryResult.GetValue(0).ToString

            Sensor_One(1) = SQLQueryResult.GetValue(1).ToString
            Sensor_One(2) = SQLQueryResult.GetValue(2).ToString
            Sensor_One(3) = SQLQueryResult.GetValue(3).ToString
            Sensor_One(4) = SQLQueryResult.GetValue(3).ToString
            i = i + 1

        Loop
        mdbConnection.Close()

    End Sub
    ''' <summary>
    ''' Writes an empty string into Alarm, which Get_Alarm_Status then reports as no alarm.
    ''' </summary>
    Public Sub Alarm_Reset(ByVal SensorID As String)

        Dim sql As String

        sql = "UPDATE [Sensor] SET "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "[Alarm]= " & "''"
        sql &= " WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' Returns field 2 of the sensor's row, or "" when the ID does not exist.
    ''' </summary>
    Public Function Sensor_Status_Auslesen(ByVal SensorID As String) As String
        Dim result As String = ""

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Sensor] WHERE [ID]= ?", mdbConnection)
        commSQLQuery.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            result = SQLQueryResult.GetValue(2).ToString


        Loop
        mdbConnection.Close()
        Return result
    End Function
    ''' <summary>
    ''' Stores an alarm text for the sensor. Any non-empty text makes Get_Alarm_Status return True
    ''' until Alarm_Reset clears it. The Alarm value is added before the ID to match the placeholder
    ''' order.
    ''' </summary>
    Public Sub Service_Status_Update(ByVal ServiceID As String, ByVal Status_Meldung As String)

        Dim sql As String

        sql = "UPDATE [Sensor] SET "
        Dim crypt As New CL_crypt
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql &= "[Alarm]= ?"

        sql &= " WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Alarm", Status_Meldung)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(ServiceID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Reads field 3 of the sensor row and returns True only when it equals 1. It returns False
    ''' when there is no row, and CDbl throws on empty text.
    ''' </summary>
    Public Function Mail_aktiv(ByVal SensorID As String) As Boolean
        Dim result As Boolean = False
        Dim mdbConnection As OleDbConnection
        Dim commSQLQuery As OleDbCommand
        Dim SQLQueryResult As OleDbDataReader
        mdbConnection = GetConnection(New FileInfo(locPathAndName))
        commSQLQuery = New OleDbCommand("SELECT *  FROM [Sensor] WHERE [ID]= " & CDbl(SensorID) & "", mdbConnection)
        mdbConnection.Open()
        SQLQueryResult = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()

            If CDbl(SQLQueryResult.GetValue(3).ToString) = 1 Then
                result = True
            Else
                result = False
            End If
        Loop
        mdbConnection.Close()
        Return result

    End Function
    ''' <summary>
    ''' Writes Mail as quoted text, such as '1'. Mail_aktiv parses it back with CDbl, so 1 turns the
    ''' mail flag on and 0 turns it off.
    ''' </summary>
    Public Sub Mail_Aktiv_Update(ByVal SensorID As String, ByVal Status As Integer)

        Dim sql As String

        sql = "UPDATE [Sensor] SET "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "[Mail]= " & "'" & Status & "'"
        sql &= " WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' Writes the Integer status as quoted text into Aktiv, in the same way Mail_Aktiv_Update
    ''' writes Mail.
    ''' </summary>
    Public Sub Sensor_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)

        Dim sql As String

        sql = "UPDATE [Sensor] SET "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "[Aktiv]= " & "'" & Status & "'"
        sql &= " WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub
    ''' <summary>
    ''' The Integer interval is concatenated into the SQL as a bare number, while the ID goes in as
    ''' a parameter.
    ''' </summary>
    Public Sub Interval_Update(ByVal SensorID As String, ByVal Interval As Integer)

        Dim sql As String

        sql = "UPDATE [Sensor] SET "
        Dim crypt As New CL_crypt
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql &= "[Interval]= " & Interval
        sql &= " WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Returns the sensor's Interval value. It falls back to 300 when the row is missing or the
    ''' field is empty.
    ''' </summary>
    Public Function Get_Update_Interval(ByVal sensor_id As Integer) As Integer
        Dim result As Integer = 300
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [Interval]  FROM [Sensor] WHERE [ID]= " & sensor_id & "", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Not SQLQueryResult.GetValue(0).ToString = "" Then
                result = CInt(SQLQueryResult.GetValue(0).ToString)
            End If
        Loop
        mdbConnection.Close()
        Return result
    End Function

    ''' <summary>
    ''' Adds one recipient row for the sensor, with the Integer ID stored as text. The same address
    ''' can be added more than once.
    ''' </summary>
    Public Sub Mail_To_Add(ByVal SensorID As Integer, ByVal MailTo As String)
        Dim sql As String

        sql = "INSERT INTO [MailTo] "


        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([SensorID],[To]) VALUES ("
        sql += "?,?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@SensorID", CStr(SensorID))
        SQLInsert.Parameters.AddWithValue("@To", MailTo)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Removes every MailTo row with this sensor and address, duplicates included.
    ''' </summary>
    Public Sub Mail_To_Delete(ByVal SensorID As String, ByVal MailTo As String)
        Dim sql As String


        sql = "Delete * From MailTo "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        ' The SensorID argument is matched against the MailTo row's SensorID column, together with
        ' the address.
        sql &= "WHERE [SensorID]= ? AND [To]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        ' Parameters bind by position, so "@ID" fills the SensorID placeholder and the address
        ' fills [To].
        SQLInsert.Parameters.AddWithValue("@ID", CDbl(SensorID))
        SQLInsert.Parameters.AddWithValue("@To", MailTo)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Clears all 1000 slots of MailTo, then fills them from field 2 of each row that has a
    ''' non-empty field 0, and sets MailTo_Counter. More than 1000 rows throws an index error at
    ''' slot 1000.
    ''' </summary>
    Public Sub Get_All_Mail_To(ByVal sensor_id As Integer)
        Dim result As Integer = 300
        Dim i As Integer = 0
        For i = 0 To 999 Step 1
            MailTo(i) = ""
        Next
        i = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT * FROM [MailTo] WHERE [SensorID]= " & sensor_id & "", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Not SQLQueryResult.GetValue(0).ToString = "" Then
                MailTo(i) = SQLQueryResult.GetValue(2).ToString
                i = i + 1
            End If
        Loop
        mdbConnection.Close()
        MailTo_Counter = i
    End Sub

    ''' <summary>
    ''' Returns the sensor's Mailsubject, or "" when the row is missing or the field is empty.
    ''' </summary>
    Public Function Get_Mail_Subject(ByVal sensor_id As Integer) As String
        Dim result As String = ""
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [Mailsubject]  FROM [Sensor] WHERE [ID]= " & sensor_id & "", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Not SQLQueryResult.GetValue(0).ToString = "" Then
                result = SQLQueryResult.GetValue(0).ToString
            End If
        Loop
        mdbConnection.Close()
        Return result

    End Function

    ''' <summary>
    ''' Same lookup as Get_Mail_Subject, for the Mailbody column.
    ''' </summary>
    Public Function Get_Mail_Body(ByVal sensor_id As Integer) As String
        Dim result As String = ""
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [Mailbody]  FROM [Sensor] WHERE [ID]= " & sensor_id & "", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Not SQLQueryResult.GetValue(0).ToString = "" Then
                result = SQLQueryResult.GetValue(0).ToString
            End If
        Loop
        mdbConnection.Close()
        Return result

    End Function

    ''' <summary>
    ''' The subject text is passed as a parameter, while the Integer ID is concatenated into the SQL
    ''' text.
    ''' </summary>
    Public Sub Update_Mail_Subject(ByVal SensorID As Integer, ByVal Mailsubject As String)

        Dim sql As String

        sql = "UPDATE [Sensor] SET "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "[Mailsubject]= ?"
        sql &= " WHERE [ID]= " & SensorID
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' The second argument, despite its name, is written into Mailbody.
    ''' </summary>
    Public Sub Update_Mail_Body(ByVal SensorID As Integer, ByVal Mailsubject As String)

        Dim sql As String

        sql = "UPDATE [Sensor] SET "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "[Mailbody]= ?"
        sql &= " WHERE [ID]= " & SensorID
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Mailbody", Mailsubject)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Returns the largest Interval over all sensors, skipping empty fields. For example, 60, empty
    ''' and 300 give 300. When no positive value exists, the result stays 0 and is replaced by 120.
    ''' </summary>
    Public Function Get_Longest_Update_Interval() As Integer
        Dim result As Integer = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [Interval]  FROM [Sensor]", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Not SQLQueryResult.GetValue(0).ToString = "" Then
                If Not SQLQueryResult.GetValue(0).ToString = "" Then
                    ' The comparison uses CDbl but the stored value is CInt, so a fractional
                    ' interval is rounded before it is kept.
                    If CDbl(SQLQueryResult.GetValue(0).ToString) > result Then
                        result = CInt(SQLQueryResult.GetValue(0).ToString)
                    End If
                End If
            End If
        Loop
        mdbConnection.Close()
        If result = 0 Then
            result = 120
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns True when some matching row has non-empty Alarm text. Empty values never overwrite
    ''' result, so one non-empty row is enough.
    ''' </summary>
    Public Function Get_Alarm_Status(ByVal sensor_id As Integer) As Boolean
        Dim result As String = ""
        Dim return_value As Boolean = False
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT [Alarm]  FROM [Sensor] WHERE [ID]= " & sensor_id & "", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Not SQLQueryResult.GetValue(0).ToString = "" Then
                result = SQLQueryResult.GetValue(0).ToString
            End If
        Loop
        mdbConnection.Close()
        If result <> "" Then
            return_value = True
        End If
        Return return_value
    End Function


End Class
