' Stand-in for Windows' service control manager, which this machine lacks: just the members of
' System.ServiceProcess.ServiceController that the manager calls. A service counts as installed
' when the folder Ordner holds a file named after it whose only line is the path of its exe;
' Start runs that exe under mono-service, which keeps the process id in <name>.pid beside it.
Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        Running = 4
    End Enum

    Public Class ServiceController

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
            Dim p = Process.Start("mono-service", String.Format("-l:""{0}"" -d:""{1}"" -n:""{2}"" ""{3}""",
                                                         Pid_Datei(), Path.GetDirectoryName(exe), ServiceName, exe))
            p.WaitForExit()
        End Sub

        ' mono-service runs OnStop on SIGTERM; like the real manager's Stop, this returns once the
        ' service has ended (or after ten seconds).
        Public Sub [Stop]()
            Dim pid = Prozess_ID()
            If pid <= 0 Then Return
            Process.Start("kill", "-TERM " & pid).WaitForExit()
            For i = 1 To 100
                If Status = ServiceControllerStatus.Stopped Then Return
                Threading.Thread.Sleep(100)
            Next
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
            If File.Exists(datei) Then Integer.TryParse(File.ReadAllText(datei).Trim(), pid)
            Return pid
        End Function

    End Class

End Namespace
