Imports System.ServiceProcess
Imports System.Timers

''' <summary>
''' The service "lorritra-standalone" that the program looks for (Form1.Dienstname). A one-minute
''' timer runs each sensor type's collect and evaluate steps once that type's interval (the
''' longest of its sensors, Get_Longest_Update_Interval) has passed since its last run. Event logs
''' are read on every tick, because CL_Eventlog takes the events of the last two minutes.
''' While the licence check fails (the demo has expired) nothing is collected or mailed.
''' </summary>
Public Class lorritra_standalone
    Inherits ServiceBase

    Private WithEvents Zeitgeber As New Timer(60000)
    Private letzter_Lauf As New Dictionary(Of String, Date)

    Public Sub New()
        ServiceName = "lorritra-standalone"
    End Sub

    Public Shared Sub Main()
        ServiceBase.Run(New lorritra_standalone)
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        Zeitgeber.Start()
    End Sub

    Protected Overrides Sub OnStop()
        Zeitgeber.Stop()
    End Sub

    Private Sub Zeitgeber_Elapsed(sender As Object, e As ElapsedEventArgs) Handles Zeitgeber.Elapsed
        Zeitgeber.Stop()
        Zeitplan_ausfuehren()
        Zeitgeber.Start()
    End Sub

    ''' <summary>
    ''' One scheduling step: every sensor type whose interval has passed collects and evaluates.
    ''' </summary>
    Public Sub Zeitplan_ausfuehren()
        If New CL_Lizenz().Lizenz_check() = False Then Exit Sub
        Faellig("ping", New CL_DB_PING().Get_Longest_Update_Interval(),
                Sub()
                    Dim sensor As New CL_Ping
                    sensor.PING_aktualisieren_aktiv()
                    sensor.ping_auslesen_aktiv()
                End Sub)
        Faellig("services", New CL_DB_Services().Get_Longest_Update_Interval(),
                Sub()
                    Dim sensor As New CL_Services
                    sensor.services_aktualisieren_aktiv()
                    sensor.services_auslesen_aktiv()
                End Sub)
        Faellig("smart", New CL_DB_Smart().Get_Longest_Update_Interval(),
                Sub()
                    Dim sensor As New CL_Smart
                    sensor.smart_aktualisieren_aktiv()
                    sensor.smart_auslesen_aktiv()
                End Sub)
        Faellig("snmp", New CL_DB_SNMP().Get_Longest_Update_Interval(),
                Sub()
                    Dim sensor As New CL_SNMP
                    sensor.snmp_aktualisieren_aktiv()
                    sensor.snmp_auslesen_aktiv()
                End Sub)
        Faellig("event", 0,
                Sub()
                    Dim sensor As New CL_Eventlog
                    sensor.events_aktualisieren_aktiv()
                    sensor.events_auslesen_aktiv()
                End Sub)
        Dim dhcp As New CL_DB_DHCP
        Faellig("dhcpsc", dhcp.Get_Longest_Update_Interval_service(),
                Sub()
                    Dim sensor As New CL_DHCP
                    sensor.services_aktualisieren_aktiv()
                    sensor.services_auslesen_aktiv()
                End Sub)
        Faellig("dhcpip", dhcp.Get_Longest_Update_Interval_dhcp(), Sub() Call New CL_DHCP().dhcp_auslesen_aktiv())
        Faellig("rds", New CL_DB_User().Get_Longest_Update_Interval(),
                Sub()
                    Dim sensor As New CL_User
                    sensor.aktualisieren_aktiv()
                    sensor.services_auslesen_aktiv()
                End Sub)
    End Sub

    Private Sub Faellig(ByVal sensor As String, ByVal interval As Integer, ByVal schritt As Action)
        If letzter_Lauf.ContainsKey(sensor) AndAlso Now < letzter_Lauf(sensor).AddSeconds(interval) Then Return
        letzter_Lauf(sensor) = Now
        Try
            schritt()
        Catch ex As Exception
            Console.Error.WriteLine(sensor & ": " & ex.Message)
        End Try
    End Sub
End Class
