''' <summary>
''' Info dialog: on load it shows the version, startup folder, OS name, version and bitness; closing
''' returns to the settings form, and the link label opens its stored address.
''' </summary>
Public Class FR_Settings_Info

    Private Sub FR_Settings_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lb_version.Text = "LORRITRA - VERSION: " & Form1.Version

        tb_dir.Text = Application.StartupPath

        lb_win.Text = "Operating system: " & My.Computer.Info.OSFullName
        lb_win2.Text = "Operating system: " & My.Computer.Info.OSVersion

        If Environment.Is64BitOperatingSystem = True Then
            lb_system.Text = "Windows platform: 64-Bit-System"
        Else
            lb_system.Text = "Windows platform: 32-Bit-System"
        End If

        ' Only the first 19 label characters are clickable; their stored address is opened by the
        ' click handler.
        LinkLabel1.Links.Add(0, 19, "https://sample-vendor.example")

    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Settings.Show()
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(e.Link.LinkData.ToString())
    End Sub
End Class
