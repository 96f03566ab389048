' Measures network traffic for monitored adapters and shows it. Network_aktualisieren_aktiv maps
' each stored MAC to an adapter index with ID_From_MAC. It then has Werte_aktualisieren_einmal
' count bytes over one second into the shared fields d_onetime and u_onetime, and saves them
' through CL_DB_Network. Network_auslesen_aktiv later reads the saved values back into Form1's
' sensor grid. Network_adapters2 and Network_Adapter both fill the Networkadapter table, but with
' different column meanings.
Imports System.Net.NetworkInformation
Public Class CL_Network
    ''' <summary>
    ''' Rows run from 0 to 1000. Network_adapters2 stores name, description and MAC in columns 0 to
    ''' 2, while Network_Adapter stores instance name, received rate and sent rate.
    ''' </summary>
    Public Networkadapter(1000, 10) As String
    Public Networkadapter_counter As Integer
    Public Upload As Double
    Public Download As Double
    ''' <summary>
    ''' Byte counts from the last one-second sample. Werte_aktualisieren_einmal sets them and the
    ''' caller reads them right after.
    ''' </summary>
    Public d_onetime As Double = 0
    Public u_onetime As Double = 0
    ''' <summary>
    ''' Each sensor blocks inside warte for one second, so the run time grows with the number of
    ''' sensors.
    ''' </summary>
    Sub Network_aktualisieren_aktiv()
        Dim db As New CL_DB_Network
        Dim i As Integer = 0
        Dim neudownload As Double = 0
        Dim neuupload As Double = 0

        db.Sensor_Network_auslesen()
        While i < db.Network_Counter
            ' Holds the adapter index, or -1 when no adapter has the stored MAC. In that case both
            ' counts stay 0 and 0 is saved.
            Dim MAC As Integer = ID_From_MAC(db.Network(i, 1))
            Werte_aktualisieren_einmal(MAC)
            ' Must follow the measurement, because it reads the shared fields that call just set.
            db.Network_erstellen(db.Network(i, 0), d_onetime, u_onetime)
            i = i + 1
        End While

    End Sub
    Sub Network_auslesen_aktiv()
        Dim db As New CL_DB_Network
        Dim i As Integer = 0
        Dim G As Integer = (Form1.dgv_sensor).Rows.Count
        Dim Z As Integer = 0
        Dim Status As String = ""
        Dim Fehlermeldung As String = ""
        Dim alarm As Boolean = False
        Dim Mail As New CL_Mail
        Dim MailBody As String = ""


        db.Sensor_Network_auslesen()


        'durchläuft jede auszuwertene Zeile in der Datenbank Network
        While i < db.Network_Counter

            'ist die Bedingung wahr, wird die Funktion CL_DB_Network.Sensor_aktiv_Network_auslesen aufgerufen um die konkreten Werte aktuell aus der DB auszulesen
            db.Sensor_aktiv_Network_auslesen(db.Network(i, 0))
            'Wenn der jeweillige Sensor aktiv ist wird der Status vom Sensor ausgewertet
            Z = 0
            While Z < G
                ' Grid rows are matched by "network" plus the sensor ID in the first column. G is
                ' read once, so every sensor scans all rows.
                If (Form1.dgv_sensor)(0, Z).Value = ("network" & db.Network(i, 0)) Then
                    alarm = False
                    If db.aktiv_status = True Then
                        ' Stored values are bytes per second, and times 8 divided by 1024 gives
                        ' kbit/s, so 131072 becomes 1024. Download is rounded to whole numbers and
                        ' upload to two places.
                        If db.Network_Aktiv(2) <> "" And db.Network_Aktiv(3) <> "" Then Status = "Download: " & Math.Round(db.Network_Aktiv(2) * 8 / 1024, 0) & " kbit/s | Upload: " & Math.Round(db.Network_Aktiv(3) * 8 / 1024, 2) & " kbit/s" Else Status = "-"

                        Form1.dgv_sensor(8, Z).Value = Status
                        Form1.dgv_sensor(5, Z).Value = Status
                        Form1.dgv_sensor(7, Z).Value = db.Network_Aktiv(4)

                    End If


                End If
                Z = Z + 1
            End While
            i = i + 1
        End While

    End Sub
    Sub Werte_aktualisieren_einmal(ByVal ID As String)
        Dim ip4stats As IPv4InterfaceStatistics
        Dim down As Double = 0
        d_onetime = 0
        u_onetime = 0
        If CDbl(ID) < 0 Then
            'Netzwerksensor ist deaktiviert --> Nothing to do
        Else
            ' Takes two reads one second apart. With 5,000,000 and then 5,131,072 bytes received,
            ' d_onetime ends as 131072.
            ip4stats = NetworkInterface.GetAllNetworkInterfaces()(ID).GetIPv4Statistics()
            d_onetime = ip4stats.BytesReceived.ToString
            u_onetime = ip4stats.BytesSent.ToString
            warte(1)
            ip4stats = NetworkInterface.GetAllNetworkInterfaces()(ID).GetIPv4Statistics()
            d_onetime = ip4stats.BytesReceived.ToString - d_onetime
            u_onetime = ip4stats.BytesSent.ToString - u_onetime
        End If
    End Sub
    ''' <summary>
    ''' Busy wait measured in OLE date days, so 1 second is about 0.0000116 days. DoEvents lets
    ''' other UI events run during the wait, so their handlers can run in the middle of a caller.
    ''' </summary>
    Sub warte(ByVal Sekunden As Double)
        Dim WARTEBIS As Double
        Dim WARTESTART As Double
        ' ToOADate counts days, and a day has 86400 seconds.
        Sekunden = Sekunden / 86400
        WARTESTART = DateTime.Now.ToOADate
        WARTEBIS = WARTESTART + Sekunden
        While DateTime.Now.ToOADate < WARTEBIS
            Application.DoEvents()
        End While
    End Sub
    ''' <summary>
    ''' The loop does not stop at a match, so the last matching index wins. The index is only valid
    ''' for the order GetAllNetworkInterfaces returns.
    ''' </summary>
    Function ID_From_MAC(ByVal MAC As String) As Integer
        Dim ret As Integer = -1
        Dim c As Integer = 0
        Networkadapter_counter = NetworkInterface.GetAllNetworkInterfaces.Length
        While c < Networkadapter_counter

            If NetworkInterface.GetAllNetworkInterfaces()(c).GetPhysicalAddress().ToString = MAC Then
                ret = c
            End If
            c = c + 1
        End While
        Return ret
    End Function

    Sub Speed_of_Networkadapter(ByVal ID As String)
        Dim ip4stats As IPv4InterfaceStatistics
        Dim down As Double = 0

        ' These are totals since the counters began, multiplied by 8 into bits, not rates.
        ip4stats = NetworkInterface.GetAllNetworkInterfaces()(ID).GetIPv4Statistics()
        Download = ip4stats.BytesReceived.ToString * 8
        Upload = ip4stats.BytesSent.ToString * 8

    End Sub


    Sub Network_adapters2()
        Dim c As Integer = 0
        Networkadapter_counter = NetworkInterface.GetAllNetworkInterfaces.Length

        While c < Networkadapter_counter
            Networkadapter(c, 0) = NetworkInterface.GetAllNetworkInterfaces()(c).Name
            Networkadapter(c, 1) = NetworkInterface.GetAllNetworkInterfaces()(c).Description
            ' PhysicalAddress.ToString gives the hex digits without separators, the same form
            ' ID_From_MAC compares against.
            Networkadapter(c, 2) = NetworkInterface.GetAllNetworkInterfaces()(c).GetPhysicalAddress().ToString
            c = c + 1
        End While
    End Sub
    Sub Network_Adapter()

        Dim pcg As New PerformanceCounterCategory("Network Interface")
        Dim nics() As String = pcg.GetInstanceNames
        Dim i As Integer
        Dim pcSent(nics.Length - 1) As PerformanceCounter
        Dim pcReceived(nics.Length - 1) As PerformanceCounter

        While i < 1000
            Networkadapter(i, 0) = ""
            Networkadapter(i, 1) = ""
            Networkadapter(i, 2) = ""
            i = i + 1
        End While

        Networkadapter_counter = 0


        For i = 0 To nics.Length - 1
            pcSent(i) = New PerformanceCounter("Network Interface", "Bytes Sent/sec", nics(i), True)
            pcReceived(i) = New PerformanceCounter("Network Interface", "Bytes received/sec", nics(i), True)
        Next

        For i = 0 To nics.Length - 1

            Networkadapter(i, 0) = nics(i)
            ' A rate counter's first NextValue call has no earlier sample to compare with, so
            ' these first readings are normally 0.
            Networkadapter(i, 1) = pcReceived(i).NextValue
            Networkadapter(i, 2) = pcSent(i).NextValue
        Next

        Networkadapter_counter = nics.Length

    End Sub
End Class
