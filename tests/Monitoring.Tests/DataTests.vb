Imports System.Globalization
Imports System.Threading

Public Class DataTests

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
