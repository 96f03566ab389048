' Copies monitoring configuration from a source Access database, whose path is held in
' locPathAndName2, into a set of per-sensor Access files opened by bare names such as datacpu,
' dataping or data1. CLEAR_Import empties the target tables first. Each export_* method then reads
' one source table row by row and hands the columns to a matching Export_*2 method, which inserts
' one row into its target file. Import_MailTo_Sensor runs after the exports: through
' SensorID_for_Import and Import_Sensor_MailTo2 it attaches recipient addresses to the sensors
' just inserted. Every statement goes through GetConnection and opens and closes its own
' connection, so the only state shared between calls is locPathAndName2 and the rows already
' written to the target files.
Imports System.Data
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.IO
''' <summary>
''' No connection or reader is kept between calls, so each public method can run on its own. Every
''' Export_*2 call is a plain INSERT, so running an export twice without CLEAR_Import in between
''' writes each sensor a second time with the same Import value.
''' </summary>
Public Class CL_DB_Import
    ''' <summary>
    ''' Path of the source database read by every export_* method and by Import_MailTo_Sensor, so it
    ''' must be set before any of them runs. When it is Nothing, the FileInfo constructor throws
    ''' ArgumentNullException before any connection is built. A relative path is resolved against
    ''' the process's current directory.
    ''' </summary>
    Public locPathAndName2 As String
    ''' <summary>
    ''' Builds, but does not open, a Jet 4.0 OLE DB connection; callers open and close it around
    ''' each statement. Only Data Source varies between calls. It takes FileInfo.FullName, so a bare
    ''' name such as datacpu becomes that exact name in the current working directory, with no
    ''' extension added. A file that does not exist fails only later, when Open is called.
    ''' </summary>
    Private Function GetConnection(ByVal AccessDatabaseName As System.IO.FileInfo) As System.Data.OleDb.OleDbConnection
        'Connectionstring aufbauen
        Dim connstr As String = "Jet OLEDB:Global Partial Bulk Ops=2;"
        connstr += "Jet OLEDB:Registry Path=;"
        connstr += "Jet OLEDB:Database Locking Mode=1;"
        connstr += "Jet OLEDB:Database Password=<DB_PASSWORD>;"
        connstr += "Data Source=" & AccessDatabaseName.FullName & ";Password=;"
        connstr += "Jet OLEDB:Engine Type=5;"
        connstr += "Jet OLEDB:Global Bulk Transactions=1;"
        connstr += "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        connstr += "Jet OLEDB:System database=;"
        connstr += "Jet OLEDB:SFP=False;"
        connstr += "Extended Properties=;"
        ' Share Deny None opens the file without denying other processes read or write access, so
        ' another program can hold the same database open while this class deletes and inserts.
        connstr += "Mode=Share Deny None;"
        connstr += "Jet OLEDB:New Database Password=;"
        connstr += "Jet OLEDB:Create System Database=False;"
        connstr += "Jet OLEDB:Compact Without Replica Repair=False;"
        connstr += "User ID=Admin;"
        connstr += "Jet OLEDB:Encrypt Database=False"

        'Connection objekt erzeugen
        Return New System.Data.OleDb.OleDbConnection(connstr)
    End Function
    ''' <summary>
    ''' Appends one positional parameter. OleDb binds ? placeholders strictly in the order the
    ''' parameters are added, so the name passed here has no effect, and each caller must add its
    ''' values in the same order as its column list. A Nothing value is sent as an empty string, not
    ''' as a database null.
    ''' </summary>
    Private Sub AddParam(db_command As OleDbCommand, value As String)
        'Wert als Parameter anhängen
        db_command.Parameters.AddWithValue("?", If(value, ""))
    End Sub
    ''' <summary>
    ''' Runs one DELETE per table, each with its own Open, ExecuteNonQuery and Close on the
    ''' connection for the current file. The connection object is replaced only when the method
    ''' moves on to the next file. The deletes share no transaction: if one throws, for example
    ''' because a file or table is missing, the exception leaves this method, the tables already
    ''' emptied stay empty, and the remaining ones keep their rows.
    ''' </summary>
    Public Sub CLEAR_Import()
        'Vor Import ALLE Daten bis auf Stammdaten löschen
        Dim DB_datei As String = ""
        Dim clearstemm As String = ""
        Dim db_command As OleDbCommand
        ' data1 holds the shared tables: recipients, SMTP settings, and the per-type mail body and
        ' subject texts. export_sensor_mailto, export_sensor_Smtp, export_mailbody and
        ' export_mailsubject refill them later.
        DB_datei = "data1"

        ' DELETE * FROM is the Jet SQL form of an unconditional delete, so every row of the table
        ' is removed. The table definition stays in place.
        clearstemm = "DELETE * FROM [MailTo] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        db_command = New OleDbCommand(clearstemm, db_connection)
        ' Closing after each statement releases the file between deletes. The same OleDbConnection
        ' object can be opened again after Close, which the next blocks rely on.
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Smtp] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Mail_Body] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Mail_Subject] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()


        ' From here on, each sensor file is handled the same way: its sensor table first, then its
        ' Data table. The sensor table is refilled by the matching Export_*2 method. No method in
        ' this class writes the Data tables back, so after an import they stay empty.
        DB_datei = "databackup"
        ' The data1 connection is already closed at this point, so replacing the variable leaves
        ' nothing open behind it.
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_Backup] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()


        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        ' The CPU sensors live in their own file, with Sensor_CPU refilled by Export_sensor_cpu2
        ' and Data only cleared.
        DB_datei = "datacpu"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_CPU] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        ' The event file's sensor table is named Sensor_Events, which is the table
        ' export_sensor_events reads and Export_sensor_events2 writes.
        DB_datei = "dataevent"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_Events] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()


        ' The free-space sensors sit in datahdd under the table name Sensor_Free_Space, matching
        ' the key hdd used by SensorID_for_Import.
        DB_datei = "datahdd"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_Free_Space] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        DB_datei = "datanetwork"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_Network] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        DB_datei = "dataping"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_Ping] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        ' dataservices holds its own Sensor_Services table. It is a different table from the
        ' Sensor_Services in datadhcp, which is cleared further down.
        DB_datei = "dataservices"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_Services] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        DB_datei = "datasmart"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_Smart] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        DB_datei = "datasnmp"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_SNMP] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        ' datadhcp carries two sensor kinds, each with its own data and recipient tables:
        ' Sensor_DHCP with Data_DHCP and MailTo_DHCP, and Sensor_Services with DATA_Service and
        ' MailTo_Service. Export_sensor_dhcp2 and Export_sensor_dhcp_service2 write the two sensor
        ' tables here. Export_sensor_services2 writes the Sensor_Services in dataservices instead.
        DB_datei = "datadhcp"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor_DHCP] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data_DHCP] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Sensor_Services] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [DATA_Service] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        ' The recipients of the DHCP and DHCP service sensors go with them.
        For Each clearstemm In {"DELETE * FROM [MailTo_DHCP] ", "DELETE * FROM [MailTo_Service] "}
            ' The loop reuses clearstemm as its control variable. It keeps the datadhcp connection
            ' still current from above, so both recipient tables are emptied in that file.
            db_command = New OleDbCommand(clearstemm, db_connection)
            db_connection.Open()
            db_command.ExecuteNonQuery()
            db_connection.Close()
        Next

        ' datards differs from the other sensor files. Its sensor table is simply named Sensor,
        ' and it holds Data_Service and three Data_User tables in place of a single Data table.
        DB_datei = "datards"
        db_connection = GetConnection(New FileInfo(DB_datei))

        clearstemm = "DELETE * FROM [Sensor] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()


        clearstemm = "DELETE * FROM [Data_Service] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data_User] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data_User_Count] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        clearstemm = "DELETE * FROM [Data_User_Status] "
        db_command = New OleDbCommand(clearstemm, db_connection)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()

        ' The recipients of the sensors go with them.
        For Each DB_datei In {"databackup", "datacpu", "dataevent", "datahdd", "datanetwork", "dataping", "datards", "dataservices", "datasmart", "datasnmp"}
            ' Covers ten files. datadhcp is left out because its recipients sit in MailTo_DHCP and
            ' MailTo_Service, cleared above, and data1's MailTo was cleared at the start. Each
            ' pass builds a new connection for the file named by the loop variable, which reuses
            ' DB_datei.
            db_connection = GetConnection(New FileInfo(DB_datei))
            db_command = New OleDbCommand("DELETE * FROM [MailTo] ", db_connection)
            db_connection.Open()
            db_command.ExecuteNonQuery()
            db_connection.Close()
        Next

    End Sub
    ''' <summary>
    ''' Reads MailTo_Sensor from the source database. For each row it finds the local sensor created
    ''' from the exported one and writes the recipient into that sensor's file. The source
    ''' connection and its reader stay open for the whole loop, while each lookup and each insert
    ''' opens and closes its own connection to a per-sensor file. Column 0 of the source rows is
    ''' never read.
    ''' </summary>
    Public Sub Import_MailTo_Sensor()
        Dim newex As Boolean = False
        Dim DB_datei As String = ""
        Dim SensorID As Integer = 0
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(locPathAndName2))
        db_connection.Close()

        ' The full row is read by position, so the source table's column order decides which value
        ' is taken as the key, the exported ID and the address.
        Dim db_command As New OleDbCommand("SELECT *  FROM [MailTo_Sensor] ", db_connection)
        db_connection.Open()
        Dim db_datareader_update As OleDbDataReader
        db_datareader_update = db_command.ExecuteReader()
        ' Each row is handled on its own, with no transaction around the loop. If a lookup or
        ' insert throws, the recipients already written stay, and the rows after it are not
        ' processed. One such case: CInt cannot turn the text of the ID column into a number
        ' because it is empty, null or not numeric (DBNull prints as an empty string).
        While db_datareader_update.Read
            ' The file name is data plus the key: cpu gives datacpu, hdd gives datahdd and rds
            ' gives datards. The key dhcp already yields datadhcp, while dhcp_service would yield
            ' datadhcp_service, a file no method here writes. The next two lines therefore force
            ' both DHCP keys to datadhcp, where their tables sit side by side.
            DB_datei = "data" + db_datareader_update.GetValue(1).ToString
            If db_datareader_update.GetValue(1).ToString = "dhcp" Then DB_datei = "datadhcp"
            If db_datareader_update.GetValue(1).ToString = "dhcp_service" Then DB_datei = "datadhcp"
            ' SensorID_for_Import returns -1 when the local sensor file has no row whose Import
            ' equals the exported SensorID (column 2). This lookup therefore finds rows only after
            ' the export_* methods have filled the local sensor tables.
            SensorID = SensorID_for_Import(DB_datei, db_datareader_update.GetValue(1).ToString, CInt(db_datareader_update.GetValue(2).ToString))
            ' Example: a row with key dhcp_service and exported ID 12 looks for Import = 12 in
            ' Sensor_Services of datadhcp. If that search finds ID 3, the else branch writes
            ' SensorID 3 with the address into MailTo_Service of datadhcp. With no match, the row
            ' is dropped and nothing is written.
            If SensorID = -1 Then
                'kein datensatz bei import da, Daten nicht importieren
            Else
                ' Column 3 of MailTo_Sensor is written as the recipient address. The SensorID
                ' stored with it is the ID of the local sensor found.
                Import_Sensor_MailTo2(DB_datei, db_datareader_update.GetValue(1).ToString, SensorID, db_datareader_update.GetValue(3).ToString)
            End If
        End While
        ' Closing the connection also closes the reader still attached to it.
        db_connection.Close()

    End Sub
    ''' <summary>
    ''' Looks up the sensor key in the file named by DB_datei. A match returns the [ID] of the local
    ''' sensor whose Import equals the number passed in, and no match returns -1. A key not listed
    ''' below leaves the SQL text empty, and ExecuteReader then throws.
    ''' </summary>
    Public Function SensorID_for_Import(DB_datei As String, sensor As String, ImportSensorID As Integer) As Integer
        'Funktion prüft ob der Datensatz bereits in Sensor vorhanden ist, wenn ja wird die SensorID zurückgegeben und anschleißend bei tblMailTo als SensorID eingetragen
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader
        ' The parameter names a file, not a table. The table is chosen from the sensor key below.
        Dim DB_Tabelle As String = DB_datei
        Dim strKopfSATZ As String = ""
        Dim SplitPos As Integer = 0
        ' Stays -1 unless the query returns at least one row.
        Dim SensorID As Integer = -1
        ' ImportSensorID is an Integer, so joining it into the SQL text adds only digits and an
        ' optional minus sign. The key chooses the table only; the file comes from DB_datei, so
        ' the caller must pass the file that holds that table. The keys services and dhcp_service
        ' both query Sensor_Services and differ only in the file passed.
        If sensor = "backup" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_Backup]  WHERE [Import]= " & ImportSensorID & ""
        If sensor = "cpu" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_CPU] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "event" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_Events] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "hdd" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_Free_Space] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "network" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_Network] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "ping" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_Ping] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "services" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_Services] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "smart" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_Smart] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "snmp" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_SNMP] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "dhcp" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_DHCP] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "dhcp_service" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor_Services] WHERE [Import]= " & ImportSensorID & ""
        If sensor = "rds" Then strKopfSATZ = "SELECT [ID]  FROM [Sensor] WHERE [Import]= " & ImportSensorID & ""
        ' A file that cannot be found makes Open throw an OleDbException, which reaches the caller
        ' and ends Import_MailTo_Sensor's loop.
        db_connection1 = GetConnection(New FileInfo(DB_Tabelle))
        db_command1 = New OleDbCommand(strKopfSATZ, db_connection1)
        db_connection1.Open()
        db_datareader1 = db_command1.ExecuteReader()
        ' When several local sensors share the same Import value, for example after an export has
        ' run twice, the loop overwrites SensorID on each row and returns the ID of the last row
        ' read.
        While db_datareader1.Read
            ' [ID] is read as text and converted back to Integer implicitly when it is assigned.
            SensorID = db_datareader1.GetValue(0).ToString
        End While
        db_connection1.Close()
        Return SensorID
    End Function
    ''' <summary>
    ''' Copies every Sensor_Backup row of the source into databackup, with one insert and one
    ''' connection per row. Columns 1 to 7 are passed by position, so the source column order must
    ''' match the parameter order of Export_sensor_backup2. Column 0 is not copied. The seventh
    ''' value lands in [Import], where Import_MailTo_Sensor later looks up exported sensor IDs.
    ''' </summary>
    Public Sub export_sensor_backup()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_Backup] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            ' The seventh argument goes to a parameter typed Integer, so its text is converted on
            ' the call. For example, "12" becomes 12, while an empty or non-numeric value throws
            ' InvalidCastException and stops the copy at that row.
            Export_sensor_backup2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' The source table is Sensor_RDS, but Export_sensor_rds2 writes the rows into a table named
    ''' Sensor in datards. Seven columns, 1 to 7, are copied by position, the last one into
    ''' [Import].
    ''' </summary>
    Public Sub export_sensor_rds()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_RDS] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_rds2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Copies the per-type mail body texts into Mail_Body of data1. The eleven columns 1 to 11 are
    ''' taken in the order backup, cpu, dhcp, event, hdd, network, ping, rds, services, snmp, smart,
    ''' which is the parameter order of Export_sensor_dhcp_mailbody2. A reordered source table would
    ''' put texts under the wrong sensor type.
    ''' </summary>
    Public Sub export_mailbody()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Mail_Body] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_dhcp_mailbody2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString, db_datareader1.GetValue(9).ToString, db_datareader1.GetValue(10).ToString, db_datareader1.GetValue(11).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Same pattern as export_mailbody, for the subject texts. The eleven source columns are passed
    ''' by position and written to Mail_Subject in data1 through Export_sensor_dhcp_mailsubject2.
    ''' </summary>
    Public Sub export_mailsubject()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Mail_Subject] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_dhcp_mailsubject2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString, db_datareader1.GetValue(9).ToString, db_datareader1.GetValue(10).ToString, db_datareader1.GetValue(11).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Copies eight columns of Sensor_DHCP into datadhcp. Here the last value reaches a String
    ''' parameter, so it is passed on without the Integer conversion the other sensor exports apply.
    ''' </summary>
    Public Sub export_sensor_dhcp()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_DHCP] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_dhcp2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Reads Sensor_DHCP_Service, but the rows go to Sensor_Services in datadhcp. That is the table
    ''' SensorID_for_Import searches for the key dhcp_service.
    ''' </summary>
    Public Sub export_sensor_dhcp_service()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_DHCP_Service] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_dhcp_service2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' The CPU rows have six copied columns, 1 to 6. They carry no Mail column, so the sixth value
    ''' is the one converted to Integer for [Import].
    ''' </summary>
    Public Sub export_sensor_cpu()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_CPU] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_cpu2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' The event rows carry sixteen copied columns. Columns 1 to 9 are the event filter settings,
    ''' followed by the common sensor fields and [Import] last.
    ''' </summary>
    Public Sub export_sensor_events()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_Events] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_events2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString, db_datareader1.GetValue(9).ToString, db_datareader1.GetValue(10).ToString, db_datareader1.GetValue(11).ToString, db_datareader1.GetValue(12).ToString, db_datareader1.GetValue(13).ToString, db_datareader1.GetValue(14).ToString, db_datareader1.GetValue(15).ToString, db_datareader1.GetValue(16).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Twelve columns are copied into Sensor_Free_Space of datahdd. The five volume settings come
    ''' first, and the twelfth value is taken as [Import].
    ''' </summary>
    Public Sub export_sensor_hdd()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_Free_Space] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_hdd2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString, db_datareader1.GetValue(9).ToString, db_datareader1.GetValue(10).ToString, db_datareader1.GetValue(11).ToString, db_datareader1.GetValue(12).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Nine columns are copied: the adapter's MAC and name, then the common sensor fields, with
    ''' [Import] as the ninth.
    ''' </summary>
    Public Sub export_sensor_network()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_Network] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_network2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString, db_datareader1.GetValue(9).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Eight columns are copied into Sensor_Ping of dataping. The IP comes first, and the eighth
    ''' value is taken as [Import].
    ''' </summary>
    Public Sub export_sensor_ping()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_ping] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_ping2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Nine columns go to the Sensor_Services table of dataservices. This is not the same-named
    ''' table in datadhcp.
    ''' </summary>
    Public Sub export_sensor_Services()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_Services] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_services2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString, db_datareader1.GetValue(9).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Nine columns are copied: model and serial number, then the common sensor fields, with
    ''' [Import] as the ninth.
    ''' </summary>
    Public Sub export_sensor_Smart()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_Smart] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_smart2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString, db_datareader1.GetValue(9).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' The SNMP rows are the widest, with nineteen copied columns, 1 to 19. The nineteenth value
    ''' must convert to Integer for [Import].
    ''' </summary>
    Public Sub export_sensor_snmp()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Sensor_SNMP] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_snmp2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString, db_datareader1.GetValue(9).ToString, db_datareader1.GetValue(10).ToString, db_datareader1.GetValue(11).ToString, db_datareader1.GetValue(12).ToString, db_datareader1.GetValue(13).ToString, db_datareader1.GetValue(14).ToString, db_datareader1.GetValue(15).ToString, db_datareader1.GetValue(16).ToString, db_datareader1.GetValue(17).ToString, db_datareader1.GetValue(18).ToString, db_datareader1.GetValue(19).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Copies the SMTP settings into Smtp of data1, eight columns with no [Import] value. These
    ''' rows belong to no sensor, and Import_MailTo_Sensor never refers to them.
    ''' </summary>
    Public Sub export_sensor_Smtp()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [Smtp] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_smtp2(db_datareader1.GetValue(1).ToString, db_datareader1.GetValue(2).ToString, db_datareader1.GetValue(3).ToString, db_datareader1.GetValue(4).ToString, db_datareader1.GetValue(5).ToString, db_datareader1.GetValue(6).ToString, db_datareader1.GetValue(7).ToString, db_datareader1.GetValue(8).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Only column 1 is copied, into the MailTo table of data1. The per-sensor MailTo tables are
    ''' filled by Import_MailTo_Sensor, not here.
    ''' </summary>
    Public Sub export_sensor_mailto()
        Dim newex As Boolean = False
        Dim db_connection1 As OleDbConnection
        Dim db_command1 As OleDbCommand
        Dim db_datareader1 As OleDbDataReader


        db_connection1 = GetConnection(New FileInfo(locPathAndName2))

        db_command1 = New OleDbCommand("SELECT *  FROM [MailTo] ", db_connection1)
        db_connection1.Open()


        db_datareader1 = db_command1.ExecuteReader()

        While db_datareader1.Read
            Export_sensor_mailto2(db_datareader1.GetValue(1).ToString)
        End While

        db_connection1.Close()

    End Sub
    ''' <summary>
    ''' Inserts one Sensor_Backup row into databackup. The seven placeholders are bound in the order
    ''' of the AddParam calls, so adding or moving a column means changing the column list, the
    ''' placeholder count and the AddParam order together. Import arrives as Integer, and CStr turns
    ''' it back into text for the parameter.
    ''' </summary>
    Public Sub Export_sensor_backup2(Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "databackup"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_Backup] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Inserts a Sensor_CPU row into datacpu. It has six placeholders and no [Mail] column, unlike
    ''' most other sensor tables.
    ''' </summary>
    Public Sub Export_sensor_cpu2(Aktiv As String, Alarm As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "datacpu"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_CPU] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Aktiv],[Alarm],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Event1 and Error1 fill the [Event] and [Error] columns. The placeholder position, not the
    ''' parameter name, decides which column receives each value, and sixteen values are bound in
    ''' all.
    ''' </summary>
    Public Sub Export_sensor_events2(Event1 As String, Error1 As String, Critical As String, Warning As String, Information As String, Source As String, AllSource As String, EventID As String, AllEventID As String, Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "dataevent"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_Events] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Event],[Error],[Critical],[Warning],[Information],[Source],[AllSource],[EventID],[AllEventID],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Event1)
        AddParam(db_command, Error1)
        AddParam(db_command, Critical)
        AddParam(db_command, Warning)
        AddParam(db_command, Information)
        AddParam(db_command, Source)
        AddParam(db_command, AllSource)
        AddParam(db_command, EventID)
        AddParam(db_command, AllEventID)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Writes to Sensor_Free_Space in datahdd. moreless fills [More_Less] and value_space fills
    ''' [Value_Space], by position among twelve placeholders.
    ''' </summary>
    Public Sub Export_sensor_hdd2(volume As String, description As String, moreless As String, value_space As String, unit As String, Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "datahdd"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_Free_Space] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Volume],[Description],[More_Less],[Value_Space],[Unit],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, volume)
        AddParam(db_command, description)
        AddParam(db_command, moreless)
        AddParam(db_command, value_space)
        AddParam(db_command, unit)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Inserts a Sensor_Network row into datanetwork. mac and networkadapter fill the first two of
    ''' nine placeholders.
    ''' </summary>
    Public Sub Export_sensor_network2(mac As String, networkadapter As String, Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "datanetwork"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_Network] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([MAC],[Networkadapter],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, mac)
        AddParam(db_command, networkadapter)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Inserts a Sensor_Ping row into dataping, with the IP first and eight placeholders in all.
    ''' </summary>
    Public Sub Export_sensor_ping2(ip As String, Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "dataping"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_Ping] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([IP],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, ip)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Inserts into the Sensor_Services table of dataservices. That is the table
    ''' SensorID_for_Import searches for the key services.
    ''' </summary>
    Public Sub Export_sensor_services2(Service As String, Service_Public_Name As String, Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "dataservices"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_Services] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Service],[Service_Public_Name],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Service)
        AddParam(db_command, Service_Public_Name)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Inserts a Sensor_Smart row into datasmart. Model and Seriennummer come first, and nine
    ''' placeholders are bound in all.
    ''' </summary>
    Public Sub Export_sensor_smart2(Model As String, Seriennummer As String, Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "datasmart"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_Smart] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Model],[Seriennummer],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Model)
        AddParam(db_command, Seriennummer)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Nineteen placeholders are bound in order. The parameter Comparsision fills [Comparision],
    ''' and Activ and Status fill [Activ] and [Status]. Only their position in the AddParam sequence
    ''' links each value to its column.
    ''' </summary>
    Public Sub Export_sensor_snmp2(IP As String, Port As String, Community As String, Version As String, OID As String, Description As String, Comparsision As String, Alarm As String, User As String, Auth As String, Privacy As String, Protocol As String, Activ As String, Status As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "datasnmp"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_SNMP] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([IP],[Port],[Community],[Version],[OID],[Description],[Comparision],[Alarm],[User],[Auth],[Privacy],[Protocol],[Activ],[Status],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, IP)
        AddParam(db_command, Port)
        AddParam(db_command, Community)
        AddParam(db_command, Version)
        AddParam(db_command, OID)
        AddParam(db_command, Description)
        AddParam(db_command, Comparsision)
        AddParam(db_command, Alarm)
        AddParam(db_command, User)
        AddParam(db_command, Auth)
        AddParam(db_command, Privacy)
        AddParam(db_command, Protocol)
        AddParam(db_command, Activ)
        AddParam(db_command, Status)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Adds one address to the MailTo table of data1. This is the general recipient list, separate
    ''' from the per-sensor MailTo tables that carry a SensorID.
    ''' </summary>
    Public Sub Export_sensor_mailto2(Mail As String)
        Dim DB_datei As String = "data1"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [MailTo] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Mail]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Mail)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Stores the SMTP settings in Smtp of data1 as text exactly as read from the source, port and
    ''' the SSL and TLS flags included. No value is converted or checked here.
    ''' </summary>
    Public Sub Export_sensor_smtp2(Server As String, Absender As String, Absender_Name As String, Benutzername As String, Kennwort As String, SSL As String, Port As String, TLS As String)
        Dim DB_datei As String = "data1"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Smtp] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Server],[Absender],[Absender_Name],[Benutzername],[Kennwort],[SSL],[Port],[TLS]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Server)
        AddParam(db_command, Absender)
        AddParam(db_command, Absender_Name)
        AddParam(db_command, Benutzername)
        AddParam(db_command, Kennwort)
        AddParam(db_command, SSL)
        AddParam(db_command, Port)
        AddParam(db_command, TLS)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' The RDS sensor is written to a table named Sensor in datards. SensorID_for_Import queries
    ''' that same table for the key rds.
    ''' </summary>
    Public Sub Export_sensor_rds2(Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "datards"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Import is a String here and goes to AddParam without CStr. A non-numeric source value is
    ''' therefore not rejected on the VB side and reaches Jet as text.
    ''' </summary>
    Public Sub Export_sensor_dhcp2(Anzahl As String, Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As String)
        Dim DB_datei As String = "datadhcp"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_DHCP] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Anzahl],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Anzahl)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, Import)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Writes the DHCP service sensor into Sensor_Services of datadhcp. Service_aktiv fills
    ''' [Service_Aktiv], and eight values are bound in all.
    ''' </summary>
    Public Sub Export_sensor_dhcp_service2(Service_aktiv As String, Aktiv As String, Alarm As String, Mail As String, Interval As String, Mailsubject As String, Mailbody As String, Import As Integer)
        Dim DB_datei As String = "datadhcp"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Sensor_Services] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([Service_Aktiv],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, Service_aktiv)
        AddParam(db_command, Aktiv)
        AddParam(db_command, Alarm)
        AddParam(db_command, Mail)
        AddParam(db_command, Interval)
        AddParam(db_command, Mailsubject)
        AddParam(db_command, Mailbody)
        AddParam(db_command, CStr(Import))
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Inserts one Mail_Body row in data1 holding one text per sensor type. The eleven placeholders
    ''' follow the column order backup, cpu, dhcp, event, hdd, network, ping, rds, services, snmp,
    ''' smart.
    ''' </summary>
    Public Sub Export_sensor_dhcp_mailbody2(backup As String, cpu As String, dhcp As String, event1 As String, hdd As String, network As String, ping As String, rds As String, services As String, snmp As String, smart As String)
        Dim DB_datei As String = "data1"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Mail_Body] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([backup],[cpu],[dhcp],[event],[hdd],[network],[ping],[rds],[services],[snmp],[smart]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, backup)
        AddParam(db_command, cpu)
        AddParam(db_command, dhcp)
        AddParam(db_command, event1)
        AddParam(db_command, hdd)
        AddParam(db_command, network)
        AddParam(db_command, ping)
        AddParam(db_command, rds)
        AddParam(db_command, services)
        AddParam(db_command, snmp)
        AddParam(db_command, smart)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub
    ''' <summary>
    ''' Same layout as Export_sensor_dhcp_mailbody2, written to Mail_Subject in data1. Both tables
    ''' share the same eleven column names in the same order.
    ''' </summary>
    Public Sub Export_sensor_dhcp_mailsubject2(backup As String, cpu As String, dhcp As String, event1 As String, hdd As String, network As String, ping As String, rds As String, services As String, snmp As String, smart As String)
        Dim DB_datei As String = "data1"
        Dim db_command As OleDbCommand
        Dim strINSERTINTO As String = "INSERT INTO [Mail_Subject] "
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_datei))
        strINSERTINTO = strINSERTINTO & "([backup],[cpu],[dhcp],[event],[hdd],[network],[ping],[rds],[services],[snmp],[smart]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?,?,?,?,?,?,?,?,?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        AddParam(db_command, backup)
        AddParam(db_command, cpu)
        AddParam(db_command, dhcp)
        AddParam(db_command, event1)
        AddParam(db_command, hdd)
        AddParam(db_command, network)
        AddParam(db_command, ping)
        AddParam(db_command, rds)
        AddParam(db_command, services)
        AddParam(db_command, snmp)
        AddParam(db_command, smart)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub

    ''' <summary>
    ''' Writes one recipient for a local sensor into the file named by DB_datei. The sensor key
    ''' chooses the table: dhcp goes to MailTo_DHCP, dhcp_service to MailTo_Service, and every other
    ''' key to MailTo. The sensorID passed in is the local ID from SensorID_for_Import, not the
    ''' exported ID.
    ''' </summary>
    Public Sub Import_Sensor_MailTo2(DB_datei As String, sensor As String, sensorID As Integer, mail As String)
        'imports MailTo für jeden Sensor, siehe tblMailTo 
        Dim db_command As OleDbCommand
        Dim DB_Tabelle As String = DB_datei
        Dim strINSERTINTO As String = ""
        Dim SplitPos As Integer = 0
        ' The keys are compared exactly, so a differently cased key such as DHCP falls through to
        ' the general MailTo table.
        If sensor = "dhcp" Then
            strINSERTINTO = "INSERT INTO [MailTo_DHCP] "
            SplitPos = SplitPos + 1
        End If
        If sensor = "dhcp_service" Then
            strINSERTINTO = "INSERT INTO [MailTo_Service] "
            SplitPos = SplitPos + 1
        End If
        ' SplitPos counts the DHCP matches; zero means neither DHCP key matched.
        If SplitPos = 0 Then strINSERTINTO = "INSERT INTO [MailTo] "
        ' The caller decides the file. Import_MailTo_Sensor passes datadhcp for both DHCP keys, so
        ' MailTo_DHCP and MailTo_Service must exist there.
        Dim db_connection As OleDbConnection = GetConnection(New FileInfo(DB_Tabelle))
        strINSERTINTO = strINSERTINTO & "([SensorID],[To]) VALUES ("
        strINSERTINTO = strINSERTINTO & "?,?)"
        db_command = New OleDbCommand(strINSERTINTO, db_connection)
        ' The ID is bound as text first and the address second, matching the [SensorID],[To] order
        ' of the column list.
        AddParam(db_command, CStr(sensorID))
        AddParam(db_command, mail)
        db_connection.Open()
        db_command.ExecuteNonQuery()
        db_connection.Close()
    End Sub

End Class
