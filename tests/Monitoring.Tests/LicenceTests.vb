Imports System.Net
Imports System.Net.Sockets

Public Class LicenceTests

    <Fact>
    Public Sub Demo_counts_down_from_the_first_start_and_expires()
        TestData.Fresh()
        Dim lizenz As New CL_Lizenz
        Assert.False(lizenz.Demo_Eintrag_vorhanden())
        lizenz.Demo_Start()
        Assert.True(lizenz.Demo_Eintrag_vorhanden())
        Assert.Equal(30, lizenz.RestDemo_Days())
        Assert.True(lizenz.Lizenz_check())

        ' A later start of the program does not restart the period.
        Demo_Start_verschieben(-29)
        lizenz.Demo_Start()
        Assert.Equal(1, lizenz.RestDemo_Days())
        Assert.True(lizenz.Lizenz_check())

        ' A trial start as old as the demo period: expired.
        Demo_Start_verschieben(-1)
        Assert.Equal(0, lizenz.RestDemo_Days())
        Assert.False(lizenz.Lizenz_check())

        ' Setting the clock back before the start does not bring the days back.
        Demo_Start_verschieben(40)
        Assert.Equal(0, lizenz.RestDemo_Days())
        Assert.False(lizenz.Lizenz_check())
    End Sub

    ' With the demo expired, neither the main window's one-minute timer nor the service collects or mails.
    <Fact>
    Public Sub Expired_demo_stops_the_collectors_of_the_program_and_the_service()
        TestData.Fresh()
        Using host As New TestHost("services", "Spooler|Print Spooler|Stopped"), sink = Mailserver()
            Call New CL_DB_CPU().Sensor_CPU_eintragen()
            Call New CL_DB_Services().Sensor_Service_eintragen("Spooler", "Print Spooler")
            Dim dienst = ServiceTests.Dienst()
            Demo_Start_verschieben(-31)

            Dim main As Form = Standard("Form1", True)
            main.GetType().GetMethod("MyTickHandler_Timer_All", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
            dienst.Zeitplan_ausfuehren()
            sink.Stop()

            Assert.Equal({0L, 0L}, {Datenzeilen("datacpu"), Datenzeilen("dataservices")})
            Assert.Empty(sink.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Key_is_refused_when_the_activation_server_cannot_be_reached()
        ' The activation goes through a proxy on a closed port of 127.0.0.1, so nothing leaves
        ' this machine.
        Dim frei As New TcpListener(IPAddress.Loopback, 0)
        frei.Start()
        Dim port = CType(frei.LocalEndpoint, IPEndPoint).Port
        frei.Stop()
        Dim proxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
        Try
            TestData.Fresh()
            Standard("Form1", True)
            Dim form As New FR_Lizenz
            form.Show()
            Teil(form, "tb_key").Text = "AAAA-BBBB-CCCC-DDDD"

            ' The answer comes in a message box.
            Assert.Equal({"Activation server not reachable!"}, Klick(form, "bt_activate"))
            Assert.True(Teil(form, "tb_key").Visible)
            Dim lizenz As New CL_Lizenz
            Assert.Equal("", lizenz.Lizenz_auslesen_DB(lizenz.HardwareID()))
            form.Close()
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub
End Class
