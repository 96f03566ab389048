Imports System.Globalization
Imports System.Threading

Public Class DataTests

    ' A DHCP sensor goes in with its flags as double-quoted literals, comes back with them set,
    ' and its newest reading is the last one written (TOP 1 ... ORDER BY [ID] DESC), stamped now.
    <Fact>
    Public Sub Dhcp_sensor_and_its_readings_round_trip()
        TestData.Fresh()
        Dim db As New CL_DB_DHCP
        db.Sensor_DHCP_eintragen("10")
        db.Sensor_DHCP_auslesen()
        Assert.Equal(1, db.DHCP_counter)
        Dim id As String = db.DHCP(0, 0)
        Assert.Equal("10", db.DHCP(0, 1))
        Assert.True(db.Sensor_DHCP_Status_aktiv(id))
        Assert.True(db.Mail_aktiv_DHCP(id))

        db.Sensor_DHCP_Data_eintragen(id, "5")
        db.Sensor_DHCP_Data_eintragen(id, "7")
        db.Sensor_aktiv_DHCP_auslesen(id)
        Assert.Equal("7", db.DHCP_aktiv(2))
        Assert.InRange(CDate(db.DHCP_aktiv(3)), Date.Now.AddMinutes(-1), Date.Now)
    End Sub

    ' The service opens datadhcp by the same relative name in its working directory.
    <Fact>
    Public Sub Service_reads_the_sensor_the_program_wrote()
        TestData.Fresh()
        Call New CL_DB_DHCP().Sensor_DHCP_eintragen("25")
        Dim service As New lorritra_service.CL_DB_DHCP
        service.Sensor_DHCP_auslesen()
        Assert.Equal(1, service.DHCP_counter)
        Assert.Equal("25", service.DHCP(0, 1))
    End Sub

    ' DELETE * FROM removes the one sensor only.
    <Fact>
    Public Sub Deleting_a_sensor_keeps_the_others()
        TestData.Fresh()
        Dim db As New CL_DB_DHCP
        db.Sensor_DHCP_eintragen("1")
        db.Sensor_DHCP_eintragen("2")
        db.Sensor_DHCP_auslesen()
        Dim first As String = db.DHCP(0, 0)
        db.Sensor_DHCP_Loeschen(first)
        db.Sensor_DHCP_auslesen()
        Assert.Equal(1, db.DHCP_counter)
        Assert.Equal("2", db.DHCP(0, 1))
    End Sub

    ' Timestamps written as text (CStr(Date.Now)) sort by time, not by their text: a logon
    ' written in German format and a later logout in US format come back newest first.
    <Fact>
    Public Sub Text_timestamps_are_ordered_by_time()
        TestData.Fresh()
        Dim db As New CL_DB_User
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
            db.User_Status_add("1", "1", 1)
            Thread.Sleep(1100)
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            db.User_Status_add("1", "1", 0)
            db.Sensor_Analyse_Logons_auslesen("1")
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal("logout", db.Logon_Analyse(0, 2))
        Assert.Equal("logon", db.Logon_Analyse(1, 2))
    End Sub
End Class
