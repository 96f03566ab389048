' Lists the machine's network adapters in a grid, lets the user tick rows, and on bt_next adds a
' network sensor through CL_DB_Network for each ticked adapter whose ID is not yet stored. It then
' refreshes CL_Network's active list and Form1's grid, and closes. Button1 and Timer1 share
' NetzwerkadapterID: Button1 looks up the ID from a fixed MAC, and each tick then samples that
' adapter's speed.
Imports System.Management
Imports System.Timers
Public Class FR_Network
    Dim OLD_Send(1000), OLD_Receive(1000) As Double
    Dim NetzwerkadapterID As Integer
    Dim old_u, old_d As Double
    Dim ignore As Integer

    Private Sub FR_Network_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CL_NETzwerk As New CL_Network
        Dim i As Integer = 0
        CL_NETzwerk.Network_adapters2()
        dgv_network_adapter.Rows.Clear()
        While i < CL_NETzwerk.Networkadapter_counter
            ' The first cell joins adapter fields 0 and 1 with " - ", and the second cell holds
            ' field 2, which bt_next later uses as the database key.
            dgv_network_adapter.Rows.Add(CL_NETzwerk.Networkadapter(i, 0) & " - " & CL_NETzwerk.Networkadapter(i, 1), CL_NETzwerk.Networkadapter(i, 2))
            i = i + 1
        End While
        dgv_network_adapter.GridColor = Color.WhiteSmoke
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim cl_network As New CL_Network
        NetzwerkadapterID = cl_network.ID_From_MAC("00005E005300")
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim cl_network As New CL_Network
        If Not NetzwerkadapterID = -1 Then
            cl_network.Speed_of_Networkadapter(NetzwerkadapterID)
            ' ignore counts up to 3 and then stays there.
            If ignore > 2 Then
            Else
                ignore = ignore + 1
            End If
            ' Only the latest sample is kept, and each tick overwrites it.
            old_u = cl_network.Upload
            old_d = cl_network.Download
        End If
        Refresh()

    End Sub

    Private Sub bt_next_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Dim cl_network As New CL_Network
        NetzwerkadapterID = cl_network.ID_From_MAC("00005E005300")
        cl_network.Werte_aktualisieren_einmal(NetzwerkadapterID)
        ' Each value is divided by 1024, multiplied by 8 and rounded, so 2048 shows as 16.
        MsgBox(Math.Round(cl_network.d_onetime / 1024 * 8, 0) & " - " & Math.Round(cl_network.u_onetime / 1024 * 8, 0))
    End Sub

    Private Sub bt_next_Click_1(sender As Object, e As EventArgs) Handles bt_next.Click
        Dim anzahlZeilen As Integer = dgv_network_adapter.Rows.Count
        Dim i As Integer = 0
        Dim cl_db_network As New CL_DB_Network
        Dim cl_network As New CL_Network
        While i < anzahlZeilen
            If dgv_network_adapter.Item(2, i).Value = True Then
                ' A ticked adapter that is already stored is not inserted again; a message box
                ' appears for each such row.
                If cl_db_network.ID_vorhanden(dgv_network_adapter.Item(1, i).Value) = False Then
                    cl_db_network.Sensor_Network_eintragen(dgv_network_adapter.Item(1, i).Value, dgv_network_adapter.Item(0, i).Value)
                Else
                    MsgBox("Sensor for selected network adapter already present.")
                End If
            End If
            i = i + 1
        End While
        cl_network.Network_aktualisieren_aktiv()
        Form1.DGV_einlesen()
        Me.Close()
    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Sensros.Show()
        Me.Close()
    End Sub
End Class
