' Helpers the tests share: a fresh store, event log and service folder per test, a local SMTP
' server, and driving the dialogs that the forms open modally.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class Testbasis
    Implements IDisposable

    Protected ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "cbn-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Meldungen As New List(Of String)
    Private ReadOnly Meldungsuhr As New Timer With {.Interval = 50}

    Protected Sub New()
        Directory.CreateDirectory(Ordner)
        EvviRio.CL_DB.Pfad = Path.Combine(Ordner, "store.db")
        CheFsWindowsBackupMailer.CL_DB.Pfad = EvviRio.CL_DB.Pfad
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & Path.Combine(Ordner, "eventlog"))
        System.ServiceProcess.ServiceController.Ordner = Ordner
        ' Every message box is closed as soon as it shows; its text goes into Meldungen.
        AddHandler Meldungsuhr.Tick, Sub()
                                         For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                             Meldungen.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                             f.Close()
                                         Next
                                     End Sub
        Meldungsuhr.Start()
    End Sub

    ' Stores the local SMTP server as the one to send through.
    Protected Shared Sub SMTP_einstellen(ByVal server As Mailserver)
        Dim db As New EvviRio.CL_DB
        db.SMTP_Daten_auslesen()
        db.smtp_server = "127.0.0.1"
        db.port = server.Port
        db.from_mail = "backup@chef.local"
        db.SMTP_Daten_update()
    End Sub

    ' Writes one event into the backup log through the Windows Backup stand-in.
    Protected Shared Sub Ereignis_schreiben(ByVal code As Integer, ByVal nachricht As String)
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BackupEreignis.exe")
        Process.Start(New ProcessStartInfo("mono", String.Format("{0} {1} ""{2}""", exe, code, nachricht)) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ' Runs aktion on the next form of type T that opens (inside its modal loop), then closes it.
    Protected Shared Sub Bei_Dialog(Of T As Form)(ByVal aktion As Action(Of T))
        Dim uhr As New Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                 If f Is Nothing OrElse Not f.Visible Then Return
                                 uhr.Stop()
                                 aktion(f)
                                 f.Close()
                             End Sub
        uhr.Start()
    End Sub

    Protected Shared Function Offen(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Protected Shared Function Feld(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function

    Protected Shared Sub Klick(ByVal f As Form, ByVal name As String)
        Feld(Of Button)(f, name).PerformClick()
    End Sub

    Protected Shared Sub Eingeben(ByVal f As Form, ByVal name As String, ByVal text As String)
        Feld(Of Control)(f, name).Text = text
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Meldungsuhr.Dispose()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
        Directory.Delete(Ordner, True)
    End Sub
End Class

' A real SMTP server on loopback (Debian's python3-aiosmtpd), which prints each mail it gets.
Public Class Mailserver
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly Prozess As Process
    Private ReadOnly Ausgabe As New Text.StringBuilder

    Public Sub New()
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim info As New ProcessStartInfo("/usr/bin/python3", "-u -m aiosmtpd -n -l 127.0.0.1:" & Port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Prozess = Process.Start(info)
        AddHandler Prozess.OutputDataReceived, Sub(s, e)
                                                   SyncLock Ausgabe
                                                       Ausgabe.AppendLine(e.Data)
                                                   End SyncLock
                                               End Sub
        Prozess.BeginOutputReadLine()
        For i = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", Port)
                    Return
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    ' What the server has printed once it holds n mails (or after ten seconds).
    Public Function Mails(Optional ByVal n As Integer = 1) As String
        For i = 1 To 100
            SyncLock Ausgabe
                Dim s = Ausgabe.ToString()
                If Text.RegularExpressions.Regex.Matches(s, "END MESSAGE").Count >= n Then Return s
            End SyncLock
            Threading.Thread.Sleep(100)
        Next
        SyncLock Ausgabe
            Return Ausgabe.ToString()
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Prozess.Kill()
        Prozess.WaitForExit()
    End Sub
End Class
