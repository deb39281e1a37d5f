' Shows whether the Windows service named in Dienstname is running and lets the user start,
' restart or stop it. Load and each Timer1 tick call Status_ausgabe, which colours LB_Status from
' Dienst_pruefen. Each button handler makes its own ServiceController, checks state through
' Dienst_pruefen and Dienst_existiert, acts, then refreshes the label, blocking the UI thread
' while it waits.
Imports System.ServiceProcess
Imports System.Threading

Public Class ServiceControl
    Public Dienstname As String = "Chef-BackupNotification"
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub ServiceControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Status_ausgabe()
    End Sub

    Private Sub Status_ausgabe()
        If Dienst_pruefen(Dienstname) = True Then
            LB_Status.Text = "Service is running"
            LB_Status.BackColor = Color.LightGreen
        Else
            LB_Status.Text = "Service stopped"
            LB_Status.BackColor = Color.LightSalmon
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a service with this exact name is installed and reports Running.
    ''' sc.Status is read only after a name match, so a missing service yields False.
    ''' </summary>
    Function Dienst_pruefen(Dienstname As String) As Boolean
        Dim b_Status_pruefung As Boolean = False
        Dim sc As New ServiceProcess.ServiceController(Dienstname)
        Dim services As ServiceController() = System.ServiceProcess.ServiceController.GetServices()

        For Each service As ServiceController In services
            If service.ServiceName = Dienstname Then
                If sc.Status = ServiceControllerStatus.Running Then
                    b_Status_pruefung = True
                End If
            End If
        Next
        Return b_Status_pruefung
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Status_ausgabe()
    End Sub

    Private Sub BT_StartService_Click(sender As Object, e As EventArgs) Handles BT_StartService.Click
        Dim sc As New ServiceProcess.ServiceController(Dienstname)
        ' Running: do nothing; installed but stopped: Start; not installed: do nothing. Start does
        ' not wait, so the pause gives the service a second before the label refreshes.
        If Dienst_pruefen(Dienstname) = True Then

        ElseIf Dienst_existiert(Dienstname) = True Then
            sc.Start()
        End If

        Thread.Sleep(1000)
        Status_ausgabe()
    End Sub

    Private Sub BT_RestartService_Click(sender As Object, e As EventArgs) Handles BT_RestartService.Click
        Dim sc As New ServiceProcess.ServiceController(Dienstname)

        ' And evaluates both calls, and a running service is always installed, so this branch
        ' means "running".
        If Dienst_pruefen(Dienstname) And Dienst_existiert(Dienstname) = True Then
            sc.Stop()
            Status_ausgabe()
            ' No timeout is given, so the form freezes until the service reports Stopped.
            sc.WaitForStatus(ServiceControllerStatus.Stopped)
            sc.Start()

        ElseIf Dienst_existiert(Dienstname) = True Then
            sc.Start()
        End If

        Thread.Sleep(1000)
        Status_ausgabe()
    End Sub

    Private Sub BT_StopService_Click(sender As Object, e As EventArgs) Handles BT_StopService.Click
        Dim sc As New ServiceProcess.ServiceController(Dienstname)

        If Dienst_pruefen(Dienstname) And Dienst_existiert(Dienstname) = True Then
            sc.Stop()
        End If
        ' Stop does not wait, so the label may still read running until a later timer tick.
        Status_ausgabe()
    End Sub

    ''' <summary>
    ''' Scans every installed service and returns True on a name match, False otherwise.
    ''' </summary>
    Function Dienst_existiert(Dienstname As String) As Boolean
        Dim b_Status_pruefung As Boolean = False
        Dim services As ServiceController() = System.ServiceProcess.ServiceController.GetServices()

        For Each service As ServiceController In services
            If service.ServiceName = Dienstname Then
                b_Status_pruefung = True
            End If
        Next
        Return b_Status_pruefung
    End Function
End Class
