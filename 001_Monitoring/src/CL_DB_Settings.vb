Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' The global settings in data1: the mail server, the default mail texts of every sensor type and
''' the global recipients. Each read method fills the public fields, which callers read after the
''' call. The text fields start as "", so a caller may split them even when nothing is stored.
''' </summary>
Public Class CL_DB_Settings

    Public smtp_id As Integer
    Public smtp_server As String = ""
    Public from_mail As String = ""
    Public from_name As String = ""
    Public smtp_user As String = ""
    Public smtp_password As String = ""
    Public port As Integer
    Public ssl As Integer
    Public tls As Integer

    Public to_mail(1000) As String
    Public to_mail_counter As Integer

    Public mail_subject_backup As String = ""
    Public mail_subject_cpu As String = ""
    Public mail_subject_dhcp As String = ""
    Public mail_subject_dhcp_service As String = ""
    Public mail_subject_event As String = ""
    Public mail_subject_hdd As String = ""
    Public mail_subject_network As String = ""
    Public mail_subject_ping As String = ""
    Public mail_subject_rds As String = ""
    Public mail_subject_services As String = ""
    Public mail_subject_snmp As String = ""
    Public mail_subject_smart As String = ""

    Public mail_body_backup As String = ""
    Public mail_body_cpu As String = ""
    Public mail_body_dhcp As String = ""
    Public mail_body_dhcp_service As String = ""
    Public mail_body_event As String = ""
    Public mail_body_hdd As String = ""
    Public mail_body_network As String = ""
    Public mail_body_ping As String = ""
    Public mail_body_rds As String = ""
    Public mail_body_services As String = ""
    Public mail_body_snmp As String = ""
    Public mail_body_smart As String = ""

    ''' <summary>
    ''' Relative name, resolved against the process's current directory on every call.
    ''' </summary>
    Private locPathAndName As String = "data1"

    ''' <summary>
    ''' Returns a new, unopened connection on every call. Each method opens and closes its own.
    ''' </summary>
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

    ''' <summary>
    ''' Reads the mail server. With several rows the last one wins; with none the fields keep "" and
    ''' 0, which callers treat as not set up.
    ''' </summary>
    Public Sub SMTP_Daten_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Smtp] ORDER BY [ID]", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            smtp_id = CInt(SQLQueryResult.GetValue(0))
            smtp_server = SQLQueryResult.GetValue(1).ToString
            from_mail = SQLQueryResult.GetValue(2).ToString
            from_name = SQLQueryResult.GetValue(3).ToString
            smtp_user = SQLQueryResult.GetValue(4).ToString
            smtp_password = SQLQueryResult.GetValue(5).ToString
            ' Empty number columns count as 0.
            ssl = Val(SQLQueryResult.GetValue(6).ToString)
            port = Val(SQLQueryResult.GetValue(7).ToString)
            tls = Val(SQLQueryResult.GetValue(8).ToString)
        Loop
        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Overwrites the mail server row with the given ID, the one SMTP_Daten_auslesen returned in
    ''' smtp_id.
    ''' </summary>
    Public Sub SMTP_Daten_Update(ByVal SMTP_ID As Integer, ByVal Server As String, ByVal Absender As String, ByVal Absender_Name As String, ByVal Benutzername As String, ByVal Kennwort As String, ByVal SSL As Integer, ByVal Port As Integer, ByVal TLS As Integer)
        Dim sql As String

        sql = "UPDATE [Smtp] SET "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "[Server]= ?, [Absender]= ?, [Absender_Name]= ?, [Benutzername]= ?, [Kennwort]= ?, [SSL]= ?, [Port]= ?, [TLS]= ?"
        sql &= " WHERE [ID]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        ' Added in the order of the ? marks.
        SQLInsert.Parameters.AddWithValue("@Server", Server)
        SQLInsert.Parameters.AddWithValue("@Absender", Absender)
        SQLInsert.Parameters.AddWithValue("@Absender_Name", Absender_Name)
        SQLInsert.Parameters.AddWithValue("@Benutzername", Benutzername)
        SQLInsert.Parameters.AddWithValue("@Kennwort", Kennwort)
        SQLInsert.Parameters.AddWithValue("@SSL", SSL)
        SQLInsert.Parameters.AddWithValue("@Port", Port)
        SQLInsert.Parameters.AddWithValue("@TLS", TLS)
        SQLInsert.Parameters.AddWithValue("@ID", SMTP_ID)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Fills to_mail from slot 0 on and sets to_mail_counter to the number of addresses.
    ''' </summary>
    Public Sub To_Mails_auslesen()
        Dim i As Integer = 0
        For i = 0 To 999 Step 1
            to_mail(i) = ""
        Next
        i = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [MailTo]", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            If Not SQLQueryResult.GetValue(1).ToString = "" Then
                to_mail(i) = SQLQueryResult.GetValue(1).ToString
                i = i + 1
            End If
        Loop
        mdbConnection.Close()
        to_mail_counter = i
    End Sub

    Public Sub To_Mail_Eintragen(ByVal Mail As String)
        Dim sql As String

        sql = "INSERT INTO [MailTo] "

        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))

        sql &= "([Mail]) VALUES (?)"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Mail", Mail)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Deletes every global recipient row with this address.
    ''' </summary>
    Public Sub To_Mail_loeschen(ByVal Mail As String)
        Dim sql As String

        sql = "Delete * From MailTo "
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        sql &= "WHERE [Mail]= ?"
        Dim SQLInsert As New OleDbCommand(sql, mdbConnection)
        SQLInsert.Parameters.AddWithValue("@Mail", Mail)
        mdbConnection.Open()

        SQLInsert.ExecuteNonQuery()

        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Columns 1 to 11 are backup, cpu, dhcp, event, hdd, network, ping, rds, services, snmp and
    ''' smart. The DHCP service sensor has no column of its own and takes the DHCP text.
    ''' </summary>
    Public Sub Mail_subject_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Mail_Subject]", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            mail_subject_backup = SQLQueryResult.GetValue(1).ToString
            mail_subject_cpu = SQLQueryResult.GetValue(2).ToString
            mail_subject_dhcp = SQLQueryResult.GetValue(3).ToString
            mail_subject_dhcp_service = SQLQueryResult.GetValue(3).ToString
            mail_subject_event = SQLQueryResult.GetValue(4).ToString
            mail_subject_hdd = SQLQueryResult.GetValue(5).ToString
            mail_subject_network = SQLQueryResult.GetValue(6).ToString
            mail_subject_ping = SQLQueryResult.GetValue(7).ToString
            mail_subject_rds = SQLQueryResult.GetValue(8).ToString
            mail_subject_services = SQLQueryResult.GetValue(9).ToString
            mail_subject_snmp = SQLQueryResult.GetValue(10).ToString
            mail_subject_smart = SQLQueryResult.GetValue(11).ToString
        Loop
        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Same columns as Mail_subject_auslesen.
    ''' </summary>
    Public Sub Mail_body_auslesen()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Mail_Body]", mdbConnection)
        mdbConnection.Open()
        Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
        Do While SQLQueryResult.Read()
            mail_body_backup = SQLQueryResult.GetValue(1).ToString
            mail_body_cpu = SQLQueryResult.GetValue(2).ToString
            mail_body_dhcp = SQLQueryResult.GetValue(3).ToString
            mail_body_dhcp_service = SQLQueryResult.GetValue(3).ToString
            mail_body_event = SQLQueryResult.GetValue(4).ToString
            mail_body_hdd = SQLQueryResult.GetValue(5).ToString
            mail_body_network = SQLQueryResult.GetValue(6).ToString
            mail_body_ping = SQLQueryResult.GetValue(7).ToString
            mail_body_rds = SQLQueryResult.GetValue(8).ToString
            mail_body_services = SQLQueryResult.GetValue(9).ToString
            mail_body_snmp = SQLQueryResult.GetValue(10).ToString
            mail_body_smart = SQLQueryResult.GetValue(11).ToString
        Loop
        mdbConnection.Close()
    End Sub
End Class
