Imports System.Reflection
Imports Mono.Data.Sqlite

Public Class MainWindowTests

    Private Const Dienste As String = "Spooler|Print Spooler|Stopped" & vbLf & "lorritra-standalone|lorritra standalone|lock|data|lorritraservice.exe"
    Private Const Gestoppt As String = "  |  lorritra-standalone service stopped"

    ' The program's start: a new default Form1 is shown, so Form1_Load runs.
    Private Shared Function Hauptfenster() As Form1
        Dim main = CType(Standard("Form1", neu:=True), Form1)
        main.Show()
        Return main
    End Function

    Private Shared Function Zeilen(main As Form1) As DataGridViewRow()
        Return CType(Teil(main, "dgv_sensor"), DataGridView).Rows.Cast(Of DataGridViewRow).ToArray()
    End Function

    ' The five-minute status timer's tick.
    Private Shared Sub Status_Tick(main As Form1)
        main.GetType().GetMethod("Timer_Status_auslesen_Tick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function Anzahl(datei As String) As Integer
        Using con As New SqliteConnection("Data Source=" & datei)
            con.Open()
            Using cmd As New SqliteCommand("SELECT COUNT(*) FROM Data", con)
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Window_shows_each_sensor_with_its_state_and_the_warnings_in_order()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste)
            Dim hdd As New CL_DB_HDD
            hdd.Sensor_Volume_eintragen("/", "root", "more than", 1, "KB")
            hdd.Mail_Aktiv_Update("1", 0)
            Call New CL_DB_Services().Sensor_Service_eintragen("Spooler", "Print Spooler")
            Call New CL_HDD().hdd_aktualisieren_aktiv()
            Dim main = Hauptfenster()
            Try
                Assert.Equal("LORRITRA - VERSION: " & main.Version, main.Text)
                Dim banner = Teil(main, "lb_demo")
                Assert.Equal("Demo days left: 30  |  CHECK MAIL SERVER SETTINGS" & Gestoppt, banner.Text)
                Dim reihe = Zeilen(main)
                Assert.Equal({"storage_free1", "service1"}, reihe.Select(Function(r) CStr(r.Cells(0).Value)))
                Assert.False(reihe(0).Cells(0).OwningColumn.Visible)
                ' The broken storage rule is red, the service without a reading yet green; the
                ' Notification column shows the mail flag, off for the storage sensor.
                Assert.StartsWith("ALARM", CStr(reihe(0).Cells(8).Value))
                Assert.Equal(Color.FromArgb(245, 21, 24), reihe(0).Cells(1).Style.BackColor)
                Assert.Equal(Color.LightGreen, reihe(1).Cells(1).Style.BackColor)
                Assert.Equal({"disabled", "enabled"}, reihe.Select(Function(r) CStr(r.Cells(6).Value)))

                ' Once the service runs, the next status tick drops its warning; stopped, it comes back once.
                File.WriteAllText(Path.Combine(host.Folder, "lock"), Diagnostics.Process.GetCurrentProcess().Id.ToString())
                Status_Tick(main)
                Assert.Equal("Demo days left: 30  |  CHECK MAIL SERVER SETTINGS", banner.Text)
                File.Delete(Path.Combine(host.Folder, "lock"))
                Status_Tick(main)
                Status_Tick(main)
                Assert.Equal("Demo days left: 30  |  CHECK MAIL SERVER SETTINGS" & Gestoppt, banner.Text)
            Finally
                main.Timer_All.Stop()
                main.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Filter_text_and_toggle_choose_the_rows()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste)
            Dim ping As New CL_DB_PING
            ping.Sensor_PING_eintragen("127.0.0.1")
            ping.Sensor_PING_eintragen("127.0.0.2")
            ping.Sensor_Aktiv_Status_Update("2", 0)
            Call New CL_DB_Services().Sensor_Service_eintragen("Spooler", "Print Spooler")
            Dim main = Hauptfenster()
            Try
                Dim ids = Function() Zeilen(main).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
                Assert.Equal({"service1", "ping1"}, ids())
                Teil(main, "tb_filter").Text = "spool"
                Assert.Equal({"service1"}, ids())
                CType(Teil(main, "tb_inactive"), CheckBox).Checked = True
                Assert.Equal({"ping2"}, ids())
                Assert.Equal("Show Enabled Sensors", Teil(main, "Label2").Text)
                Assert.Equal(Color.LightGray, Zeilen(main)(0).Cells(1).Style.BackColor)
            Finally
                main.Timer_All.Stop()
                main.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Expired_demo_stops_the_evaluation()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste)
            Call New CL_Lizenz().Demo_Start()
            Using con As New SqliteConnection("Data Source=data1")
                con.Open()
                Using cmd As New SqliteCommand("UPDATE Demo SET Startdatum = datetime(Startdatum, '-30 days')", con)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Dim hdd As New CL_DB_HDD
            hdd.Sensor_Volume_eintragen("/", "root", "more than", 1, "KB")
            Call New CL_HDD().hdd_aktualisieren_aktiv()
            Dim main = Hauptfenster()
            Try
                Assert.Equal("Demo period has expired  |  CHECK MAIL SERVER SETTINGS" & Gestoppt, Teil(main, "lb_demo").Text)
                Status_Tick(main)
                CType(Teil(main, "Guna2Button1"), Button).PerformClick()
                Assert.Equal("-1", CStr(Zeilen(main)(0).Cells(8).Value))
                Assert.False(hdd.Get_Alarm_Status(1))
            Finally
                main.Timer_All.Stop()
                main.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Collection_timer_stores_readings_of_each_type_at_its_interval()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste)
            Call New CL_DB_HDD().Sensor_Volume_eintragen("/", "root", "less than", 1, "KB")
            Call New CL_DB_CPU().Sensor_CPU_eintragen()
            Dim main = Hauptfenster()
            Try
                Assert.Equal(60000.0, main.Timer_All.Interval)
                ' Two ticks in a row: storage (300 s by default) is read on the first only, CPU on each.
                main.Timer_All.Stop()
                main.Timer_All.AutoReset = False
                main.Timer_All.Interval = 10
                For tick = 1 To 2
                    Dim anzahl_cpu = tick
                    main.Timer_All.Start()
                    Assert.True(Warten(Function() Anzahl("datacpu") = anzahl_cpu, 10))
                Next
                Assert.Equal(1, Anzahl("datahdd"))
            Finally
                main.Close()
            End Try
        End Using
    End Sub
End Class
