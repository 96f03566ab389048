Imports System.Data.OleDb
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography

''' <summary>
''' The licence and the demo period, stored in data1 ([Demo], [Lizenz]). A key is only written
''' after the vendor's server has confirmed it (FR_Lizenz). No method throws: Form1_Load calls them
''' without a Try, so a failing read counts as no demo days and no licence.
''' </summary>
Public Class CL_Lizenz

    ''' <summary>
    ''' Length of the demo period in days, counted from the first start.
    ''' </summary>
    Private Demo_Tage As Integer = 30

    Private locPathAndName As String = "data1"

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

    Public Function Demo_Eintrag_vorhanden() As Boolean
        Dim result As Boolean = False
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Try
            Dim commSQLQuery As New OleDbCommand("SELECT *  FROM [Demo]", mdbConnection)
            mdbConnection.Open()
            Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
            Do While SQLQueryResult.Read()
                result = True
            Loop
        Catch ex As Exception
            result = False
        End Try
        mdbConnection.Close()
        Return result
    End Function

    ''' <summary>
    ''' Stores today as the start of the demo. Only the first row counts, so a second call does
    ''' not restart the period.
    ''' </summary>
    Public Sub Demo_Start()
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Try
            Dim SQLInsert As New OleDbCommand("INSERT INTO [Demo] ([Startdatum]) VALUES (?)", mdbConnection)
            SQLInsert.Parameters.AddWithValue("@Startdatum", Now)
            mdbConnection.Open()
            SQLInsert.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' Days left of the demo: Demo_Tage on the first day, below 1 once it has expired. Without a
    ''' start, or with a start after today (the clock set back), 0 is returned.
    ''' </summary>
    Public Function RestDemo_Days() As Integer
        Dim result As Integer = 0
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Try
            Dim commSQLQuery As New OleDbCommand("SELECT TOP 1 [Startdatum]  FROM [Demo] ORDER BY [ID]", mdbConnection)
            mdbConnection.Open()
            Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
            Do While SQLQueryResult.Read()
                Dim start As Date = CDate(SQLQueryResult.GetValue(0))
                If start.Date <= Now.Date Then
                    result = Demo_Tage - CInt(DateDiff(DateInterval.Day, start.Date, Now.Date))
                End If
            Loop
        Catch ex As Exception
            result = 0
        End Try
        mdbConnection.Close()
        Return result
    End Function

    ''' <summary>
    ''' A stable id of this machine: a hash of the machine name and /etc/machine-id, or where that
    ''' file does not exist, the lowest MAC address of its network adapters.
    ''' </summary>
    Public Function HardwareID() As String
        Dim quelle As String = Environment.MachineName
        Try
            If File.Exists("/etc/machine-id") Then
                quelle &= File.ReadAllText("/etc/machine-id").Trim
            Else
                Dim macs As New List(Of String)
                For Each adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                    Dim mac As String = adapter.GetPhysicalAddress().ToString
                    If adapter.NetworkInterfaceType <> NetworkInterfaceType.Loopback And mac <> "" Then
                        macs.Add(mac)
                    End If
                Next
                macs.Sort()
                If macs.Count > 0 Then quelle &= macs(0)
            End If
        Catch ex As Exception
        End Try

        Dim hash As Byte() = SHA256.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(quelle))
        Dim result As String = ""
        For i = 0 To 7 Step 1
            If i > 0 And i Mod 2 = 0 Then result &= "-"
            result &= hash(i).ToString("X2")
        Next
        Return result
    End Function

    ''' <summary>
    ''' The stored key of this hardware ID, or "" when there is none.
    ''' </summary>
    Public Function Lizenz_auslesen_DB(ByVal HardwareID As String) As String
        Dim result As String = ""
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Try
            Dim commSQLQuery As New OleDbCommand("SELECT [Lizenzkey]  FROM [Lizenz] WHERE [HardwareID]= ?", mdbConnection)
            commSQLQuery.Parameters.AddWithValue("@HardwareID", HardwareID)
            mdbConnection.Open()
            Dim SQLQueryResult As OleDbDataReader = commSQLQuery.ExecuteReader()
            Do While SQLQueryResult.Read()
                If Not SQLQueryResult.GetValue(0).ToString = "" Then
                    result = SQLQueryResult.GetValue(0).ToString
                End If
            Loop
        Catch ex As Exception
            result = ""
        End Try
        mdbConnection.Close()
        Return result
    End Function

    ''' <summary>
    ''' Called by FR_Lizenz only once the vendor's server has confirmed the key.
    ''' </summary>
    Public Sub Lizenz_in_DB_eintragen(ByVal HardwareID As String, ByVal Lizenzkey As String)
        Dim mdbConnection As OleDbConnection = GetConnection(New FileInfo(locPathAndName))
        Try
            Dim SQLInsert As New OleDbCommand("INSERT INTO [Lizenz] ([HardwareID],[Lizenzkey]) VALUES (?,?)", mdbConnection)
            SQLInsert.Parameters.AddWithValue("@HardwareID", HardwareID)
            SQLInsert.Parameters.AddWithValue("@Lizenzkey", Lizenzkey)
            mdbConnection.Open()
            SQLInsert.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        mdbConnection.Close()
    End Sub

    ''' <summary>
    ''' True when this machine holds a key or demo days are left.
    ''' </summary>
    Public Function Lizenz_check() As Boolean
        Return Lizenz_auslesen_DB(HardwareID()) <> "" OrElse RestDemo_Days() > 0
    End Function
End Class
