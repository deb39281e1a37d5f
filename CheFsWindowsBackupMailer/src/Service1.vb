Imports System.Timers

Public Class Service1
    Dim tmr As System.Timers.Timer
    Dim Ereignis As New CL_Ereignisanzeige

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        ' Fügen Sie Code zum Starten des Dienstes hier ein.
        Ereignis.Mail_was_send = False
        ' The first read passes False, as does the first tick after a mail went out; every other
        ' tick passes True.
        Ereignis.Ereignisse_auslesen(False)

        tmr = New System.Timers.Timer()
        ' 60000 ms is one check per minute.
        tmr.Interval = 60000
        ' Elapsed runs on a pool thread, so a read lasting over a minute can overlap the next
        ' tick.
        AddHandler tmr.Elapsed, AddressOf MyTickHandler
        tmr.Enabled = True


    End Sub

    Protected Overrides Sub OnStop()
        ' Fügen Sie Code zum Herunterfahren Ihres Dienstes hier ein.
        tmr.Enabled = False
    End Sub
    Private Sub MyTickHandler(ByVal obj As Object, ByVal e As EventArgs)
        If Ereignis.Mail_was_send = True Then
            Ereignis.Ereignisse_auslesen(False)
            Ereignis.Mail_was_send = False
        Else
            Ereignis.Ereignisse_auslesen(True)
        End If
    End Sub
End Class
