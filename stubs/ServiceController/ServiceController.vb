' Stand-in for Windows' service control manager, which this machine lacks: just the members of
' System.ServiceProcess.ServiceController that the manager calls. A service counts as installed
' when the folder Ordner holds a file named after it whose only line is the path of its exe;
' Start runs that exe under mono-service, which keeps the process id in <name>.pid beside it and
' passes on this process's environment (MONO_EVENTLOG_TYPE among it).
Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        Running = 4
    End Enum

    Public Class ServiceController
        Inherits ComponentModel.Component

        Public Shared Ordner As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "services")

        Public ReadOnly Property ServiceName As String

        Public Sub New(ByVal name As String)
            ServiceName = name
        End Sub

        Public Shared Function GetServices() As ServiceController()
            Dim liste As New List(Of ServiceController)
            If Directory.Exists(Ordner) Then
                For Each datei In Directory.GetFiles(Ordner)
                    If Path.GetExtension(datei) = "" Then liste.Add(New ServiceController(Path.GetFileName(datei)))
                Next
            End If
            Return liste.ToArray()
        End Function

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Dim pid = Prozess_ID()
                If pid > 0 AndAlso Directory.Exists("/proc/" & pid) Then Return ServiceControllerStatus.Running
                Return ServiceControllerStatus.Stopped
            End Get
        End Property

        Public Sub Start()
            Dim exe = File.ReadAllText(Eintrag()).Trim()
            ' mono-service runs the exe's first service whatever its ServiceName; -m names it in syslog.
            Ausfuehren("mono-service", String.Format("-l:{0} -m:{1} -d:{2} {3}", Pid_Datei(), ServiceName, Path.GetDirectoryName(exe), exe))
            WaitForStatus(ServiceControllerStatus.Running)
        End Sub

        ' mono-service runs OnStop on SIGTERM. Start and Stop return once the service runs or has
        ' ended (or after ten seconds, where Windows' WaitForStatus waits on), so the status read
        ' next is the new one.
        Public Sub [Stop]()
            Dim pid = Prozess_ID()
            If pid <= 0 Then Return
            Ausfuehren("kill", "-TERM " & pid)
            WaitForStatus(ServiceControllerStatus.Stopped)
        End Sub

        Public Sub WaitForStatus(ByVal ziel As ServiceControllerStatus)
            For i = 1 To 100
                If Status = ziel Then Return
                Threading.Thread.Sleep(100)
            Next
        End Sub

        Private Shared Sub Ausfuehren(ByVal programm As String, ByVal argumente As String)
            Process.Start(New ProcessStartInfo(programm, argumente) With {.UseShellExecute = False}).WaitForExit()
        End Sub

        Private Function Eintrag() As String
            Dim datei = Path.Combine(Ordner, ServiceName)
            If Not File.Exists(datei) Then Throw New InvalidOperationException("Service " & ServiceName & " was not found.")
            Return datei
        End Function

        Private Function Pid_Datei() As String
            Return Eintrag() & ".pid"
        End Function

        Private Function Prozess_ID() As Integer
            Dim datei = Pid_Datei()
            Dim pid As Integer = 0
            ' mono-service removes the file when the service ends, also between a check and the read.
            Try
                Integer.TryParse(File.ReadAllText(datei).Trim(), pid)
            Catch ex As IOException
            End Try
            Return pid
        End Function

    End Class

End Namespace
