''' <summary>
''' Collects a warning rule for one storage volume and saves it through CL_DB_HDD. The public Volume
''' and Description fields are passed unchanged to the save call, so they need values before the add
''' button is clicked. The panel, the three labels and the close button each show
''' FR_Storage_Available again and close this dialog without saving.
''' </summary>
Public Class FR_Storage_Avail_2

    Private Sub bt_close_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub Panel1_Click(sender As Object, e As EventArgs) Handles Panel1.Click

        FR_Storage_Available.Show()
        Me.Close()

    End Sub

    Private Sub lb_bezeichnung_Click(sender As Object, e As EventArgs) Handles lb_bezeichnung.Click

        FR_Storage_Available.Show()
        Me.Close()

    End Sub

    Private Sub lb_capa_Click(sender As Object, e As EventArgs) Handles lb_capa.Click

        FR_Storage_Available.Show()
        Me.Close()

    End Sub

    Private Sub lb_free_Click(sender As Object, e As EventArgs) Handles lb_free.Click

        FR_Storage_Available.Show()
        Me.Close()

    End Sub

    Private Sub bt_add_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FR_Storage_Avail_2_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click

        FR_Storage_Available.Show()
        Me.Close()

    End Sub

    Public Volume As String
    Public Description As String

    Private Sub bt_add_Click_1(sender As Object, e As EventArgs) Handles bt_add.Click

        Dim sql_new As New CL_DB_HDD
        Dim cl_new As New CL_HDD
        Dim warn As String = ""

        ' And evaluates every test without short-circuiting, and the IsNumeric check is what lets
        ' the CDbl below succeed.
        If cb_more_less.Text <> "" And cb_unit.Text <> "" And tb_value.Text <> "" And IsNumeric(tb_value.Text) Then

            ' Only the exact text "more than" keeps that direction; any other non-empty entry,
            ' typed or picked, is saved as "less than".
            If cb_more_less.Text = "more than" Then

                warn = "more than"

            Else

                warn = "less than"

            End If

            sql_new.Sensor_Volume_eintragen(Volume, Description, warn, CDbl(tb_value.Text), cb_unit.Text)

        Else

            MsgBox("Not all fields were filled out!")
            Exit Sub

        End If

        ' These steps run only after a rule was saved; after the missing-fields message the
        ' dialog stays open for correction.
        cl_new.hdd_aktualisieren_aktiv()
        sql_new.Sensor_Volume_auslesen()
        ' Form1 is reached through its default instance, and its grid reloads only after the rules
        ' have been reread above.
        Form1.DGV_einlesen()
        Me.Close()



    End Sub
End Class
