Public Class StorageTests

    Private Declare Function chmod Lib "libc" (path As String, mode As Integer) As Integer
    Private Declare Function seteuid Lib "libc" (euid As Integer) As Integer

    <Fact>
    Public Sub Added_sensor_is_evaluated_with_and_without_alarm()
        TestData.Fresh()
        Using host As New TestHost(), sink = Mailserver()
            Dim db As New CL_DB_HDD
            db.Sensor_Volume_eintragen("/", "root", "more than", 1, "KB")
            db.Sensor_Volume_eintragen("/", "root", "less than", 1, "KB")
            db.Update_Mail_Body(1, "$fsvolume ($fsdescription) $fscompare $fslimit $fsunit")
            Dim hdd As New CL_HDD
            hdd.hdd_aktualisieren_aktiv()
            Hauptfenster()

            hdd.Volumes_auslesen_aktiv()
            sink.Stop()

            ' One mail, for the broken rule: the sensor's own body, the default subject.
            Dim mail = Assert.Single(sink.Messages)
            Assert.Equal({"admin@example.com"}, mail.To)
            Assert.Equal(Environment.MachineName & ": low disk space", mail.Subject)
            Assert.Equal("/ (root) more than 1 KB", mail.Body)
            Assert.StartsWith("ALARM", CStr(Sensorzeile("storage_free1").Cells(8).Value))
            Assert.Equal(Color.Red, Sensorzeile("storage_free1").Cells(5).Style.ForeColor)
            Assert.True(db.Get_Alarm_Status(1))
            Assert.EndsWith(" KB free", CStr(Sensorzeile("storage_free2").Cells(8).Value))
            Assert.Equal(Color.Green, Sensorzeile("storage_free2").Cells(5).Style.ForeColor)
            Assert.False(db.Get_Alarm_Status(2))

            ' The alarm stays latched until it is reset.
            db.Volume_Sensor_Update(1, "/", "root", "less than", "1", "KB")
            hdd.Volumes_auslesen_aktiv()
            Assert.True(db.Get_Alarm_Status(1))
            db.Alarm_Reset("1")
            hdd.Volumes_auslesen_aktiv()
            Assert.False(db.Get_Alarm_Status(1))
        End Using
    End Sub

    <Fact>
    Public Sub Rule_compares_the_free_space_in_the_sensors_unit()
        TestData.Fresh()
        Using New TestHost()
            Dim volume As New Sensor_HDD
            Dim frei As Double = volume.available_space("/")
            Dim db As New CL_DB_HDD
            Dim einheiten = New Dictionary(Of String, Double) From {
                {"KB", frei / 1024}, {"MB", frei / 1024 ^ 2}, {"GB", frei / 1024 ^ 3}, {"TB", frei / 1024 ^ 4}, {"%", frei / volume.space("/") * 100}}
            For Each e In einheiten
                db.Sensor_Volume_eintragen("/", "", "less than", e.Value * 1.05, e.Key)
                db.Sensor_Volume_eintragen("/", "", "less than", e.Value * 0.95, e.Key)
            Next
            Dim hdd As New CL_HDD
            hdd.hdd_aktualisieren_aktiv()
            Hauptfenster()

            hdd.Volumes_auslesen_aktiv()

            For id = 1 To 10
                Assert.Equal(id Mod 2 = 1, db.Get_Alarm_Status(id))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Chart_of_a_day_shows_the_lowest_free_space_in_the_sensors_unit()
        TestData.Fresh()
        Dim db As New CL_DB_HDD
        db.Sensor_Volume_eintragen("/", "", "less than", 1, "TB")
        db.Sensor_HDD_Data_eintragen("1", 3 * 1024.0 ^ 4)
        db.Sensor_HDD_Data_eintragen("1", 2 * 1024.0 ^ 4)

        db.Sensor_graph_Volume_auslesen("1", Date.Today)
        Assert.Equal(2 * 1024.0 ^ 4, db.HDD_Min)
        Assert.Equal(3 * 1024.0 ^ 4, db.HDD_Max)
        db.Sensor_graph_Volume_auslesen("1", Date.Today.AddDays(-1))
        Assert.Equal(0.0, db.HDD_Max)

        Using chart As New FR_Analyse_Storage_Aavilable
            chart.Storage_ID = "1"
            chart.graphen24(Date.Today)
            Assert.Equal(2.0, Kurve(chart)(Date.Now.Hour).Y)
        End Using
    End Sub

    <Fact>
    Public Sub Treesize_lists_folders_then_files_largest_first()
        Dim root = Neuer_Ordner("treesize")
        Directory.CreateDirectory(Path.Combine(root, "big", "sub"))
        Directory.CreateDirectory(Path.Combine(root, "small"))
        File.WriteAllBytes(Path.Combine(root, "big", "sub", "a.bin"), New Byte(2 * 1048576 - 1) {})
        File.WriteAllBytes(Path.Combine(root, "big", "b.bin"), New Byte(1048576 - 1) {})
        File.WriteAllBytes(Path.Combine(root, "small", "c.bin"), New Byte(1048576 - 1) {})
        File.WriteAllBytes(Path.Combine(root, "d.txt"), New Byte(2 * 1048576 - 1) {})
        File.SetLastWriteTime(Path.Combine(root, "d.txt"), New Date(2020, 1, 2))
        File.SetLastAccessTime(Path.Combine(root, "d.txt"), New Date(2021, 3, 4))
        ' "part" holds 2 MB that can be read and a subfolder that cannot: the scan runs as nobody.
        Directory.CreateDirectory(Path.Combine(root, "part", "locked"))
        File.WriteAllBytes(Path.Combine(root, "part", "p.bin"), New Byte(2 * 1048576 - 1) {})
        File.WriteAllBytes(Path.Combine(root, "part", "locked", "q.bin"), New Byte(524288 - 1) {})
        chmod(Path.Combine(root, "part", "locked"), 0)
        Try
            Using tree As New FR_Treesize
                tree.Scan_Folder = root
                seteuid(65534)
                Try
                    tree.Show()
                Finally
                    seteuid(0)
                End Try
                Dim liste As ListView = Teil(tree, "ListView1")
                Assert.Equal({"big|3 MB|Directory", "part|2 MB|Directory", "small|1 MB|Directory", "d.txt|2 MB|File"}, Eintraege(liste))
                Assert.Equal(New Date(2020, 1, 2).ToShortDateString, liste.Items(3).SubItems(3).Text)

                ' Return on a folder opens it; the up button goes back.
                liste.FocusedItem = liste.Items(0)
                GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(liste, {EventArgs.Empty})
                Assert.Equal({"sub|2 MB|Directory", "b.bin|1 MB|File"}, Eintraege(liste))
                Assert.Equal("Folder: " & Path.Combine(root, "big"), Teil(tree, "lb_folder").Text)
                CType(Teil(tree, "bt_dir_up"), Button).PerformClick()
                Assert.Equal("big|3 MB|Directory", Eintraege(liste)(0))
            End Using
        Finally
            chmod(Path.Combine(root, "part", "locked"), &O700)
            Directory.Delete(root, True)
        End Try
    End Sub

    ' Name, size and type of each row of TreeSize's list.
    Private Shared Function Eintraege(liste As ListView) As String()
        Return liste.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(3).Select(Function(s) s.Text))).ToArray()
    End Function
End Class
