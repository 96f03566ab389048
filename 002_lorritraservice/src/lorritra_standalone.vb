Imports System.ServiceProcess
Imports System.Timers

''' <summary>
''' The service "lorritra-standalone" that the program looks for (Form1.Dienstname). A one-minute
''' timer runs each sensor type's collect and evaluate steps once that type's interval (the
''' longest of its sensors) has passed since its last run.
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
        Dim ping As New CL_DB_PING
        ping.Sensor_PING_auslesen()
        Faellig("ping", Laengstes(ping.Sensor_PING_Counter, Function(i) ping.Get_Update_Interval(ping.sensor_ping(i, 0))),
                Sub()
                    Dim sensor As New CL_Ping
                    sensor.PING_aktualisieren_aktiv()
                    sensor.ping_auslesen_aktiv()
                End Sub)
        Dim services As New CL_DB_Services
        services.Sensor_Service_auslesen()
        Faellig("services", Laengstes(services.Services_Counter, Function(i) services.Get_Update_Interval(services.Services(i, 0))),
                Sub()
                    Dim sensor As New CL_Services
                    sensor.services_aktualisieren_aktiv()
                    sensor.services_auslesen_aktiv()
                End Sub)
        Dim smart As New CL_DB_Smart
        smart.Sensor_Smart_auslesen()
        Faellig("smart", Laengstes(smart.Smart_Counter, Function(i) smart.Get_Update_Interval(smart.Smart(i, 0))),
                Sub()
                    Dim sensor As New CL_Smart
                    sensor.smart_aktualisieren_aktiv()
                    sensor.smart_auslesen_aktiv()
                End Sub)
        Dim snmp As New CL_DB_SNMP
        snmp.SNMP_Senosr_Auslesen()
        Faellig("snmp", Laengstes(snmp.SNMP_Counter, Function(i) snmp.Get_Update_Interval(snmp.SNMP(i, 0))),
                Sub()
                    Dim sensor As New CL_SNMP
                    sensor.snmp_aktualisieren_aktiv()
                    sensor.snmp_auslesen_aktiv()
                End Sub)
        Dim events As New CL_DB_Events
        events.Sensor_Events_auslesen()
        Faellig("event", Laengstes(events.Event_Counter, Function(i) events.Get_Update_Interval(events.Events(i, 0))),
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

    ''' <summary>
    ''' The longest interval of a type's sensors in seconds, 120 when none is set.
    ''' </summary>
    Private Function Laengstes(ByVal anzahl As Integer, ByVal interval As Func(Of Integer, Integer)) As Integer
        Dim result As Integer = 0
        For i = 0 To anzahl - 1
            result = Math.Max(result, interval(i))
        Next
        If result = 0 Then result = 120
        Return result
    End Function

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
