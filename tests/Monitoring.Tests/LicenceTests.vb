Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports Mono.Data.Sqlite

Public Class LicenceTests

    ' Moves the first demo start in data1 by the given days (negative: into the past).
    Private Shared Sub Demo_Start_verschieben(tage As Integer)
        Using con As New SqliteConnection("Data Source=data1")
            con.Open()
            Using cmd As New SqliteCommand("UPDATE Demo SET Startdatum = datetime(Startdatum, @tage) WHERE ID = (SELECT MIN(ID) FROM Demo)", con)
                cmd.Parameters.AddWithValue("@tage", tage & " days")
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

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
            Dim forms = GetType(Form1).Assembly.GetType("Monitoring.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
            forms.GetType().GetProperty("Form1").SetValue(forms, Nothing)
            Dim form As New FR_Lizenz
            form.Show()
            form.Controls.Find("tb_key", True).Single().Text = "AAAA-BBBB-CCCC-DDDD"

            ' The answer comes in a message box: a timer in its message loop reads and closes it.
            Dim meldung As String = ""
            Dim timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    If box Is Nothing Then Return
                    timer.Stop()
                    meldung = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
                    box.Close()
                End Sub
            timer.Start()
            CType(form.Controls.Find("bt_activate", True).Single(), Button).PerformClick()

            Assert.Equal("Activation server not reachable!", meldung)
            Assert.True(form.Controls.Find("tb_key", True).Single().Visible)
            Dim lizenz As New CL_Lizenz
            Assert.Equal("", lizenz.Lizenz_auslesen_DB(lizenz.HardwareID()))
            form.Close()
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub
End Class
