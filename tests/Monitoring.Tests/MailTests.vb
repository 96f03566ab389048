''' <summary>
''' Drives the mail-related forms and collectors against a local SMTP sink and checks what arrives
''' there or is stored. The SSL theory presses the server form's test button; a timer running inside
''' the modal test-mail form's message loop then fills in the recipient, sends, and copies the
''' status label back before closing it. The other tests cover recipient routing for ping alarms,
''' adding and deleting recipients for each sensor key and for the global list, and saving SMTP
''' settings so the form shows them again. Each test starts from TestData.Fresh, so no state carries
''' over between them.
''' </summary>
Public Class MailTests

    ' With SSL ticked (TLS 1.2 chosen) the mail must not go in plain text to a server that offers
    ' no encryption, as the sink does.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Test_button_of_the_mail_server_form_sends_through_the_test_mail_form(ssl As Boolean)
        TestData.Fresh()
        Using sink As New SmtpSink()
            Dim form As New FR_Settings_Mail
            form.Show()
            Teil(form, "TXB_SMTPServer").Text = "127.0.0.1"
            Teil(form, "TXB_FromMail").Text = "monitor@example.test"
            Teil(form, "TXB_FromName").Text = "Monitoring"
            ' The port comes from the sink, so the form's mail goes to this local listener and
            ' nowhere else.
            Teil(form, "TXB_Port").Text = CStr(sink.Port)
            CType(Teil(form, "CB_SSL"), CheckBox).Checked = ssl
            ' Index 2 is the TLS 1.2 entry named above; the save test finds the same index stored
            ' as tls = 2.
            CType(Teil(form, "CB_TLS"), ComboBox).SelectedIndex = 2

            ' FR_Testmail opens modally: a timer in its message loop types the address and sends.
            Dim status As String = ""
            ' Klick on bt_test does not return while FR_Testmail is open modally, so the work is
            ' done from a timer whose Tick fires inside that modal loop.
            Dim timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim testmail = Application.OpenForms.OfType(Of FR_Testmail)().FirstOrDefault()
                    ' Until the modal form exists, the tick returns and the timer keeps polling
                    ' every 100 ms.
                    If testmail Is Nothing Then Return
                    ' Stopped first, so a later tick cannot fill in the form or send a second time
                    ' while this send runs.
                    timer.Stop()
                    Teil(testmail, "tb_mail").Text = "admin@example.test"
                    Klick(testmail, "bt_send")
                    ' The label is read before Close, while the form and its controls still exist.
                    status = Teil(testmail, "lb_status").Text
                    ' Closing the modal form ends its loop, which lets the Klick on bt_test
                    ' return.
                    testmail.Close()
                End Sub
            timer.Start()
            ' By the time this returns, the timer has run and status holds the test-mail form's
            ' result.
            Klick(form, "bt_test")
            form.Close()

            ' With SSL ticked, the sink offers no encryption, so the send must fail and nothing
            ' may arrive.
            If ssl Then
                Assert.Equal("Error while sending!", status)
                Assert.Empty(sink.Messages)
                Return
            End If
            Assert.Equal("Mail was sent successfully!", status)
            ' Single also proves that exactly one mail was sent.
            Dim mail = sink.Messages.Single()
            Assert.Equal({"admin@example.test"}, mail.To)
            Assert.Equal("Test Mail", mail.Subject)
        End Using
    End Sub

    <Fact>
    Public Sub Alarm_mail_goes_to_the_sensors_recipients_else_to_the_global_ones()
        TestData.Fresh()
        Using host As New TestHost(), sink = Mailserver()
            ' Two ping sensors that cannot answer (the resolver refuses the empty label); sensor 1
            ' has its own recipient, sensor 2 none.
            Dim db As New CL_DB_PING
            ' The test takes the first inserted sensor to be ID 1, which is the one given its own
            ' recipient below.
            db.Sensor_PING_eintragen("no..such")
            db.Sensor_PING_eintragen("no..other")
            db.Mail_To_Add(1, "own@example.test")
            Hauptfenster()
            Dim ping As New CL_Ping
            ' Both passes run before the sink is read, so each unreachable sensor has been tried
            ' and evaluated.
            ping.PING_aktualisieren_aktiv()
            ping.ping_auslesen_aktiv()

            ' Mails are checked in sending order: sensor 1's to its own address, sensor 2's to the
            ' global recipient from TestData.Fresh, since this test adds none.
            Dim received = sink.Messages
            Assert.Equal(2, received.Count)
            Assert.Equal({"own@example.test"}, received(0).To)
            Assert.Equal(Environment.MachineName & ": no..such is unavailable", received(0).Subject)
            Assert.Equal({"admin@example.com"}, received(1).To)
        End Using
    End Sub

    ' One key per branch of the recipient form, as the settings forms pass them.
    <Theory>
    <InlineData("hdd")>
    <InlineData("service")>
    <InlineData("backup")>
    <InlineData("snmp")>
    <InlineData("event")>
    <InlineData("cpu")>
    <InlineData("smart")>
    <InlineData("ping")>
    <InlineData("net")>
    <InlineData("dhcp_service")>
    <InlineData("dhcp_ip")>
    <InlineData("rds_service")>
    Public Sub Recipient_is_added_to_and_removed_from_the_sensor_of_the_key(key As String)
        TestData.Fresh()
        Dim settings As New CL_DB_Settings
        ' This global recipient is what the grid shows while the sensor has no recipient of its
        ' own.
        settings.To_Mail_Eintragen("global@example.test")
        ' Sensor 7: its recipient row gets another ID than 7, so a delete by row ID misses.
        Dim form As New FR_Settings_Recipient With {.sensorname = key, .sensor_id = 7}
        form.Show()
        Dim grid = CType(Teil(form, "DGV_Mail_Addresses"), DataGridView)
        Assert.Equal({"global@example.test"}, Zeilen(grid, 0))

        Teil(form, "TXB_Mail").Text = "own@example.test"
        Klick(form, "BT_Add")
        ' Once the sensor has its own recipient, only that one is listed; the global one no longer
        ' shows.
        Assert.Equal({"own@example.test"}, Zeilen(grid, 0))

        ' BT_Delete acts on the current row, so row 0 is selected first.
        grid.CurrentCell = grid.Rows(0).Cells(0)
        Klick(form, "BT_Delete")
        ' After the delete, the grid falls back to the global list, showing that the sensor's own
        ' row really went.
        Assert.Equal({"global@example.test"}, Zeilen(grid, 0))
        form.Close()
    End Sub

    <Fact>
    Public Sub Global_recipient_clears_the_NO_RECIPIENTS_warning_and_is_removed_again()
        TestData.Fresh()
        ' A fresh main window supplies the banner that the recipient form edits.
        Dim banner = Teil(Standard("Form1", neu:=True), "lb_demo")
        ' The warning suffix is set by hand so the test can see adding a recipient remove it.
        banner.Text = "Demo days left: 30  |  NO RECIPIENTS"
        ' An empty sensor name with ID 0 opens the global recipient list.
        Dim form As New FR_Settings_Recipient With {.sensorname = "", .sensor_id = 0}
        form.Show()
        Dim grid = CType(Teil(form, "DGV_Mail_Addresses"), DataGridView)

        Teil(form, "TXB_Mail").Text = "admin@example.test"
        Klick(form, "BT_Add")
        Assert.Equal({"admin@example.test"}, Zeilen(grid, 0))
        Assert.Equal("Demo days left: 30", banner.Text)

        grid.CurrentCell = grid.Rows(0).Cells(0)
        Klick(form, "BT_Delete")
        ' Deleting the only global recipient empties the grid; the stored count then confirms the
        ' row was removed from the database too.
        Assert.Empty(Zeilen(grid, 0))
        Dim settings As New CL_DB_Settings
        settings.To_Mails_auslesen()
        Assert.Equal(0, settings.to_mail_counter)
        form.Close()
    End Sub

    <Fact>
    Public Sub Mail_server_form_saves_the_server_and_shows_it_again()
        TestData.Fresh()
        Dim main = CType(Standard("Form1", neu:=True), Form1)
        ' The flag and banner are set to the state a missing mail server leaves, which saving must
        ' clear.
        main.Status_Mail_Server = False
        Dim banner = Teil(main, "lb_demo")
        banner.Text = "Demo days left: 30  |  CHECK MAIL SERVER SETTINGS"
        Dim page = Standard("FR_Settings", neu:=True)
        page.Show()

        Klick(page, "bt_mail")
        Dim form = Application.OpenForms.OfType(Of FR_Settings_Mail)().Single()
        ' Before saving, the form shows the defaults from TestData.Fresh.
        Assert.Equal("smtp.server.com", Teil(form, "TXB_SMTPServer").Text)
        Assert.Equal("25", Teil(form, "TXB_Port").Text)
        Teil(form, "TXB_SMTPServer").Text = "mail.example.test"
        Teil(form, "TXB_FromMail").Text = "monitor@example.test"
        Teil(form, "TXB_FromName").Text = "Monitoring"
        Teil(form, "TXB_Username").Text = "monitor"
        Teil(form, "TXB_Password").Text = "secret"
        Teil(form, "TXB_Port").Text = "587"
        CType(Teil(form, "CB_SSL"), CheckBox).Checked = True
        CType(Teil(form, "CB_TLS"), ComboBox).SelectedIndex = 2
        ' Saving stores the settings, closes and disposes the form, sets Status_Mail_Server and
        ' strips the warning from the banner.
        Klick(form, "bt_save")

        Assert.True(form.IsDisposed)
        Assert.True(main.Status_Mail_Server)
        Assert.Equal("Demo days left: 30", banner.Text)
        Dim db As New CL_DB_Settings
        db.SMTP_Daten_auslesen()
        Assert.Equal({"mail.example.test", "monitor@example.test", "Monitoring", "monitor", "secret"},
                     {db.smtp_server, db.from_mail, db.from_name, db.smtp_user, db.smtp_password})
        ' The ticked SSL box is stored as 1 and the TLS choice as its combo index, 2.
        Assert.Equal({587, 1, 2}, {db.port, db.ssl, db.tls})

        ' Opening the form again reads the stored settings back into its controls, covering its
        ' load path.
        Klick(page, "bt_mail")
        Dim again = Application.OpenForms.OfType(Of FR_Settings_Mail)().Single()
        Assert.Equal("mail.example.test", Teil(again, "TXB_SMTPServer").Text)
        Assert.Equal("587", Teil(again, "TXB_Port").Text)
        Assert.True(CType(Teil(again, "CB_SSL"), CheckBox).Checked)
        Assert.Equal(2, CType(Teil(again, "CB_TLS"), ComboBox).SelectedIndex)
        again.Close()
        page.Close()
    End Sub
End Class
