''' <summary>
''' Fills a grid on load with three values per disk read through CL_Smart, then colors the third
''' column green when it starts with "OK" and red otherwise. The next button registers every row
''' whose fourth column is True as a sensor through CL_DB_Smart, skipping IDs already stored, then
''' refreshes and closes.
''' </summary>
Public Class FR_Smart

    Private Sub FR_Smart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim disks As New CL_Smart
        Dim i As Integer = 0
        disks.Festplatten_daten_Auslesen()
        dgv_disks.Rows.Clear()

        ' Smart_Counter is the number of disk rows; Smart columns 0 to 2 become the first three
        ' grid columns.
        While i < disks.Smart_Counter
            dgv_disks.Rows.Add(disks.Smart(i, 0), disks.Smart(i, 1), disks.Smart(i, 2))
            i = i + 1
        End While
        markierung()
        dgv_disks.GridColor = Color.WhiteSmoke

    End Sub

    Private Sub markierung()
        Dim i As Integer = 0
        Dim length As Integer = dgv_disks.Rows.Count
        Dim left As String = ""

        If length > 0 Then
            While i < length
                left = dgv_disks(2, i).Value
                ' Values shorter than two characters stay uncolored, since Substring(0, 2) would
                ' throw on them.
                If left.Length > 1 Then


                    If (left.Substring(0, 2) = "OK") Then
                        dgv_disks.Rows(i).Cells(2).Style.ForeColor = Color.Green
                    Else
                        dgv_disks.Rows(i).Cells(2).Style.ForeColor = Color.Red
                    End If


                End If
                i = i + 1
            End While


        End If
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub bt_next_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_next_Click_1(sender As Object, e As EventArgs) Handles bt_next.Click

        Dim length As Integer = dgv_disks.Rows.Count
        Dim i As Integer = 0
        Dim db As New CL_DB_Smart
        Dim smart As New CL_Smart


        While i < length


            If dgv_disks(3, i).Value = True Then
                'wenn ID vorhanden, keine eintragung
                If db.ID_vorhanden(dgv_disks(1, i).Value) = False Then
                    db.Sensor_Smart_eintragen(dgv_disks(0, i).Value, dgv_disks(1, i).Value)
                Else
                    MsgBox("Sensor for selected disk already present.")
                End If
            End If
            i = i + 1
        End While

        ' Runs once, after all inserts, so Form1's grid reloads with the new sensors.
        smart.smart_aktualisieren_aktiv()
        Form1.DGV_einlesen()

        Me.Close()

    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Storage.Show()
        Me.Close()
    End Sub
End Class
