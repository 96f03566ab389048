Imports System.ServiceProcess

Public Class FR_Settings_Service
    ''' <summary>
    ''' Dienstname is read from Form1 once, when this form instance is created, so a later change
    ''' there does not reach an already open form.
    ''' </summary>
    Public Dienstname As String = Form1.Dienstname
    ''' <summary>
    ''' FR_Settings is shown again before this form closes.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        FR_Settings.Show()
        Me.Close()
    End Sub
    Private Sub FR_Settings_Service_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Status_ausgabe()
        ' The status is shown at once on load, and the timer then keeps it current.
        Timer1.Enabled = True
    End Sub
    Private Sub bt_sc_start_Click(sender As Object, e As EventArgs) Handles bt_sc_start.Click
        Dim ServiceToStart As New ServiceController(Dienstname)
        ' A start is tried only if the service is not running and is found among the installed
        ' services; the empty branch leaves a running service alone.
        If Dienst_pruefen(Dienstname) = True Then
        Else

            If Dienst_existiert(Dienstname) = True Then
                Try
                    ServiceToStart.Start()
                Catch ex As InvalidOperationException
                    MessageBox.Show(ex.Message)
                Catch ex As System.ComponentModel.Win32Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
        ' Blocks the UI thread for one second so the status read afterwards has a chance to
        ' reflect the change; a slower service still shows its old state until a later timer tick.
        Threading.Thread.Sleep(1000)
        Status_ausgabe()
    End Sub
    Private Sub bt_sc_stop_Click(sender As Object, e As EventArgs) Handles bt_sc_stop.Click
        Dim ServiceToStop As New ServiceController(Dienstname)
        ' Only a running service is stopped.
        If Dienst_pruefen(Dienstname) = True Then
            Try
                ServiceToStop.Stop()
            Catch ex As InvalidOperationException
                MessageBox.Show(ex.Message)
            Catch ex As System.ComponentModel.Win32Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        Threading.Thread.Sleep(1000)
        Status_ausgabe()
    End Sub
    Private Sub Status_ausgabe()

        If Dienst_pruefen(Dienstname) Then
            tb_status.Text = "Service is running"
            tb_status.ForeColor = Color.LightGreen
        Else
            tb_status.Text = "Service stopped"
            tb_status.ForeColor = Color.LightSalmon
        End If

    End Sub
    ''' <summary>
    ''' Returns True only if the name is among the installed services and its status is Running, so
    ''' a missing service or one in a pending state gives False; each enumerated controller is
    ''' disposed.
    ''' </summary>
    Function Dienst_pruefen(Dienstname As String) As Boolean
        Dim Dienst_laeuft As Boolean = False
        Dim Dienst As New ServiceController(Dienstname)
        Dim allServices As ServiceController() = ServiceController.GetServices()
        Dim service As ServiceController
        For Each service In allServices
            If service.ServiceName = Dienstname Then
                If Dienst.Status = ServiceProcess.ServiceControllerStatus.Running Then
                    Dienst_laeuft = True
                End If
            End If
            service.Dispose()
        Next
        Dienst.Dispose()
        Return Dienst_laeuft
    End Function


    Function Dienst_existiert(Dienstname As String) As Boolean
        Dim Dienst_ex As Boolean = False
        Dim allServices As ServiceController() = ServiceController.GetServices()
        Dim service As ServiceController
        For Each service In allServices
            If service.ServiceName = Dienstname Then
                Dienst_ex = True
            End If
        Next
        Return Dienst_ex
    End Function

    ''' <summary>
    ''' Keeps the display in step with changes made outside this form.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Status_ausgabe()
    End Sub
End Class
