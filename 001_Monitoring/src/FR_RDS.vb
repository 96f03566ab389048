''' <summary>
''' Shows a window that lists Remote Desktop related Windows services and a session count, and lets
''' the user either go back or add a sensor. On load, one CL_User instance runs GetSessions, then
''' the label gets Logged_Anzahl and the grid gets one row per service name that Service_Exist
''' accepts. The close button returns to FR_Sensors_WindowsServer. The add button calls CL_DB_User
''' and CL_User, refreshes Form1's grid, and closes.
''' </summary>
Public Class FR_RDS
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        ' The default instance of FR_Sensors_WindowsServer is shown before this form closes, so
        ' the user lands back on that window.
        FR_Sensors_WindowsServer.Show()
        Me.Close()
    End Sub

    Private Sub FR_RDS_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim CL_User As New CL_User
        Dim running As Boolean = False
        Dim statusText As String = ""
        ' GetSessions runs on this same instance before Logged_Anzahl is read for the label.
        CL_User.GetSessions()

        ' The grid is emptied first, so it holds only the rows added during this load.
        dgv_services.Rows.Clear()
        lb_user.Text = CStr(CL_User.Logged_Anzahl)

        ' All five blocks repeat one pattern: a name for which Service_Exist is false adds no row,
        ' so the grid ends with zero to five rows. statusText is set in each block before it is
        ' used.
        If CL_User.Service_Exist("rdms") Then
            running = CL_User.Service_running("rdms")
            If running Then
                statusText = "running"
            Else
                statusText = "stopped"
            End If
            dgv_services.Rows.Add(CL_User.Service_FrindlyName_from_name("rdms"), statusText)
        End If

        If CL_User.Service_Exist("tscpubrpc") Then
            running = CL_User.Service_running("tscpubrpc")
            If running Then
                statusText = "running"
            Else
                statusText = "stopped"
            End If
            dgv_services.Rows.Add(CL_User.Service_FrindlyName_from_name("tscpubrpc"), statusText)
        End If

        If CL_User.Service_Exist("tssdis") Then
            running = CL_User.Service_running("tssdis")
            If running Then
                statusText = "running"
            Else
                statusText = "stopped"
            End If
            dgv_services.Rows.Add(CL_User.Service_FrindlyName_from_name("tssdis"), statusText)
        End If

        If CL_User.Service_Exist("termservice") Then
            running = CL_User.Service_running("termservice")
            If running Then
                statusText = "running"
            Else
                statusText = "stopped"
            End If
            dgv_services.Rows.Add(CL_User.Service_FrindlyName_from_name("termservice"), statusText)
        End If

        If CL_User.Service_Exist("termservlicensing") Then
            running = CL_User.Service_running("termservlicensing")
            If running Then
                statusText = "running"
            Else
                statusText = "stopped"
            End If
            dgv_services.Rows.Add(CL_User.Service_FrindlyName_from_name("termservlicensing"), statusText)
        End If
    End Sub
    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click

        Dim CL_DB_User As New CL_DB_User
        Dim CL_User As New CL_User

        ' The calls run in this fixed order on fresh instances. Afterwards the form closes without
        ' reopening FR_Sensors_WindowsServer, unlike bt_close.
        CL_DB_User.Sensor_eintragen()
        CL_User.aktualisieren_aktiv()
        Form1.DGV_einlesen()
        Me.Close()

    End Sub

End Class
