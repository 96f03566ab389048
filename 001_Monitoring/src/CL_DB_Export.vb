' Copies monitoring settings from several Access databases into one Access file named "export",
' one table at a time. Each lowercase export_sensor_*, export_mail_* and Export_MailTo_Sensor
' method reads every row of one source table and, for each row, calls the matching Export_*2
' method. That method inserts the row into the table of the same kind in the export file. Rows are
' copied by column position, the interval column is normalised through Interval_Export, and source
' column 0 is written to the Import column. The inserts only append rows, so CLEAR_EXPORT has to
' run first to empty the export tables, or repeated runs stack duplicate rows.
Imports System.Data.OleDb
Public Class CL_DB_Export
    ''' <summary>
    ''' Target file for every write in the class: CLEAR_EXPORT and all Export_*2 methods build their
    ''' connection from this name. It is passed to IO.FileInfo as a bare relative name, so it
    ''' resolves against the process's current directory and has no extension added.
    ''' </summary>
    Dim locPathAndName As String
    ''' <summary>
    ''' Fixes the target at "export"; no member changes it afterwards, so every instance writes to
    ''' the same file.
    ''' </summary>
    Public Sub New()
        locPathAndName = "export"
    End Sub
    ''' <summary>
    ''' Builds a Jet 4.0 OLE DB connection to the given file but leaves it closed; each caller opens
    ''' and closes it around its own command. FullName makes a relative name such as "datacpu"
    ''' absolute against the current directory at call time.
    ''' </summary>
    Private Function GetConnection(ByVal AccessDatabaseName As IO.FileInfo) As OleDbConnection
        Dim conString As String

        conString = "Jet OLEDB:Global Partial Bulk Ops=2;"
        conString &= "Jet OLEDB:Registry Path=;"
        ' Locking mode 1 asks Jet for row-level locking, so the per-row inserts below lock less
        ' than a whole page each.
        conString &= "Jet OLEDB:Database Locking Mode=1;"
        conString &= "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' The file path is taken verbatim, so a name containing a semicolon would split this key
        ' and break the string.
        conString &= "Data Source=" & AccessDatabaseName.FullName & ";Password=;"
        ' Engine type 5 selects the Jet 4.x file format, which both the source and the export
        ' files must have.
        conString &= "Jet OLEDB:Engine Type=5;"
        conString &= "Jet OLEDB:Global Bulk Transactions=1;"
        conString &= "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        conString &= "Jet OLEDB:System database=;"
        conString &= "Jet OLEDB:SFP=False;"
        conString &= "Extended Properties=;"
        ' Share Deny None lets other processes keep the same file open while this class reads or
        ' writes it.
        conString &= "Mode=Share Deny None;"
        conString &= "Jet OLEDB:New Database Password=;"
        conString &= "Jet OLEDB:Create System Database=False;"
        conString &= "Jet OLEDB:Compact Without Replica Repair=False;"
        conString &= "User ID=Admin;"
        conString &= "Jet OLEDB:Encrypt Database=False"

        Return New OleDbConnection(conString)
    End Function
    ''' <summary>
    ''' An empty Interval goes out as 300, the interval the stores' Get_Update_Interval give it.
    ''' </summary>
    Private Function Interval_Export(ByVal Interval As Object) As Integer
        ' A NULL column reaches here as DBNull, whose ToString is empty, so missing intervals take
        ' the default branch as well as empty strings.
        If Interval.ToString = "" Then Return 300
        ' CInt on text parses and rounds, with halves going to even: "120" gives 120, "2.5" gives
        ' 2 and "3.5" gives 4. Non-numeric text such as "5m" throws InvalidCastException, which
        ' ends the caller's whole read loop.
        Return CInt(Interval.ToString)
    End Function
    ''' <summary>
    ''' Empties 17 tables in the export file, which must already exist with all of them. Each DELETE
    ''' runs and commits on its own. If one statement throws, the tables before it are already empty
    ''' and the ones after it keep their rows.
    ''' </summary>
    Public Sub CLEAR_EXPORT()
        Dim cmd As OleDbCommand
        Dim strInsert As String = "DELETE * FROM [MailTo] "
        ' One connection object serves all 17 statements; it is reopened and closed around each
        ' one, so no statement depends on another's open state.
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_Backup] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_CPU] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_Events] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_Free_Space] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_Network] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_Ping] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_Services] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_Smart] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_SNMP] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Smtp] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Mail_Subject] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Mail_Body] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_DHCP] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_DHCP_Service] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
        strInsert = "DELETE * FROM [Sensor_RDS] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()

        ' MailTo_Sensor is cleared here as well, so Export_MailTo_Sensor has to run after this
        ' method, or its rows are appended to old ones.
        strInsert = "DELETE * FROM [MailTo_Sensor] "
        cmd = New OleDbCommand(strInsert, Con)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()

    End Sub

    ''' <summary>
    ''' Copies recipient rows for one sensor kind from the file named by db_datei into
    ''' MailTo_Sensor, tagging each row with the Sensor text. Unlike the other readers, the source
    ''' file is supplied by the caller.
    ''' </summary>
    Public Sub Export_MailTo_Sensor(ByVal Sensor As String, ByVal db_datei As String)
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand = Nothing
        Dim Antwort As OleDbDataReader
        ' i counts which special table matched. The two tests compare against different strings,
        ' so at most one can match and i ends at 0 or 1.
        Dim Ergebnis As Boolean = False

        Dim i As Integer = 0
        Con = GetConnection(New IO.FileInfo(db_datei))
        ' Close on a connection that was never opened does nothing, so this line has no effect on
        ' the Open further down.
        Con.Close()

        ' "dhcp_service" reads MailTo_Service and "dhcp" reads MailTo_DHCP. The comparison is
        ' case-sensitive, so "DHCP" falls through to the general MailTo table.
        If Sensor = "dhcp_service" Then
            Befehl = New OleDbCommand("SELECT *  FROM [MailTo_Service] ", Con)
            i = i + 1
        End If
        If Sensor = "dhcp" Then
            Befehl = New OleDbCommand("SELECT *  FROM [MailTo_DHCP] ", Con)
            i = i + 1
        End If
        ' Any other Sensor value, including an empty string, reads the general MailTo table, so
        ' Befehl is always set before ExecuteReader.
        If i = 0 Then
            Befehl = New OleDbCommand("SELECT *  FROM [MailTo] ", Con)
        End If

        Con.Open()
        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Column 1 of the recipient table becomes SensorID and column 2 becomes Mail. With
            ' Sensor "dhcp", a source row (7, "3", "a@b") is stored as ("dhcp", "3", "a@b").
            Export_MailTo_Sensor2(Sensor, Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString)
        End While

        Con.Close()
    End Sub

    ''' <summary>
    ''' Reads Sensor_Backup from the "databackup" file and inserts each row into Sensor_Backup in
    ''' the export file.
    ''' </summary>
    Public Sub export_sensor_backup()
        Dim db_datei As String = "databackup"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        ' The reader keeps this connection open for the whole loop, while each Export_*2 call
        ' opens its own connection to the export file, so two files are open at once.
        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_Backup] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Fields are bound by position, not by name. Columns 1 to 6 map to Aktiv, Alarm, Mail,
            ' Interval, Mailsubject and Mailbody, and column 0 is passed last as Import. Interval
            ' round-trips through Integer, so a stored "007" arrives as 7 and is written back as "7".
            Export_sensor_backup2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Interval_Export(Antwort.GetValue(4)), Antwort.GetValue(5).ToString, Antwort.GetValue(6).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub

    ''' <summary>
    ''' Reads the DHCP service settings from the table named Sensor_Services inside the "datadhcp"
    ''' file, not from the services file. The rows land in Sensor_DHCP_Service.
    ''' </summary>
    Public Sub export_sensor_dhcp_Service()
        Dim db_datei As String = "datadhcp"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_Services] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Column 1 becomes Service_aktiv and columns 2 to 4 become Aktiv, Alarm and Mail.
            ' Column 5 is the interval, columns 6 and 7 are subject and body, and column 0 becomes
            ' Import.
            Export_sensor_DHCPService2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Interval_Export(Antwort.GetValue(5)), Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub

    ''' <summary>
    ''' Reads Sensor_DHCP from "datadhcp", the same file as the service reader above, and copies it
    ''' to Sensor_DHCP.
    ''' </summary>
    Public Sub export_sensor_dhcp()
        Dim db_datei As String = "datadhcp"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_DHCP] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Column 1 becomes Anzahl and column 5 is the interval. This is the same layout as the
            ' DHCP service row, only with a different first field.
            Export_sensor_DHCP2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Interval_Export(Antwort.GetValue(5)), Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub

    ''' <summary>
    ''' The source table here is just called Sensor inside "datards"; its rows go to Sensor_RDS in
    ''' the export file.
    ''' </summary>
    Public Sub export_sensor_rds()
        Dim db_datei As String = "datards"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Same seven-field layout as the backup sensor: columns 1 to 3 are flags, column 4 is
            ' the interval, columns 5 and 6 are subject and body.
            Export_sensor_rds2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Interval_Export(Antwort.GetValue(4)), Antwort.GetValue(5).ToString, Antwort.GetValue(6).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub


    'CPU Bereich
    Public Sub export_sensor_cpu()
        ' Reads Sensor_CPU from "datacpu". This table has no Mail column, so its rows carry six
        ' fields instead of seven.
        Dim db_datei As String = "datacpu"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_CPU] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Column 3 is the interval here, one position earlier than in the backup and RDS rows,
            ' because the Mail column is absent.
            Export_sensor_cpu2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Interval_Export(Antwort.GetValue(3)), Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub

    'Event Bereich
    Public Sub export_sensor_events()
        ' Reads Sensor_Events from "dataevent"; each row carries nine filter fields ahead of the
        ' common settings.
        Dim db_datei As String = "dataevent"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_Events] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Columns 1 to 9 are the event filters (Event through AllEventID) and columns 10 to 12
            ' are Aktiv, Alarm and Mail. Column 13 is the interval and columns 14 and 15 are
            ' subject and body. A source table with fewer than 16 columns makes GetValue throw.
            Export_sensor_events2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString, Antwort.GetValue(9).ToString, Antwort.GetValue(10).ToString, Antwort.GetValue(11).ToString, Antwort.GetValue(12).ToString, Interval_Export(Antwort.GetValue(13)), Antwort.GetValue(14).ToString, Antwort.GetValue(15).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub
    'HDD Bereich
    Public Sub export_sensor_hdd()
        ' Column 9 is the Interval and is converted to Integer. Columns 1 to 8, 10 and 11 are copied as
        ' text, and column 0 becomes Import.
        Dim db_datei As String = "datahdd"
        ' Source table is Sensor_Free_Space in "datahdd"; the target table has the same name.
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_Free_Space] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            Export_sensor_hdd2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString, Interval_Export(Antwort.GetValue(9)), Antwort.GetValue(10).ToString, Antwort.GetValue(11).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub
    'Network Bereich
    Public Sub export_sensor_network()
        ' Reads Sensor_Network from "datanetwork"; the adapter's MAC and name lead each row.
        Dim db_datei As String = "datanetwork"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_Network] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Columns 1 and 2 are MAC and Networkadapter and column 6 is the interval. The
            ' remaining columns keep the order of the common settings.
            Export_sensor_network2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Interval_Export(Antwort.GetValue(6)), Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub
    'Ping Bereich
    Public Sub export_sensor_ping()
        ' Reads "dataping". Jet treats table names without regard to case, so [Sensor_ping] finds
        ' the same table that CLEAR_EXPORT calls Sensor_Ping.
        Dim db_datei As String = "dataping"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_ping] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Column 1 is the IP, columns 2 to 4 are Aktiv, Alarm and Mail, and column 5 is the
            ' interval.
            Export_sensor_ping2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Interval_Export(Antwort.GetValue(5)), Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub
    'Services Bereich
    Public Sub export_sensor_Services()
        ' Reads Sensor_Services from "dataservices" into Sensor_Services. The DHCP service reader
        ' reads a table of the same name from a different file.
        Dim db_datei As String = "dataservices"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_Services] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Columns 1 and 2 are the service name and its public name, and column 6 is the
            ' interval.
            Export_sensor_services2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Interval_Export(Antwort.GetValue(6)), Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub
    'Smart Bereich
    Public Sub export_sensor_Smart()
        ' Reads Sensor_Smart from "datasmart"; model and serial number lead each row.
        Dim db_datei As String = "datasmart"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_Smart] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Columns 1 and 2 are Model and Seriennummer and column 6 is the interval, the same
            ' positions as the network and services rows.
            Export_sensor_smart2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Interval_Export(Antwort.GetValue(6)), Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub
    'SNMP Bereich
    Public Sub export_sensor_snmp()
        ' Nineteen fields. Column 16 is the Interval, and it is the only one besides column 0 that
        ' is converted to Integer.
        Dim db_datei As String = "datasnmp"
        ' Reads Sensor_SNMP from "datasnmp". Each row carries connection, credential and threshold
        ' fields before the common settings.
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Sensor_SNMP] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Column 7 goes to the Comparsision parameter and is stored in the [Comparision]
            ' column. Column 13 is Activ and column 15 is Mail.
            Export_sensor_snmp2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString, Antwort.GetValue(9).ToString, Antwort.GetValue(10).ToString, Antwort.GetValue(11).ToString, Antwort.GetValue(12).ToString, Antwort.GetValue(13).ToString, Antwort.GetValue(14).ToString, Antwort.GetValue(15).ToString, Interval_Export(Antwort.GetValue(16)), Antwort.GetValue(17).ToString, Antwort.GetValue(18).ToString, CInt(Antwort.GetValue(0).ToString))
        End While

        Con.Close()
    End Sub
    ''' <summary>
    ''' Copies the SMTP server settings from "data1". This table has no interval or Import column,
    ''' so nothing is converted and column 0 is not carried over.
    ''' </summary>
    Public Sub export_sensor_Smtp()
        Dim db_datei As String = "data1"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Smtp] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Columns 1 to 8 map to Server, Absender, Absender_Name, Benutzername, Kennwort, SSL,
            ' Port and TLS. All of them, the port included, stay text.
            Export_sensor_smtp2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString)
        End While

        Con.Close()
    End Sub
    ''' <summary>
    ''' Reads Mail_Body from "data1". Each row holds one text per sensor kind.
    ''' </summary>
    Public Sub export_mail_body()
        Dim db_datei As String = "data1"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Mail_Body] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            ' Columns 1 to 11 map in the order backup, cpu, dhcp, event, hdd, network, ping, rds,
            ' services, snmp, smart. Column 0 is dropped.
            Export_sensor_mailbody2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString, Antwort.GetValue(9).ToString, Antwort.GetValue(10).ToString, Antwort.GetValue(11).ToString)
        End While
        Con.Close()
    End Sub
    ''' <summary>
    ''' Mirror of export_mail_body for Mail_Subject, with the same eleven-column order and column 0
    ''' dropped.
    ''' </summary>
    Public Sub export_mail_subject()
        Dim db_datei As String = "data1"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [Mail_Subject] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            Export_sensor_mailsubject2(Antwort.GetValue(1).ToString, Antwort.GetValue(2).ToString, Antwort.GetValue(3).ToString, Antwort.GetValue(4).ToString, Antwort.GetValue(5).ToString, Antwort.GetValue(6).ToString, Antwort.GetValue(7).ToString, Antwort.GetValue(8).ToString, Antwort.GetValue(9).ToString, Antwort.GetValue(10).ToString, Antwort.GetValue(11).ToString)
        End While
        Con.Close()
    End Sub
    ''' <summary>
    ''' Copies the general recipient list from "data1". Only column 1 is kept; the target MailTo row
    ''' gets just the Mail field.
    ''' </summary>
    Public Sub export_sensor_mailto()
        Dim db_datei As String = "data1"
        Dim Con As OleDbConnection
        Dim Befehl As OleDbCommand
        Dim Antwort As OleDbDataReader
        Dim Ergebnis As Boolean = False

        Con = GetConnection(New IO.FileInfo(db_datei))
        Befehl = New OleDbCommand("SELECT *  FROM [MailTo] ", Con)
        Con.Open()

        Antwort = Befehl.ExecuteReader()

        While Antwort.Read
            Export_sensor_mailto2(Antwort.GetValue(1).ToString)
        End While

        Con.Close()
    End Sub

    'Sensor Backup export
    Public Sub Export_sensor_backup2(ByVal Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        ' Each Export_*2 writer builds a parameterised INSERT for one row and runs it on a fresh
        ' connection to the export file. A full export therefore opens and closes that file once
        ' per copied row.
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_Backup] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' OLE DB binds the ? markers by position, not by the @ names given to AddWithValue. The
        ' Add calls must stay in the same order as the column list, or values land in the wrong
        ' columns.
        strInsert = strInsert & "([Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        ' Interval and Import arrive as Integer and go back in as strings, so the stored text is
        ' the normalised number. For example, a source interval of "0300" is written as "300".
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        ' Opening only after all parameters are bound keeps the connection open just for the
        ' single ExecuteNonQuery.
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub


    'CPU Bereich
    Public Sub Export_sensor_cpu2(ByVal Aktiv As String, ByVal Alarm As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_CPU] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        strInsert = strInsert & "([Aktiv],[Alarm],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        ' The interval is written back as text, like every other writer here.
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    'Event Bereich
    Public Sub Export_sensor_events2(ByVal Event1 As String, ByVal Error1 As String, ByVal Critical As String, ByVal Warning As String, ByVal Information As String, ByVal Source As String, ByVal AllSource As String, ByVal EventID As String, ByVal AllEventID As String, ByVal Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_Events] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Sixteen columns and sixteen markers. Adding a column means adding a ?, an Add call in
        ' the matching position, and a reader argument.
        strInsert = strInsert & "([Event],[Error],[Critical],[Warning],[Information],[Source],[AllSource],[EventID],[AllEventID],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Event", Event1)
        cmd.Parameters.AddWithValue("@Error", Error1)
        cmd.Parameters.AddWithValue("@Critical", Critical)
        cmd.Parameters.AddWithValue("@Warning", Warning)
        cmd.Parameters.AddWithValue("@Information", Information)
        cmd.Parameters.AddWithValue("@Source", Source)
        cmd.Parameters.AddWithValue("@AllSource", AllSource)
        cmd.Parameters.AddWithValue("@EventID", EventID)
        cmd.Parameters.AddWithValue("@AllEventID", AllEventID)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    'HDD Bereich
    Public Sub Export_sensor_hdd2(ByVal volume As String, ByVal description As String, ByVal moreless As String, ByVal value_space As String, ByVal unit As String, ByVal Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_Free_Space] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Twelve columns in the same order as the reader's columns 1 to 11 plus Import last.
        strInsert = strInsert & "([Volume],[Description],[More_Less],[Value_Space],[Unit],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Volume", volume)
        cmd.Parameters.AddWithValue("@Description", description)
        cmd.Parameters.AddWithValue("@More_Less", moreless)
        cmd.Parameters.AddWithValue("@Value_Space", value_space)
        cmd.Parameters.AddWithValue("@Unit", unit)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    'Network Bereich
    Public Sub Export_sensor_network2(ByVal mac As String, ByVal networkadapter As String, ByVal Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_Network] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Nine columns; the interval sits sixth, matching the reader's column 6.
        strInsert = strInsert & "([MAC],[Networkadapter],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@MAC", mac)
        cmd.Parameters.AddWithValue("@Networkadapter", networkadapter)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    'Ping Bereich
    Public Sub Export_sensor_ping2(ByVal ip As String, ByVal Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_Ping] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Eight columns, with the IP first and Import last.
        strInsert = strInsert & "([IP],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@IP", ip)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    'Services Bereich
    Public Sub Export_sensor_services2(ByVal Service As String, ByVal Service_Public_Name As String, Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_Services] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Nine columns, with Service and Service_Public_Name ahead of the shared settings.
        strInsert = strInsert & "([Service],[Service_Public_Name],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Service", Service)
        cmd.Parameters.AddWithValue("@Service_Public_Name", Service_Public_Name)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    'Smart Bereich
    Public Sub Export_sensor_smart2(ByVal Model As String, ByVal Seriennummer As String, Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_Smart] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Nine columns, in the same shape as the services writer.
        strInsert = strInsert & "([Model],[Seriennummer],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Model", Model)
        cmd.Parameters.AddWithValue("@Seriennummer", Seriennummer)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    'SNMP Bereich
    Public Sub Export_sensor_snmp2(ByVal IP As String, ByVal Port As String, Community As String, ByVal Version As String, ByVal OID As String, ByVal Description As String, ByVal Comparsision As String, ByVal Alarm As String, ByVal User As String, ByVal Auth As String, ByVal Privacy As String, ByVal Protocol As String, Activ As String, ByVal Status As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_SNMP] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' The column order here must match both the reader's column positions and the Add calls
        ' below; all three lists have nineteen entries.
        strInsert = strInsert & "([IP],[Port],[Community],[Version],[OID],[Description],[Comparision],[Alarm],[User],[Auth],[Privacy],[Protocol],[Activ],[Status],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@IP", IP)
        cmd.Parameters.AddWithValue("@Port", Port)
        cmd.Parameters.AddWithValue("@Community", Community)
        cmd.Parameters.AddWithValue("@Version", Version)
        cmd.Parameters.AddWithValue("@OID", OID)
        cmd.Parameters.AddWithValue("@Description", Description)
        cmd.Parameters.AddWithValue("@Comparision", Comparsision)
        ' Alarm sits between Comparision and User here, unlike the other sensor tables, where it
        ' follows Aktiv.
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@User", User)
        cmd.Parameters.AddWithValue("@Auth", Auth)
        cmd.Parameters.AddWithValue("@Privacy", Privacy)
        cmd.Parameters.AddWithValue("@Protocol", Protocol)
        cmd.Parameters.AddWithValue("@Activ", Activ)
        cmd.Parameters.AddWithValue("@Status", Status)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        ' The interval is bound sixteenth, matching source column 16.
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    'Mail Bereich
    Public Sub Export_sensor_mailto2(ByVal Mail As String)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [MailTo] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        strInsert = strInsert & "([Mail]) VALUES " &
            "(?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub

    'SMTP Bereich
    Public Sub Export_sensor_smtp2(ByVal Server As String, ByVal Absender As String, ByVal Absender_Name As String, ByVal Benutzername As String, ByVal Kennwort As String, ByVal SSL As String, ByVal Port As String, ByVal TLS As String)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Smtp] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Eight columns, all bound as strings, including Port, SSL and TLS.
        strInsert = strInsert & "([Server],[Absender],[Absender_Name],[Benutzername],[Kennwort],[SSL],[Port],[TLS]) VALUES " &
            "(?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Server", Server)
        cmd.Parameters.AddWithValue("@Absender", Absender)
        cmd.Parameters.AddWithValue("@Absender_Name", Absender_Name)
        cmd.Parameters.AddWithValue("@Benutzername", Benutzername)
        cmd.Parameters.AddWithValue("@Kennwort", Kennwort)
        cmd.Parameters.AddWithValue("@SSL", SSL)
        cmd.Parameters.AddWithValue("@Port", Port)
        cmd.Parameters.AddWithValue("@TLS", TLS)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub

    'Sensor RDS Export
    Public Sub Export_sensor_rds2(ByVal Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_RDS] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Seven columns, with the interval fourth.
        strInsert = strInsert & "([Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub

    'Sensor DHCP Export
    Public Sub Export_sensor_DHCP2(ByVal Anzahl As String, ByVal Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_DHCP] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Eight columns, with Anzahl leading the shared settings.
        strInsert = strInsert & "([Anzahl],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Anzahl", Anzahl)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub

    'Sensor DHCP-Service Export
    Public Sub Export_sensor_DHCPService2(ByVal Service_Aktiv As String, ByVal Aktiv As String, ByVal Alarm As String, ByVal Mail As String, ByVal Interval As Integer, ByVal Mailsubject As String, ByVal Mailbody As String, ByVal Import As Integer)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Sensor_DHCP_Service] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Eight columns, in the same order as the DHCP writer, with Service_aktiv in place of
        ' Anzahl.
        strInsert = strInsert & "([Service_aktiv],[Aktiv],[Alarm],[Mail],[Interval],[Mailsubject],[Mailbody],[Import]) VALUES " &
            "(?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Service_aktiv", Service_Aktiv)
        cmd.Parameters.AddWithValue("@Aktiv", Aktiv)
        cmd.Parameters.AddWithValue("@Alarm", Alarm)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        cmd.Parameters.AddWithValue("@Interval", CStr(Interval))
        cmd.Parameters.AddWithValue("@Mailsubject", Mailsubject)
        cmd.Parameters.AddWithValue("@Mailbody", Mailbody)
        cmd.Parameters.AddWithValue("@Import", CStr(Import))
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub

    ''' <summary>
    ''' Writes one mail-body row with one text per sensor kind. The event1 parameter fills the
    ''' [event] column.
    ''' </summary>
    Public Sub Export_sensor_mailbody2(ByVal backup As String, ByVal cpu As String, ByVal dhcp As String, ByVal event1 As String, ByVal hdd As String, ByVal network As String, ByVal ping As String, ByVal rds As String, ByVal services As String, ByVal snmp As String, ByVal smart As String)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Mail_Body] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' Eleven columns, in the same order as the reader's columns 1 to 11.
        strInsert = strInsert & "([backup],[cpu],[dhcp],[event],[hdd],[network],[ping],[rds],[services],[snmp],[smart]) VALUES " &
            "(?,?,?,?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@backup", backup)
        cmd.Parameters.AddWithValue("@cpu", cpu)
        cmd.Parameters.AddWithValue("@dhcp", dhcp)
        cmd.Parameters.AddWithValue("@event", event1)
        cmd.Parameters.AddWithValue("@hdd", hdd)
        cmd.Parameters.AddWithValue("@network", network)
        cmd.Parameters.AddWithValue("@ping", ping)
        cmd.Parameters.AddWithValue("@rds", rds)
        cmd.Parameters.AddWithValue("@services", services)
        cmd.Parameters.AddWithValue("@snmp", snmp)
        cmd.Parameters.AddWithValue("@smart", smart)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    ''' <summary>
    ''' Mirror of the mail-body writer for Mail_Subject. The parameter order must match
    ''' export_mail_subject's column order.
    ''' </summary>
    Public Sub Export_sensor_mailsubject2(ByVal backup As String, ByVal cpu As String, ByVal dhcp As String, ByVal event1 As String, ByVal hdd As String, ByVal network As String, ByVal ping As String, ByVal rds As String, ByVal services As String, ByVal snmp As String, ByVal smart As String)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [Mail_Subject] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        strInsert = strInsert & "([backup],[cpu],[dhcp],[event],[hdd],[network],[ping],[rds],[services],[snmp],[smart]) VALUES " &
            "(?,?,?,?,?,?,?,?,?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@backup", backup)
        cmd.Parameters.AddWithValue("@cpu", cpu)
        cmd.Parameters.AddWithValue("@dhcp", dhcp)
        cmd.Parameters.AddWithValue("@event", event1)
        cmd.Parameters.AddWithValue("@hdd", hdd)
        cmd.Parameters.AddWithValue("@network", network)
        cmd.Parameters.AddWithValue("@ping", ping)
        cmd.Parameters.AddWithValue("@rds", rds)
        cmd.Parameters.AddWithValue("@services", services)
        cmd.Parameters.AddWithValue("@snmp", snmp)
        cmd.Parameters.AddWithValue("@smart", smart)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub
    ''' <summary>
    ''' Inserts one row linking a sensor kind and sensor ID to a recipient address. It is called
    ''' once per source row by Export_MailTo_Sensor.
    ''' </summary>
    Public Sub Export_MailTo_Sensor2(ByVal Sensor As String, ByVal SensorID As String, ByVal Mail As String)
        Dim cmd As OleDbCommand
        Dim strInsert As String = "INSERT INTO [MailTo_Sensor] "
        Dim Con As OleDbConnection = GetConnection(New IO.FileInfo(locPathAndName))

        ' All three values are stored as text, so SensorID keeps whatever string form the source
        ' column had.
        strInsert = strInsert & "([Sensor],[SensorID],[Mail]) VALUES " &
            "(?,?,?)"

        cmd = New OleDbCommand(strInsert, Con)
        cmd.Parameters.AddWithValue("@Sensor", Sensor)
        cmd.Parameters.AddWithValue("@SensorID", SensorID)
        cmd.Parameters.AddWithValue("@Mail", Mail)
        Con.Open()
        cmd.ExecuteNonQuery()
        Con.Close()
    End Sub

End Class
