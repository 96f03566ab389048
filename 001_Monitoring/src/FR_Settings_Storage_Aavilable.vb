''' <summary>
''' Loads one storage sensor's saved threshold settings and its volume's live capacity, lets the
''' user edit them, and writes them back. On load, storage_id picks the matching row of the database
''' sensor volume table. That row's volume string is then matched against the locally read volumes
''' to fill the labels and inputs. Saving updates the sensor row and refreshes the main grid and the
''' analysis form's 24-hour view. The mail button prepares the mail settings form for this sensor.
''' </summary>
Public Class FR_Settings_Storage_Aavilable
    ''' <summary>
    ''' Set by the caller before the form loads; Load uses it to select the sensor row and the
    ''' interval, and bt_add saves under it.
    ''' </summary>
    Public storage_id As Integer
    ''' <summary>
    ''' Captured in Load from the matching row and passed back unchanged by bt_add; stays Nothing if
    ''' no row matched storage_id.
    ''' </summary>
    Dim volume As String
    Dim description As String


    Private Sub bt_close_Click(sender As Object, e As EventArgs)
        FR_Analyse_Storage_Aavilable.Show()
        Me.Close()


    End Sub
    Private Sub FR_Settings_Storage_Aavilable_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim temp_DB As New CL_DB_HDD()
        Dim hdd_utilities As New CL_HDD()
        Dim sensor_hdd As New Sensor_HDD()
        Dim counter As Integer = 0
        Dim counter1 As Integer = 0

        ' Both reads fill the arrays and counts that the loops below walk, so they must run first.
        sensor_hdd.local_Volumes_auslesen()
        temp_DB.Sensor_Volume_auslesen()

        'volume & description holen
        Do While (counter < temp_DB.Sensor_Volume_Counter)
            ' Column order as used here: 0 id, 1 volume, 2 description, 3 comparison, 4 limit
            ' value, 5 unit.
            If temp_DB.Sensor_Volume(counter, 0) = storage_id Then
                volume = temp_DB.Sensor_Volume(counter, 1)
                description = temp_DB.Sensor_Volume(counter, 2)

                'unit & value holen
                Do While (counter1 < sensor_hdd.Volumes_Count)
                    ' Local volumes are matched by their column 0 string; column 1 is the label, 2
                    ' the capacity and 3 the free space.
                    If sensor_hdd.Volumes(counter1, 0) = temp_DB.Sensor_Volume(counter, 1) Then

                        lb_bezeichnung.Text = "Volume: " & sensor_hdd.Volumes(counter1, 0) & vbNewLine & "(" & sensor_hdd.Volumes(counter1, 1) & ")"
                        ' Raw sizes go through convert_in_GB and are rounded to two decimals
                        ' before display.
                        lb_capa.Text = "capacity: " & Math.Round(sensor_hdd.convert_in_GB(sensor_hdd.Volumes(counter1, 2)), 2) & "GB"
                        lb_free.Text = "free space available: " & Math.Round(sensor_hdd.convert_in_GB(sensor_hdd.Volumes(counter1, 3)), 2) & "GB"

                        cb_more_less.Text = temp_DB.Sensor_Volume(counter, 3)
                        cb_unit.Text = temp_DB.Sensor_Volume(counter, 5)
                        tb_value.Text = temp_DB.Sensor_Volume(counter, 4)
                    End If
                    counter1 += 1
                Loop
            End If
            counter += 1
        Loop

        ' The update interval is stored apart from the volume row and is fetched by storage_id
        ' alone.
        tb_interval.Text = temp_DB.Get_Update_Interval(storage_id)


    End Sub

    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click


        Dim temp_DB As New CL_DB_HDD()

        ' The sensor row is saved before the refreshes so the grid and graph read the new values.
        temp_DB.Volume_Sensor_Update(storage_id, volume, description, cb_more_less.Text, tb_value.Text, cb_unit.Text)

        Form1.DGV_einlesen()
        FR_Analyse_Storage_Aavilable.graphen24(Date.Today)
        FR_Analyse_Storage_Aavilable.dtp_1day.Visible = True
        FR_Analyse_Storage_Aavilable.bt_refresh1.Visible = True
        ' Light blue marks the 1-day button as active and resets the other ranges, matching the
        ' 24-hour graph just drawn.
        FR_Analyse_Storage_Aavilable.bt_day1.BackColor = Color.FromArgb(179, 230, 251)
        FR_Analyse_Storage_Aavilable.bt_day7.BackColor = Color.FromArgb(3, 169, 243)
        FR_Analyse_Storage_Aavilable.bt_day30.BackColor = Color.FromArgb(3, 169, 243)
        FR_Analyse_Storage_Aavilable.bt_day100.BackColor = Color.FromArgb(3, 169, 243)


        ' An empty box keeps the stored interval, and only numeric text is saved and confirmed.
        If tb_interval.Text = "" Then
            'No interval change
        Else
            If IsNumeric(tb_interval.Text) Then
                temp_DB.Interval_Update(storage_id, tb_interval.Text)

                MsgBox("Update sucessful.")
                Me.Close()
            End If
        End If

        Me.Close()


    End Sub

    Private Sub bt_mail_Click(sender As Object, e As EventArgs) Handles bt_mail.Click

        FR_Settings_Sensor_Mail.sensorname = "hdd"
        FR_Settings_Sensor_Mail.sensor_id = storage_id

        ' Clearing first stops repeated clicks from stacking duplicate placeholder rows.
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Clear()
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$computername", "this will be replaced by the name of this machine example -SRV01-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fstime", "this will be replaced by the date & time when the sensor is triggered -" & Date.Now & "-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$status", "this will be replaced by the value when the sensor is triggered -99-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fsvolume", "letter of the volume -C:\-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fsdescription", "description of the volume -system-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fslimit", "this will be replaced by the value choosen in the sensor setup -100-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fsunit", "this will be replaced by the choosen unit in the sensor setup -GB-")
        FR_Settings_Sensor_Mail.dgv_placeholder.Rows.Add("$fscompare", "this will be replaced by the choosen comparision in the sensor setup -more than-")


        FR_Settings_Sensor_Mail.Show()
    End Sub

    Private Sub bt_close_Click_1(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub
End Class
