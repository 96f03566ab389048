''' <summary>
''' Fills a grid with the local volumes from Sensor_HDD when the form loads. Next copies the
''' selected row's values into FR_Storage_Avail_2 and opens it, and Close goes back to FR_Storage.
''' </summary>
Public Class FR_Storage_Available
    Private Sub bt_close_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FR_Storage_Available_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sensor As Sensor_HDD = New Sensor_HDD
        Dim i As Integer = 0

        ' Clearing first keeps a second load from adding the same volumes twice.
        dgv_volumes.Rows.Clear()
        ' This must run before Volumes_Count and Volumes are read.
        sensor.local_Volumes_auslesen()
        Dim desc As String = ""

        While i < sensor.Volumes_Count
            ' An empty description is shown as "-".
            If sensor.Volumes(i, 1) = "" Then
                desc = "-"
            Else
                desc = sensor.Volumes(i, 1)
            End If
            ' Column order (volume, description, value 2, value 3) is what the Next handler reads
            ' by index, and both values are converted to GB and rounded to two decimals.
            dgv_volumes.Rows.Add(sensor.Volumes(i, 0), desc, Math.Round(sensor.convert_in_GB(sensor.Volumes(i, 2)), 2), Math.Round(sensor.convert_in_GB(sensor.Volumes(i, 3)), 2))
            i = i + 1
        End While

        dgv_volumes.GridColor = Color.WhiteSmoke
    End Sub
    Private Sub bt_next_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub dgv_volumes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub bt_next_Click_1(sender As Object, e As EventArgs) Handles bt_next.Click
        Dim currentIndex As Integer = dgv_volumes.CurrentRow.Index
        ' Fields and labels are set before Show, so the next form opens with them filled.
        FR_Storage_Avail_2.Volume = CStr(dgv_volumes.Item(0, currentIndex).Value)
        FR_Storage_Avail_2.Description = CStr(dgv_volumes.Item(1, currentIndex).Value)

        FR_Storage_Avail_2.lb_bezeichnung.Text = "Volume: " & dgv_volumes.Item(0, currentIndex).Value.ToString() & vbNewLine & "(" & dgv_volumes.Item(1, currentIndex).Value.ToString() & ")"
        FR_Storage_Avail_2.lb_capa.Text = "capacity: " & dgv_volumes.Item(2, currentIndex).Value.ToString() & "GB"
        FR_Storage_Avail_2.lb_free.Text = "free space available: " & dgv_volumes.Item(3, currentIndex).Value.ToString() & "GB"

        FR_Storage_Avail_2.Show()
        ' This form closes only after the next one is shown.
        Me.Close()
    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Storage.Show()
        Me.Close()
    End Sub
End Class
