' Shows the running version and install folder, starts an update check on load, enables the update
' button when upc raises updateFound, and on click downloads and applies the update.
Imports updateSystemDotNet.updateController
Imports updateSystemDotNet.appEventArgs
Public Class FR_Settings_Update


    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Settings.Show()
        Close()
    End Sub

    Private Sub FR_Settings_Update_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lb_version.Text = "LORRITRA - VERSION: " & Form1.Version
        tb_dir.Text = Application.StartupPath


        upc.checkForUpdatesAsync()

        ' The link covers the first 19 characters of the label text; its LinkData is the address
        ' that LinkLabel1_LinkClicked opens.
        LinkLabel1.Links.Add(0, 19, "https://app.example")

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(e.Link.LinkData.ToString)
    End Sub

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles bt_update.Click
        upc.downloadUpdates()
        upc.applyUpdate()


    End Sub
    Private Sub upc_updateFound(sender As Object, e As updateFoundEventArgs) Handles upc.updateFound
        ' Takes the package at index Count - 1, the last in the list: with three packages, index
        ' 2.
        lb_new_version.Text = "NEW VERSION: " & upc.currentUpdateResult.newUpdatePackages(upc.currentUpdateResult.newUpdatePackages.Count - 1).releaseInfo.Version
        bt_update.Enabled = True

    End Sub


End Class
