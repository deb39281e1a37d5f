''' <summary>
''' Reads Windows Backup's event log into the store. With Mail_senden True, each newly stored event
''' that ends a backup run gets its notification mailed to every stored recipient; with False the
''' events are only stored, so those already in the log when the service starts are never mailed.
''' </summary>
Public Class CL_Ereignisanzeige

    Public Mail_was_send As Boolean

    Private Const Logname As String = "Microsoft-Windows-Backup"

    Sub Ereignisse_auslesen(ByVal Mail_senden As Boolean)

        If Not EventLog.Exists(Logname) Then Exit Sub

        Dim db As New CL_DB
        Using log As New EventLog(Logname)
            For Each e As EventLogEntry In log.Entries
                If db.Ereignis_Eintragen(e.Index, e.Source, e.TimeGenerated, e.InstanceId, e.Message) AndAlso Mail_senden AndAlso
                   CL_DB.BackupID_Pruefen_Relevant(e.InstanceId) Then Mail_versenden(db, e)
            Next
        End Using

    End Sub

    Private Sub Mail_versenden(ByVal db As CL_DB, ByVal e As EventLogEntry)

        Dim ok As Boolean = CL_DB.Backup_Pruefen(e.InstanceId)
        Dim status As String = If(ok, "successful", "failed")
        Dim start As Date = Startzeit(db, e)

        Dim betreff As String = Platzhalter_ersetzen(db.Betreff_Auslesen(ok), status, start, e.TimeGenerated)
        Dim body As String = Platzhalter_ersetzen(db.Body_Auslesen(ok), status, start, e.TimeGenerated)
        ' $detail$ is filled in the body only, as in the manager's test mails.
        body = Replace(body, "$detail$", e.Message)

        Dim mail As New CL_Mail
        mail.SMTP_Daten_Einlesen()
        ' The run's mail time is recorded only when the mail went out.
        If mail.SMTP_Mail_Send(betreff, body, "") Then
            db.Mail_Send_Date_Update(e.Index, Now)
            Mail_was_send = True
        End If

    End Sub

    ' The run's start is the last event with code 1 stored before this one, as Form1 pairs them;
    ' without one, the run counts as started when it ended.
    Private Function Startzeit(ByVal db As CL_DB, ByVal e As EventLogEntry) As Date

        Dim start As Date = e.TimeGenerated
        db.Daten_laden()
        For i = 0 To db.Daten_counter - 1
            If db.Daten(i, 0) = CStr(e.Index) Then Exit For
            If db.Daten(i, 3) = "1" Then start = CDate(db.Daten(i, 2))
        Next
        Return start

    End Function

    Private Function Platzhalter_ersetzen(ByVal Text As String, ByVal Status As String, ByVal Start As Date, ByVal Ende As Date) As String

        Text = Replace(Text, "$status$", Status)
        Text = Replace(Text, "$startdate$", Start.ToShortDateString)
        Text = Replace(Text, "$starttime$", Start.ToLongTimeString)
        Text = Replace(Text, "$enddate$", Ende.ToShortDateString)
        Text = Replace(Text, "$endtime$", Ende.ToLongTimeString)
        Return Replace(Text, "$computername$", Environment.MachineName)

    End Function

End Class
