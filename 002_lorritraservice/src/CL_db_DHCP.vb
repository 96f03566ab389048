' Keeps configuration, readings and mail recipients for two sensor kinds, services and DHCP, in a
' Jet database file reached through OLE DB. Every public method gets its own connection from
' GetConnection, opens it, runs one statement and closes it, so calls share no open connection or
' transaction. Read methods mostly return nothing and instead fill the public arrays and counters
' below, so a caller runs the loading sub and then reads those fields from the same instance.
' Configuration lives in Sensor_Services and Sensor_DHCP, time-stamped readings in Data_Service
' and Data_DHCP, and recipients in MailTo_Service and MailTo_DHCP.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.IO

Public Class CL_DB_DHCP


    ''' <summary>
    ''' Filled by Sensor_Service_auslesen: the first index is the row (0 to 1000, so 1001 rows) and
    ''' the second holds columns 0 to 4 of Sensor_Services in table order. Only rows below
    ''' Services_Counter are valid, because rows from an earlier, longer load are not cleared.
    ''' </summary>
    Public Services(1000, 4) As String
    Public Services_Counter As Integer
    ''' <summary>
    ''' DHCP counterpart of Services, filled by Sensor_DHCP_auslesen, with DHCP_counter giving the
    ''' number of valid rows.
    ''' </summary>
    Public DHCP(1000, 4) As String
    Public DHCP_counter As Integer
    ''' <summary>
    ''' Columns 0 to 3 of the newest reading loaded by the matching Sensor_aktiv_..._auslesen sub;
    ''' element 4 is never written by this class.
    ''' </summary>
    Public Service_aktiv(4) As String
    Public DHCP_aktiv(4) As String
    ''' <summary>
    ''' Reset to False by both the Analyse and the aktiv loaders of each kind, but set True only by
    ''' the aktiv loader when it actually reads a row.
    ''' </summary>
    Public aktiv_status_service As Boolean
    Public aktiv_status_dhcp As Boolean
    ''' <summary>
    ''' Readings kept by Sensor_Analyse_Service_auslesen, rows 0 to 100000 with columns 0 to 3 used;
    ''' the counter is a Double and is turned into an index with CInt on every write.
    ''' </summary>
    Public Service_Analyse(100000, 4) As String
    Public Service_Anaylse_Counter As Double
    Public DHCP_Analyse(100000, 4) As String
    Public DHCP_Anaylse_Counter As Double
    ''' <summary>
    ''' One Sensor_DHCP row loaded by Sensor_auslesen_one, columns 0 to 4.
    ''' </summary>
    Public DHCP_One(4) As String
    ''' <summary>
    ''' Output of the two Sensor_graph_Volume subs: column 2 of the last matching reading, or 0 when
    ''' none matched.
    ''' </summary>
    Public status As Integer
    ''' <summary>
    ''' Recipient lists loaded by Get_All_Mail_To_DHCP and Get_All_Mail_To_Service; each holds 1000
    ''' entries, and its counter gives how many at the front are filled.
    ''' </summary>
    Public MailTo_DHCP(1000) As String
    Public MailTo_Counter_DHCP As Integer
    Public MailTo_Service(1000) As String
    Public MailTo_Counter_Service As Integer

    ''' <summary>
    ''' A relative file name, so FileInfo resolves it against the process's current directory at
    ''' each call; the database used therefore depends on where the process was started.
    ''' </summary>
    Dim locPathAndName As String = "datadhcp"

    ''' <summary>
    ''' Builds a Jet 4.0 OLE DB connection string for the given file and returns the connection
    ''' unopened; each caller opens and closes it around a single command.
    ''' </summary>
    Private Function GetConnection(ByVal AccessDatabaseName As FileInfo) As OleDbConnection
        Dim tmpS As String = "Jet OLEDB:Global Partial Bulk Ops=2;"
        tmpS += "Jet OLEDB:Registry Path=;"
        tmpS += "Jet OLEDB:Database Locking Mode=1;"
        tmpS += "Jet OLEDB:Database Password=<DB_PASSWORD>;"
        tmpS += "Data Source=" + AccessDatabaseName.FullName + ";Password=;"
        tmpS += "Jet OLEDB:Engine Type=5;"
        tmpS += "Jet OLEDB:Global Bulk Transactions=1;"
        tmpS += "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        tmpS += "Jet OLEDB:System database=;"
        tmpS += "Jet OLEDB:SFP=False;"
        tmpS += "Extended Properties=;"
        ' Share Deny None lets other connections and processes open the same file while this one
        ' is open.
        tmpS += "Mode=Share Deny None;"
        tmpS += "Jet OLEDB:New Database Password=;"
        tmpS += "Jet OLEDB:Create System Database=False;"
        tmpS += "Jet OLEDB:Compact Without Replica Repair=False;"
        tmpS += "User ID=Admin;"
        tmpS += "Jet OLEDB:Encrypt Database=False"
        Return New OleDbConnection(tmpS)
    End Function

    ''' <summary>
    ''' Adds a Sensor_Services row with Service_aktiv, Aktiv and Mail all set to 1; columns not
    ''' listed take whatever defaults the table defines.
    ''' </summary>
    Sub Sensor_Service_eintragen()

        Dim statement As String = "INSERT INTO [Sensor_Services] "
        Dim SensorID As Integer = 1

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        ' The value 1 is written as a double-quoted text literal, which Jet converts to each
        ' column's type.
        statement += "([Service_aktiv],[Aktiv],[Mail]) VALUES (""" & SensorID & """,""" & SensorID & """,""" & SensorID & """)"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()


    End Sub

    ''' <summary>
    ''' Adds a Sensor_DHCP row whose Anzahl comes from the argument, with Aktiv and Mail set to 1 as
    ''' in Sensor_Service_eintragen.
    ''' </summary>
    Sub Sensor_DHCP_eintragen(ByVal Anzahl As String)

        Dim statement As String = "INSERT INTO [Sensor_DHCP] "
        Dim SensorID As Integer = 1

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "([Anzahl],[Aktiv],[Mail]) VALUES (?,""" & SensorID & """,""" & SensorID & """)"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        ' OLE DB binds ? placeholders by position in the order parameters are added, so the names
        ' given here serve only as labels; a Nothing argument is stored as an empty string.
        objComando.Parameters.AddWithValue("@Anzahl", If(Anzahl, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Returns column 1 of the Sensor_DHCP row with the given ID as an Integer, or 0 when no row
    ''' matches. SensorID goes through CDbl before the query, so a non-numeric string throws
    ''' InvalidCastException before the database is touched, and an empty column value makes CInt
    ''' throw.
    ''' </summary>
    Function Graop_Schwellwert_DHCP(ByVal SensorID As String) As Integer

        Dim schwellwert As Integer = 0

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_DHCP] " & "WHERE [ID]= " & CDbl(SensorID) & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        ' Should several rows match, each overwrites the result, so the last one read wins.
        Do While (objReader.Read())
            schwellwert = CInt(objReader.GetValue(1).ToString())
        Loop

        objConsulta.Close()

        Return schwellwert

    End Function

    ''' <summary>
    ''' True only when column 4 of the matching Sensor_Services row equals 1 numerically, so "1"
    ''' gives True and "0" gives False; a missing row gives False, and an empty value makes CDbl
    ''' throw.
    ''' </summary>
    Function Mail_aktiv_Service(ByVal SensorID As String) As Boolean
        Dim Status As Boolean = False

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_Services] " & "WHERE [ID]= " & CDbl(SensorID) & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If CDbl(objReader.GetValue(4).ToString()) = 1 Then
                Status = True
            Else

                Status = False
            End If
        Loop

        objConsulta.Close()

        Return Status

    End Function

    ''' <summary>
    ''' Same check on column 4 of the Sensor_DHCP row with the given ID.
    ''' </summary>
    Function Mail_aktiv_DHCP(ByVal SensorID As String) As Boolean
        Dim Status As Boolean = False

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_DHCP] " & "WHERE [ID]= " & CDbl(SensorID) & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If CDbl(objReader.GetValue(4).ToString()) = 1 Then
                Status = True
            Else

                Status = False
            End If
        Loop

        objConsulta.Close()

        Return Status

    End Function

    ''' <summary>
    ''' Writes Status into Mail as a quoted text literal, e.g. Status 0 becomes [Mail]= '0', while
    ''' the ID is bound as a parameter.
    ''' </summary>
    Sub Mail_Aktiv_Service_Update(ByVal SensorID As String, ByVal Status As Integer)

        Dim statement As String = "UPDATE [Sensor_Services] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Mail]= '" & Status & "'"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Sensor_DHCP counterpart of Mail_Aktiv_Service_Update.
    ''' </summary>
    Sub Mail_Aktiv_DHCP_Update(ByVal SensorID As String, ByVal Status As Integer)

        Dim statement As String = "UPDATE [Sensor_DHCP] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Mail]= '" & Status & "'"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Appends a reading for one service sensor with the caller's Status and the current local
    ''' time, which later feeds the Analyse and aktiv loaders.
    ''' </summary>
    Sub Sensor_Service_Data_eintragen(ByVal ServiceID As String, ByVal Status As String)
        Dim statement As String = "INSERT INTO [Data_Service] "

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        ' DateTime.Now is turned into text with the current culture and placed in double quotes,
        ' so Jet has to parse that culture's date format; the graph subs later read it back with
        ' CDate.
        statement += "([Sensor_ID],[Status],[Timestamp]) VALUES (?,?,""" & DateTime.Now & """)"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Sensor_ID", If(ServiceID, ""))
        objComando.Parameters.AddWithValue("@Status", If(Status, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()
    End Sub

    ''' <summary>
    ''' Data_DHCP counterpart; rows written here are what the Sensor_graph_Volume subs scan.
    ''' </summary>
    Sub Sensor_DHCP_Data_eintragen(ByVal ServiceID As String, ByVal Status As String)
        Dim statement As String = "INSERT INTO [Data_DHCP] "

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "([Sensor_ID],[Status],[Timestamp]) VALUES (?,?,""" & DateTime.Now & """)"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Sensor_ID", If(ServiceID, ""))
        objComando.Parameters.AddWithValue("@Status", If(Status, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()
    End Sub

    ''' <summary>
    ''' Sets Aktiv on one Sensor_Services row, embedding the integer as a quoted text literal, e.g.
    ''' 1 becomes '1'.
    ''' </summary>
    Sub Sensor_Service_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)

        Dim statement As String = "UPDATE [Sensor_Services] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Aktiv]= '" & Status & "'"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Sensor_DHCP counterpart of Sensor_Service_Aktiv_Status_Update.
    ''' </summary>
    Sub Sensor_DHCP_Aktiv_Status_Update(ByVal SensorID As String, ByVal Status As Integer)

        Dim statement As String = "UPDATE [Sensor_DHCP] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Aktiv]= '" & Status & "'"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' True only when column 2 of the Sensor_Services row equals 1; a missing row gives False and
    ''' an empty value makes CDbl throw.
    ''' </summary>
    Function Sensor_Service_Status_aktiv(ByVal SensorID As String) As Boolean
        Dim Status As Boolean = False

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_Services] " & "WHERE [ID]= " & CDbl(SensorID) & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If CDbl(objReader.GetValue(2).ToString()) = 1 Then
                Status = True
            Else

                Status = False
            End If
        Loop

        objConsulta.Close()

        Return Status

    End Function

    ''' <summary>
    ''' Same check on column 2 of the Sensor_DHCP row.
    ''' </summary>
    Function Sensor_DHCP_Status_aktiv(ByVal SensorID As String) As Boolean
        Dim Status As Boolean = False

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_DHCP] " & "WHERE [ID]= " & CDbl(SensorID) & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If CDbl(objReader.GetValue(2).ToString()) = 1 Then
                Status = True
            Else

                Status = False
            End If
        Loop

        objConsulta.Close()

        Return Status

    End Function

    ''' <summary>
    ''' Removes only the configuration row; readings in Data_Service and recipients in
    ''' MailTo_Service for that ID are left in place by this sub.
    ''' </summary>
    Sub Sensor_Service_Loeschen(ByVal SensorID As String)

        ' Access SQL accepts the "Delete * From" form.
        Dim statement As String = "Delete * From Sensor_Services "

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Sensor_DHCP counterpart; Data_DHCP and MailTo_DHCP rows are not touched.
    ''' </summary>
    Sub Sensor_DHCP_Loeschen(ByVal SensorID As String)

        Dim statement As String = "Delete * From Sensor_DHCP "

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Loads every Sensor_Services row, in provider order, into Services starting at row 0. The
    ''' array holds rows 0 to 1000, so the loop relies on the table having at most 1001 rows.
    ''' </summary>
    Sub Sensor_Service_auslesen()

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_Services] ", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Dim Counter As Integer = 0
        Do While (objReader.Read())


            Services(Counter, 0) = objReader.GetValue(0).ToString()
            Services(Counter, 1) = objReader.GetValue(1).ToString()
            Services(Counter, 2) = objReader.GetValue(2).ToString()
            Services(Counter, 3) = objReader.GetValue(3).ToString()
            Services(Counter, 4) = objReader.GetValue(4).ToString()

            Counter += 1
        Loop

        objConsulta.Close()
        ' The count is stored only after the loop, so callers iterate Services rows 0 to
        ' Services_Counter - 1.
        Services_Counter = Counter

    End Sub

    ''' <summary>
    ''' Same load for Sensor_DHCP into DHCP and DHCP_counter.
    ''' </summary>
    Sub Sensor_DHCP_auslesen()

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_DHCP] ", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Dim Counter As Integer = 0
        Do While (objReader.Read())


            DHCP(Counter, 0) = objReader.GetValue(0).ToString()
            DHCP(Counter, 1) = objReader.GetValue(1).ToString()
            DHCP(Counter, 2) = objReader.GetValue(2).ToString()
            DHCP(Counter, 3) = objReader.GetValue(3).ToString()
            DHCP(Counter, 4) = objReader.GetValue(4).ToString()

            Counter += 1
        Loop

        objConsulta.Close()
        DHCP_counter = Counter

    End Sub

    ''' <summary>
    ''' Loads up to 100000 readings for one service sensor and keeps a row only when its column 2
    ''' differs from that of the last kept row, collapsing runs of equal values. Example: column 2
    ''' values 1, 1, 0, 0, 1 keep the first, third and fifth rows and leave the counter at 3. No
    ''' ORDER BY is given, so rows arrive in the provider's order.
    ''' </summary>
    Sub Sensor_Analyse_Service_auslesen(ByVal sensorID As String)

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        aktiv_status_service = False
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT TOP 100000 *  FROM [DATA_Service] " & "WHERE [Sensor_ID]= ?", objConsulta)
        objComando.Parameters.AddWithValue("@Sensor_ID", sensorID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader
        Dim vergleich As String = ""

        ' Clears columns 0 to 3 of rows 0 to 99999 so entries past the new counter read as ""
        ' instead of values from an earlier sensor; row 100000 is not cleared.
        For x = 0 To 99999

            Service_Analyse(x, 0) = ""
            Service_Analyse(x, 1) = ""
            Service_Analyse(x, 2) = ""
            Service_Analyse(x, 3) = ""

        Next

        Service_Anaylse_Counter = 0
        Do While (objReader.Read())

            ' vergleich starts as "", so the first row is kept unless its column 2 is itself
            ' empty.
            If Not vergleich = objReader.GetValue(2).ToString() Then
                Service_Analyse(CInt(Service_Anaylse_Counter), 0) = objReader.GetValue(0).ToString()
                Service_Analyse(CInt(Service_Anaylse_Counter), 1) = objReader.GetValue(1).ToString()
                Service_Analyse(CInt(Service_Anaylse_Counter), 2) = objReader.GetValue(2).ToString()
                Service_Analyse(CInt(Service_Anaylse_Counter), 3) = objReader.GetValue(3).ToString()
                vergleich = objReader.GetValue(2).ToString()
                Service_Anaylse_Counter += 1
            End If


        Loop

        objConsulta.Close()


    End Sub

    ''' <summary>
    ''' Data_DHCP counterpart of Sensor_Analyse_Service_auslesen, filling DHCP_Analyse and
    ''' DHCP_Anaylse_Counter with the same run-collapsing rule.
    ''' </summary>
    Sub Sensor_Analyse_DHCP_auslesen(ByVal sensorID As String)

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        aktiv_status_dhcp = False
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT TOP 100000 *  FROM [DATA_DHCP] " & "WHERE [Sensor_ID]= ?", objConsulta)
        objComando.Parameters.AddWithValue("@Sensor_ID", sensorID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader
        Dim vergleich As String = ""

        For x = 0 To 99999

            DHCP_Analyse(x, 0) = ""
            DHCP_Analyse(x, 1) = ""
            DHCP_Analyse(x, 2) = ""
            DHCP_Analyse(x, 3) = ""

        Next

        DHCP_Anaylse_Counter = 0
        Do While (objReader.Read())

            If Not vergleich = objReader.GetValue(2).ToString() Then
                DHCP_Analyse(CInt(DHCP_Anaylse_Counter), 0) = objReader.GetValue(0).ToString()
                DHCP_Analyse(CInt(DHCP_Anaylse_Counter), 1) = objReader.GetValue(1).ToString()
                DHCP_Analyse(CInt(DHCP_Anaylse_Counter), 2) = objReader.GetValue(2).ToString()
                DHCP_Analyse(CInt(DHCP_Anaylse_Counter), 3) = objReader.GetValue(3).ToString()
                vergleich = objReader.GetValue(2).ToString()
                DHCP_Anaylse_Counter += 1
            End If


        Loop

        objConsulta.Close()


    End Sub

    ''' <summary>
    ''' Loads the reading with the highest ID for one service sensor into Service_aktiv;
    ''' aktiv_status_service ends True only if such a row exists, otherwise Service_aktiv holds four
    ''' empty strings.
    ''' </summary>
    Sub Sensor_aktiv_Service_auslesen(ByVal sensorID As String)

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        aktiv_status_service = False
        ' TOP 1 together with ORDER BY [ID] DESC picks the newest row, assuming IDs grow with
        ' insertion.
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT top 1 *  FROM [DATA_Service] " & "WHERE [Sensor_ID]= ? Order by [ID] DESC", objConsulta)
        objComando.Parameters.AddWithValue("@Sensor_ID", sensorID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader
        Service_aktiv(0) = ""
        Service_aktiv(1) = ""
        Service_aktiv(2) = ""
        Service_aktiv(3) = ""
        Dim Counter As Integer = 0
        Do While (objReader.Read())
            aktiv_status_service = True

            Service_aktiv(0) = objReader.GetValue(0).ToString()
            Service_aktiv(1) = objReader.GetValue(1).ToString()
            Service_aktiv(2) = objReader.GetValue(2).ToString()
            Service_aktiv(3) = objReader.GetValue(3).ToString()

            Counter += 1
        Loop

        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Data_DHCP counterpart, filling DHCP_aktiv and aktiv_status_dhcp.
    ''' </summary>
    Sub Sensor_aktiv_DHCP_auslesen(ByVal sensorID As String)

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        aktiv_status_dhcp = False
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT top 1 *  FROM [DATA_DHCP] " & "WHERE [Sensor_ID]= ? Order by [ID] DESC", objConsulta)
        objComando.Parameters.AddWithValue("@Sensor_ID", sensorID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader
        DHCP_aktiv(0) = ""
        DHCP_aktiv(1) = ""
        DHCP_aktiv(2) = ""
        DHCP_aktiv(3) = ""
        Dim Counter As Integer = 0
        Do While (objReader.Read())
            aktiv_status_dhcp = True

            DHCP_aktiv(0) = objReader.GetValue(0).ToString()
            DHCP_aktiv(1) = objReader.GetValue(1).ToString()
            DHCP_aktiv(2) = objReader.GetValue(2).ToString()
            DHCP_aktiv(3) = objReader.GetValue(3).ToString()
            Counter += 1
        Loop

        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Loads the Sensor_DHCP row with the given ID into DHCP_One. Only elements 0 to 3 are cleared
    ''' first, so when no row matches element 4 keeps whatever an earlier call left there.
    ''' </summary>
    Sub Sensor_auslesen_one(ByVal sensorID As String)

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_DHCP] " & "WHERE [ID]= ? ", objConsulta)
        objComando.Parameters.AddWithValue("@ID", sensorID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        For z = 0 To 3
            DHCP_One(z) = ""
        Next


        Dim Counter As Integer = 0
        Do While (objReader.Read())
            DHCP_One(0) = objReader.GetValue(0).ToString()
            DHCP_One(1) = objReader.GetValue(1).ToString()
            DHCP_One(2) = objReader.GetValue(2).ToString()
            DHCP_One(3) = objReader.GetValue(3).ToString()
            DHCP_One(4) = objReader.GetValue(4).ToString()
            Counter += 1
        Loop

        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Replaces Anzahl of one Sensor_DHCP row; the parameters are added as Anzahl then ID, matching
    ''' the order of the two placeholders.
    ''' </summary>
    Sub DHCP_Sensor_Update(ByVal DHCP_ID As String, ByVal Anzahl As String)

        Dim statement As String = "UPDATE [Sensor_DHCP] SET "
        Dim Crypt As New CL_crypt
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Anzahl]= ?"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Anzahl", If(Anzahl, ""))
        objComando.Parameters.AddWithValue("@ID", DHCP_ID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Sets Alarm to an empty string. Service_Status_Auslesen then returns "" for this sensor.
    ''' </summary>
    Sub Alarm_Service_Reset(ByVal SensorID As String)

        ' Counterpart of Service_Status_Update, which writes a message into the same Alarm column.
        Dim statement As String = "UPDATE [Sensor_Services] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Alarm]= ''"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Sets Alarm of one Sensor_DHCP row to an empty text literal, clearing what DHCP_Status_Update
    ''' wrote.
    ''' </summary>
    Sub Alarm_DHCP_Reset(ByVal SensorID As String)

        Dim statement As String = "UPDATE [Sensor_DHCP] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Alarm]= ''"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Scans every Data_DHCP reading of one sensor sorted by [Status] and sets status to CInt of
    ''' column 2 of the last reading dated on the same calendar day as Datum. With a numeric Status
    ''' column equal to column 2, readings 3, 7 and 5 on that day leave status at 7. No match leaves
    ''' status 0.
    ''' </summary>
    Sub Sensor_graph_Volume_auslesen(ByVal sensorID As String, ByVal Datum As Date)

        Dim co2counter As Integer = 0
        status = 0
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Data_DHCP] " & "WHERE [Sensor_ID]= ? order by [Status] ", objConsulta)
        objComando.Parameters.AddWithValue("@Sensor_ID", sensorID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader
        co2counter = 0

        Do While (objReader.Read())

            ' Day equality is tested by comparing short-date strings in the current culture, so
            ' the time of day is ignored and a value CDate cannot parse throws.
            If Datum.ToShortDateString = CDate(objReader.GetValue(3).ToString()).ToShortDateString Then

                status = CInt(objReader.GetValue(2).ToString())
                ' co2counter counts matches but is local and not returned.
                co2counter += 1
            End If


        Loop

        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Same scan as Sensor_graph_Volume_auslesen, also requiring the reading's hour (0 to 23) to
    ''' equal the hour argument, so it gives the last value in [Status] order within one hour of one
    ''' day.
    ''' </summary>
    Sub Sensor_graph_Volume_auslesen24(ByVal sensorID As String, ByVal Datum As Date, ByVal hour As Integer)

        Dim co2counter As Integer = 0
        status = 0
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Data_DHCP] " & "WHERE [Sensor_ID]= ? order by [Status] ", objConsulta)
        objComando.Parameters.AddWithValue("@Sensor_ID", sensorID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader
        co2counter = 0

        Do While (objReader.Read())

            If Datum.ToShortDateString = CDate(objReader.GetValue(3).ToString()).ToShortDateString Then

                If hour = CDate(objReader.GetValue(3).ToString()).Hour Then
                    status = CInt(objReader.GetValue(2).ToString())
                    co2counter += 1
                End If

            End If

        Loop

        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Returns column 3 of the Sensor_Services row with the given ID as text, or "" when no row
    ''' matches.
    ''' </summary>
    Function Service_Status_Auslesen(ByVal ServiceID As String) As String

        Dim Status As String = ""
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_Services] " & "WHERE [ID]= ?", objConsulta)
        objComando.Parameters.AddWithValue("@ID", ServiceID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader


        Do While (objReader.Read())
            Status = objReader.GetValue(3).ToString()

        Loop

        objConsulta.Close()
        Return Status

    End Function

    ''' <summary>
    ''' Sensor_DHCP counterpart, returning column 3 or "".
    ''' </summary>
    Function DHCP_Status_Auslesen(ByVal ServiceID As String) As String

        Dim Status As String = ""
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT *  FROM [Sensor_DHCP] " & "WHERE [ID]= ?", objConsulta)
        objComando.Parameters.AddWithValue("@ID", ServiceID)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader


        Do While (objReader.Read())
            Status = objReader.GetValue(3).ToString()

        Loop

        objConsulta.Close()
        Return Status

    End Function

    ''' <summary>
    ''' Stores a status message in Alarm of one Sensor_Services row; Nothing is stored as "", and
    ''' the Alarm and ID parameters are added in placeholder order.
    ''' </summary>
    Sub Service_Status_Update(ByVal ServiceID As String, ByVal Status_Meldung As String)

        Dim statement As String = "UPDATE [Sensor_Services] SET "
        Dim Crypt As New CL_crypt
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Alarm]= ?"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Alarm", If(Status_Meldung, ""))
        objComando.Parameters.AddWithValue("@ID", ServiceID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Sets Interval of one Sensor_Services row, the value read back by
    ''' Get_Update_Interval_services and Get_Longest_Update_Interval_service.
    ''' </summary>
    Sub Interval_Update_Service(ByVal SensorID As String, ByVal Interval As Integer)

        Dim statement As String = "UPDATE [Sensor_Services] SET "
        Dim Crypt As New CL_crypt
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        ' The integer goes straight into the SQL as an unquoted number, e.g. 60 gives [Interval]=
        ' 60.
        statement += "[Interval]= " & Interval

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Sensor_DHCP counterpart of Service_Status_Update.
    ''' </summary>
    Sub DHCP_Status_Update(ByVal ServiceID As String, ByVal Status_Meldung As String)

        Dim statement As String = "UPDATE [Sensor_DHCP] SET "
        Dim Crypt As New CL_crypt
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Alarm]= ?"

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Alarm", If(Status_Meldung, ""))
        objComando.Parameters.AddWithValue("@ID", ServiceID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Sensor_DHCP counterpart of Interval_Update_Service.
    ''' </summary>
    Sub Interval_Update_DHCP(ByVal SensorID As String, ByVal Interval As Integer)

        Dim statement As String = "UPDATE [Sensor_DHCP] SET "
        Dim Crypt As New CL_crypt
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Interval]= " & Interval

        statement += " WHERE [ID]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Returns Interval of one Sensor_DHCP row, or 300 when no row matches or the field is empty (a
    ''' DBNull turns into "" through ToString). Example: a stored 60 gives 60, an empty field gives
    ''' 300.
    ''' </summary>
    Function Get_Update_Interval_dhcp(ByVal sensor_id As Integer) As Integer
        Dim Update_Interval As Integer = 300
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT [Interval]  FROM [Sensor_DHCP] " & "WHERE [ID]= " & sensor_id & "", objConsulta)


        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                Update_Interval = CInt(objReader.GetValue(0).ToString())
            End If


        Loop

        objConsulta.Close()
        Return Update_Interval

    End Function

    ''' <summary>
    ''' Sensor_Services counterpart with the same default of 300.
    ''' </summary>
    Function Get_Update_Interval_services(ByVal sensor_id As Integer) As Integer
        Dim Update_Interval As Integer = 300

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT [Interval]  FROM [Sensor_Services] " & "WHERE [ID]= " & sensor_id & "", objConsulta)


        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                Update_Interval = CInt(objReader.GetValue(0).ToString())
            End If


        Loop

        objConsulta.Close()
        Return Update_Interval

    End Function

    ''' <summary>
    ''' Adds one recipient row for a sensor ID to MailTo_DHCP; service recipients go to
    ''' MailTo_Service, as export and import use them.
    ''' </summary>
    Sub Mail_To_Add_DHCP(ByVal SensorID As Integer, ByVal MailTo As String)

        ' Nothing stops duplicates: adding the same address twice gives two rows, which
        ' Get_All_Mail_To_DHCP lists twice and Mail_To_Delete_DHCP removes together.
        Dim statement As String = "INSERT INTO [MailTo_DHCP] "

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        ' SensorID is written as a double-quoted literal, while the address is bound as the only
        ' parameter.
        statement += "([SensorID],[To]) VALUES (""" & SensorID & """,?)"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@To", If(MailTo, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()


    End Sub

    ''' <summary>
    ''' Removes every MailTo_DHCP row with this sensor ID and exactly this address; other addresses
    ''' of the sensor remain.
    ''' </summary>
    Sub Mail_To_Delete_DHCP(ByVal SensorID As String, ByVal MailTo As String)

        Dim statement As String = "Delete * From MailTo_DHCP "

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "WHERE [SensorID]= ? AND [To]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)
        objComando.Parameters.AddWithValue("@To", If(MailTo, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()


    End Sub

    ''' <summary>
    ''' Clears all 1000 slots of MailTo_DHCP, then copies column 2 of each matching row whose column
    ''' 0 is not empty into the next slot from 0; MailTo_Counter_DHCP ends with the number copied.
    ''' More than 1000 rows would exceed the array.
    ''' </summary>
    Sub Get_All_Mail_To_DHCP(ByVal sensor_id As Integer)

        For x = 0 To 999

            MailTo_DHCP(x) = ""

        Next


        Dim Counter As Integer = 0
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        Dim objComando As OleDbCommand = New OleDbCommand("SELECT * FROM [MailTo_DHCP] " & "WHERE [SensorID]= " & sensor_id & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                MailTo_DHCP(Counter) = objReader.GetValue(2).ToString()
                Counter += 1
            End If
        Loop

        objConsulta.Close()

        MailTo_Counter_DHCP = Counter


    End Sub

    ''' <summary>
    ''' Returns Mailsubject of one Sensor_DHCP row, or "" when no row matches or the field is empty.
    ''' </summary>
    Function Get_Mail_Subject_DHCP(ByVal sensor_id As Integer) As String
        Dim Mailsubject As String = ""

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT [Mailsubject]  FROM [Sensor_DHCP] " & "WHERE [ID]= " & sensor_id & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())

            If Not objReader.GetValue(0).ToString = "" Then
                Mailsubject = objReader.GetValue(0).ToString()

            End If
        Loop
        objConsulta.Close()
        Return Mailsubject

    End Function

    ''' <summary>
    ''' Returns Mailbody of one Sensor_DHCP row, or "" when no row matches or the field is empty.
    ''' </summary>
    Function Get_Mail_Body_DHCP(ByVal sensor_id As Integer) As String
        Dim Mailbody As String = ""

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT [Mailbody]  FROM [Sensor_DHCP] " & "WHERE [ID]= " & sensor_id & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                Mailbody = objReader.GetValue(0).ToString()

            End If
        Loop
        objConsulta.Close()
        Return Mailbody

    End Function
    ''' <summary>
    ''' Writes Mailsubject for one Sensor_DHCP row; the ID is concatenated as an integer and the
    ''' text is bound as a parameter, with Nothing stored as "".
    ''' </summary>
    Sub Update_Mail_Subject_DHCP(ByVal SensorID As Integer, ByVal Mailsubject As String)

        Dim statement As String = "UPDATE [Sensor_DHCP] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Mailsubject]= ?"

        statement += " WHERE [ID]= " & SensorID

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Mailsubject", If(Mailsubject, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Writes the text passed as Mailsubject into the Mailbody column of the Sensor_DHCP row, read
    ''' back by Get_Mail_Body_DHCP.
    ''' </summary>
    Sub Update_Mail_Body_DHCP(ByVal SensorID As Integer, ByVal Mailsubject As String)

        Dim statement As String = "UPDATE [Sensor_DHCP] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Mailbody]= ?"

        statement += " WHERE [ID]= " & SensorID

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Mailbody", If(Mailsubject, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()

    End Sub

    ''' <summary>
    ''' Service counterpart of Mail_To_Add_DHCP; duplicate addresses are stored as separate rows.
    ''' </summary>
    Sub Mail_To_Add_Service(ByVal SensorID As Integer, ByVal MailTo As String)

        Dim statement As String = "INSERT INTO [MailTo_Service] "

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "([SensorID],[To]) VALUES (""" & SensorID & """,?)"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@To", If(MailTo, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()


    End Sub

    ''' <summary>
    ''' Removes every MailTo_Service row with this sensor ID and exactly this address.
    ''' </summary>
    Sub Mail_To_Delete_Service(ByVal SensorID As String, ByVal MailTo As String)

        Dim statement As String = "Delete * From MailTo_Service "

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "WHERE [SensorID]= ? AND [To]= ?"

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@ID", SensorID)
        objComando.Parameters.AddWithValue("@To", If(MailTo, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()


    End Sub

    ''' <summary>
    ''' Service counterpart of Get_All_Mail_To_DHCP: clears 1000 slots, copies column 2 of each
    ''' matching row with a non-empty column 0, and sets MailTo_Counter_Service.
    ''' </summary>
    Sub Get_All_Mail_To_Service(ByVal sensor_id As Integer)

        For x = 0 To 999

            MailTo_Service(x) = ""

        Next

        Dim Counter As Integer = 0
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        Dim objComando As OleDbCommand = New OleDbCommand("SELECT * FROM [MailTo_Service] " & "WHERE [SensorID]= " & sensor_id & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                MailTo_Service(Counter) = objReader.GetValue(2).ToString()
                Counter += 1
            End If


        Loop

        objConsulta.Close()
        MailTo_Counter_Service = Counter

    End Sub

    ''' <summary>
    ''' Returns Mailsubject of one Sensor_Services row, or "" when missing or empty.
    ''' </summary>
    Function Get_Mail_Subject_Service(ByVal sensor_id As Integer) As String
        Dim Mailsubject As String = ""

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT [Mailsubject]  FROM [Sensor_Services] " & "WHERE [ID]= " & sensor_id & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                Mailsubject = objReader.GetValue(0).ToString()

            End If
        Loop
        objConsulta.Close()
        Return Mailsubject

    End Function

    ''' <summary>
    ''' Returns Mailbody of one Sensor_Services row, or "" when missing or empty.
    ''' </summary>
    Function Get_Mail_Body_Service(ByVal sensor_id As Integer) As String
        Dim Mailbody As String = ""

        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT [Mailbody]  FROM [Sensor_Services] " & "WHERE [ID]= " & sensor_id & "", objConsulta)

        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                Mailbody = objReader.GetValue(0).ToString()

            End If
        Loop
        objConsulta.Close()
        Return Mailbody

    End Function

    ''' <summary>
    ''' Writes Mailsubject for one Sensor_Services row; a Nothing text is stored as "".
    ''' </summary>
    Sub Update_Mail_Subject_Service(ByVal SensorID As Integer, ByVal Mailsubject As String)

        Dim statement As String = "UPDATE [Sensor_Services] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Mailsubject]= ?"

        statement += " WHERE [ID]= " & SensorID

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Mailsubject", If(Mailsubject, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()


    End Sub
    ''' <summary>
    ''' Writes the text passed as Mailsubject into Mailbody of one Sensor_Services row.
    ''' </summary>
    Sub Update_Mail_Body_Service(ByVal SensorID As Integer, ByVal Mailsubject As String)

        Dim statement As String = "UPDATE [Sensor_Services] SET "
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        statement += "[Mailbody]= ?"

        statement += " WHERE [ID]= " & SensorID

        Dim objComando As OleDbCommand = New OleDbCommand(statement, objConsulta)
        objComando.Parameters.AddWithValue("@Mailbody", If(Mailsubject, ""))

        objConsulta.Open()
        objComando.ExecuteNonQuery()
        objConsulta.Close()


    End Sub

    ''' <summary>
    ''' Returns the largest Interval across all Sensor_Services rows, skipping empty fields.
    ''' Example: values 60, empty and 300 give 300. The comparison uses CDbl but the stored value
    ''' uses CInt, which rounds halves to even, so 90.5 is kept as 90.
    ''' </summary>
    Function Get_Longest_Update_Interval_service() As Integer

        Dim longest_Interval As Integer = 0
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT [Interval]  FROM [Sensor_Services]", objConsulta)


        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                If Not objReader.GetValue(0).ToString = "" Then
                    If CDbl(objReader.GetValue(0).ToString()) > longest_Interval Then
                        longest_Interval = CInt(objReader.GetValue(0).ToString())
                    End If
                End If
            End If

        Loop
        objConsulta.Close()

        ' No rows, only empty fields or a maximum of 0 or less all fall back to 120, unlike the
        ' per-sensor default of 300.
        If longest_Interval = 0 Then
            longest_Interval = 120
        End If

        Return longest_Interval

    End Function

    ''' <summary>
    ''' Sensor_DHCP counterpart: the largest non-empty Interval, or 120 when that maximum is not
    ''' above 0.
    ''' </summary>
    Function Get_Longest_Update_Interval_dhcp() As Integer

        Dim longest_Interval As Integer = 0
        Dim objConsulta As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim objComando As OleDbCommand = New OleDbCommand("SELECT [Interval]  FROM [Sensor_DHCP]", objConsulta)


        Dim objReader As OleDbDataReader
        objConsulta.Open()
        objReader = objComando.ExecuteReader

        Do While (objReader.Read())
            If Not objReader.GetValue(0).ToString = "" Then
                If Not objReader.GetValue(0).ToString = "" Then
                    If CDbl(objReader.GetValue(0).ToString()) > longest_Interval Then
                        longest_Interval = CInt(objReader.GetValue(0).ToString())
                    End If
                End If
            End If
        Loop
        objConsulta.Close()

        If longest_Interval = 0 Then
            longest_Interval = 120
        End If


        Return longest_Interval

    End Function
End Class
