Imports System.Reflection

Public Class MainWindowTests

    ''' <summary>
    ''' One service per line with fields split by '|'; the second service names a lock file, and the
    ''' tests make it run or stop by writing or deleting that file in the host folder.
    ''' </summary>
    Private Const Dienste As String = "Spooler|Print Spooler|Stopped" & vbLf & "lorritra-standalone|lorritra standalone|lock|data|lorritraservice.exe"
    ''' <summary>
    ''' The banner suffix shown while that service counts as stopped.
    ''' </summary>
    Private Const Gestoppt As String = "  |  lorritra-standalone service stopped"

    ' The five-minute status timer's tick.
    Private Shared Sub Status_Tick(main As Form1)
        ' The handler is not public, so it is called by reflection with a null sender and empty
        ' event args.
        main.GetType().GetMethod("Timer_Status_auslesen_Tick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Window_shows_each_sensor_with_its_state_and_the_warnings_in_order()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste)
            Dim hdd As New CL_DB_HDD
            hdd.Sensor_Volume_eintragen("/", "root", "more than", 1, "KB")
            ' Turning off the storage sensor's mail flag is what makes the Notification column
            ' read disabled for it.
            hdd.Mail_Aktiv_Update("1", 0)
            Call New CL_DB_Services().Sensor_Service_eintragen("Spooler", "Print Spooler")
            ' One storage reading is taken before the window opens, so its state is already
            ' evaluated when the grid fills.
            Call New CL_HDD().hdd_aktualisieren_aktiv()
            Dim main = Hauptfenster()
            Assert.Equal("LORRITRA - VERSION: " & main.Version, main.Text)
            Dim banner = Teil(main, "lb_demo")
            Assert.Equal("Demo days left: 30  |  CHECK MAIL SERVER SETTINGS" & Gestoppt, banner.Text)
            Dim grid As DataGridView = Teil(main, "dgv_sensor")
            Assert.Equal({"storage_free1", "service1"}, Zeilen(grid, 0))
            Assert.False(grid.Columns(0).Visible)
            ' The broken storage rule is red, the service without a reading yet green; the
            ' Notification column shows the mail flag, off for the storage sensor.
            Assert.StartsWith("ALARM", CStr(grid.Rows(0).Cells(8).Value))
            ' Cell 8 holds the status text and cell 1 carries the state colour.
            Assert.Equal(Color.FromArgb(245, 21, 24), grid.Rows(0).Cells(1).Style.BackColor)
            Assert.Equal(Color.LightGreen, grid.Rows(1).Cells(1).Style.BackColor)
            Assert.Equal({"disabled", "enabled"}, Zeilen(grid, 6))

            ' Once the service runs, the next status tick drops its warning; stopped, it comes back once.
            File.WriteAllText(Path.Combine(host.Folder, "lock"), Diagnostics.Process.GetCurrentProcess().Id.ToString())
            Status_Tick(main)
            Assert.Equal("Demo days left: 30  |  CHECK MAIL SERVER SETTINGS", banner.Text)
            File.Delete(Path.Combine(host.Folder, "lock"))
            Status_Tick(main)
            ' The second tick checks that a repeated stopped state leaves the suffix in the banner
            ' only once.
            Status_Tick(main)
            Assert.Equal("Demo days left: 30  |  CHECK MAIL SERVER SETTINGS" & Gestoppt, banner.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Filter_text_and_toggle_choose_the_rows()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste)
            Dim ping As New CL_DB_PING
            ping.Sensor_PING_eintragen("127.0.0.1")
            ping.Sensor_PING_eintragen("127.0.0.2")
            ' Ping sensor 2 is disabled, so the default view lists only the enabled one.
            ping.Sensor_Aktiv_Status_Update("2", 0)
            Call New CL_DB_Services().Sensor_Service_eintragen("Spooler", "Print Spooler")
            Dim main = Hauptfenster()
            Dim grid As DataGridView = Teil(main, "dgv_sensor")
            Assert.Equal({"service1", "ping1"}, Zeilen(grid, 0))
            ' "spool" matches "Spooler", so the filter ignores case.
            Teil(main, "tb_filter").Text = "spool"
            Assert.Equal({"service1"}, Zeilen(grid, 0))
            ' The toggle switches the grid to disabled sensors, greys their rows and relabels
            ' itself for the way back.
            CType(Teil(main, "tb_inactive"), CheckBox).Checked = True
            Assert.Equal({"ping2"}, Zeilen(grid, 0))
            Assert.Equal("Show Enabled Sensors", Teil(main, "Label2").Text)
            Assert.Equal(Color.LightGray, grid.Rows(0).Cells(1).Style.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Expired_demo_stops_the_evaluation()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste)
            Call New CL_Lizenz().Demo_Start()
            ' Thirty days back makes the demo period expire before the window opens.
            Demo_Start_verschieben(-30)
            Dim hdd As New CL_DB_HDD
            hdd.Sensor_Volume_eintragen("/", "root", "more than", 1, "KB")
            Call New CL_HDD().hdd_aktualisieren_aktiv()
            Dim main = Hauptfenster()
            Assert.Equal("Demo period has expired  |  CHECK MAIL SERVER SETTINGS" & Gestoppt, Teil(main, "lb_demo").Text)
            Status_Tick(main)
            Klick(main, "Guna2Button1")
            ' With the demo expired, the evaluation leaves -1 as the status and raises no alarm.
            Assert.Equal("-1", CStr(Sensorzeile("storage_free1").Cells(8).Value))
            Assert.False(hdd.Get_Alarm_Status(1))
        End Using
    End Sub

    <Fact>
    Public Sub Collection_timer_stores_readings_of_each_type_at_its_interval()
        TestData.Fresh()
        Using host As New TestHost("services", Dienste)
            Call New CL_DB_HDD().Sensor_Volume_eintragen("/", "root", "less than", 1, "KB")
            Call New CL_DB_CPU().Sensor_CPU_eintragen()
            Dim main = Hauptfenster()
            Assert.Equal(60000.0, main.Timer_All.Interval)
            ' Two ticks in a row: storage (300 s by default) is read on the first only, CPU on each.
            main.Timer_All.AutoReset = False
            main.Timer_All.Interval = 10
            For tick = 1 To 2
                Dim anzahl_cpu = tick
                main.Timer_All.Start()
                ' Each tick must add one CPU row, so after tick n there are n rows.
                Assert.True(Warten(Function() Datenzeilen("datacpu") = anzahl_cpu, 10))
            Next
            ' Storage, at its 300 s default interval, is read on the first tick only.
            Assert.Equal(1L, Datenzeilen("datahdd"))
        End Using
    End Sub
End Class
