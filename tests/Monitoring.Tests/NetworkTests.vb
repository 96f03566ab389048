Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Threading

Public Class NetworkTests

    <Fact>
    Public Sub Traffic_on_the_loopback_adapter_is_stored_and_charted()
        TestData.Fresh()
        ' The sensor is keyed by the first loopback adapter's physical address and name.
        Dim lo = NetworkInterface.GetAllNetworkInterfaces().First(Function(n) n.NetworkInterfaceType = NetworkInterfaceType.Loopback)
        Dim db As New CL_DB_Network
        db.Sensor_Network_eintragen(lo.GetPhysicalAddress().ToString(), lo.Name)
        Dim net As New CL_Network
        ' The first pass gives the quiet baseline that later readings are compared against.
        net.Network_aktualisieren_aktiv()
        db.Sensor_aktiv_Network_auslesen("1")
        ' Index 2 of Network_Aktiv holds download and index 3 upload, as read below.
        Dim ruhig As Double = CDbl(db.Network_Aktiv(2))

        ' About 8 MB a second through 127.0.0.1 while the second reading is taken.
        Dim empfaenger As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
        Dim ziel = CType(empfaenger.Client.LocalEndPoint, IPEndPoint)
        Dim senden As Boolean = True
        Dim sender As New Thread(Sub()
                                     Using u As New UdpClient()
                                         Dim paket(8191) As Byte
                                         ' Volatile.Read makes the loop see the main thread's
                                         ' write of False, so the thread ends.
                                         While Volatile.Read(senden)
                                             u.Send(paket, paket.Length, ziel)
                                             Thread.Sleep(1)
                                         End While
                                     End Using
                                 End Sub)
        sender.Start()
        Try
            ' The second reading is taken while the sender thread is pushing packets.
            net.Network_aktualisieren_aktiv()
        Finally
            senden = False
            ' The thread is joined before the receiver closes, so no send targets a closed socket.
            sender.Join()
            empfaenger.Close()
        End Try

        db.Sensor_aktiv_Network_auslesen("1")
        Dim download As Double = CDbl(db.Network_Aktiv(2))
        Dim upload As Double = CDbl(db.Network_Aktiv(3))
        Assert.True(download > ruhig + 1000000, download & " after " & ruhig)
        Assert.True(upload > 1000000, CStr(upload))
        ' With only these readings stored, both the day graph and the current hour's graph must
        ' peak at this reading.
        db.Sensor_graph_Volume_auslesen("1", Date.Today)
        Assert.Equal(download, db.Download_Max)
        Assert.Equal(upload, db.Upload_Max)
        db.Sensor_graph_Volume_auslesen24("1", Date.Today, Date.Now.Hour)
        Assert.Equal(download, db.Download_Max)
    End Sub
End Class
