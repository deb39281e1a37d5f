' Stand-in for Windows Backup, which this machine lacks: writes one event into the
' "Microsoft-Windows-Backup" log, as Windows Backup would: code 1 when a backup starts, 4 when it
' succeeded, a failure code such as 5 or 49 when it failed.
' Usage: mono BackupEreignis.exe CODE MESSAGE
Module BackupEreignis

    Const Quelle As String = "Microsoft-Windows-Backup"

    Sub Main(ByVal args() As String)
        Dim code = CInt(args(0))
        If Not EventLog.SourceExists(Quelle) Then EventLog.CreateEventSource(Quelle, Quelle)
        EventLog.WriteEntry(Quelle, args(1), If(code = 1 Or code = 4, EventLogEntryType.Information, EventLogEntryType.Error), code)
    End Sub

End Module
