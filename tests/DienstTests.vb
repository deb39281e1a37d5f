' The service's jobs: reading the backup log and mailing finished runs, and its installer.
Public Class DienstTests
    Inherits Testbasis

    ''' <summary>
    ''' Mail_Content_auslesen runs before the fields are set so content_id holds the seeded row's
    ''' key and Mail_Content_update changes that row.
    ''' </summary>
    Private Shared Sub Empfaenger_und_Texte_speichern()
        Dim db As New EvviRio.CL_DB
        db.To_Mail_Eintragen("eins@chef.local")
        db.To_Mail_Eintragen("zwei@chef.local")
        db.Mail_Content_auslesen()
        db.Betreff_OK = "Backup $status$ on $computername$"
        db.Body_OK = "Start $startdate$ $starttime$ End $enddate$ $endtime$: $detail$"
        db.Betreff_Fehler = "Backup $status$ on $computername$"
        db.Body_Fehler = "Failed run from $starttime$ to $endtime$: $detail$"
        db.Mail_Content_update()
    End Sub

    <Fact>
    Public Sub Beendeter_Lauf_wird_an_alle_Empfaenger_gemailt()
        Using smtp As New Mailserver
            SMTP_einstellen(smtp)
            Empfaenger_und_Texte_speichern()
            Dim ereignis As New CheFsWindowsBackupMailer.CL_Ereignisanzeige
            Ereignis_schreiben(1, "The backup operation has started.")
            ' With False the start event is stored but not mailed, so it is in the store for the
            ' finish to be paired with.
            ereignis.Ereignisse_auslesen(False)
            ' Times are stored to the second, so without this pause start and end could be equal
            ' and the date assertions below could not tell them apart.
            Threading.Thread.Sleep(1100)
            Ereignis_schreiben(4, "The backup operation has finished successfully.")
            ereignis.Ereignisse_auslesen(True)

            Dim mails = smtp.Mails()
            Assert.Contains("To: eins@chef.local, zwei@chef.local", mails)
            Assert.Contains("Subject: Backup successful on " & Environment.MachineName, mails)
            Dim db As New EvviRio.CL_DB
            db.Daten_laden()
            ' Rows come back ordered by time, so row 0 is the start event and row 1 the finish.
            Dim start = CDate(db.Daten(0, 2)), ende = CDate(db.Daten(1, 2))
            Assert.NotEqual(start, ende)
            Assert.Contains(String.Format("Start {0} {1} End {2} {3}: The backup operation has finished successfully.",
                                          start.ToShortDateString, start.ToLongTimeString, ende.ToShortDateString, ende.ToLongTimeString), mails)
            Assert.True(ereignis.Mail_was_send)
            ' Only the finished run is flagged as mailed; the start event keeps 0.
            Assert.Equal({"0", "1"}, {db.Daten(0, 5), db.Daten(1, 5)})
        End Using
    End Sub

    <Fact>
    Public Sub Nur_mit_True_und_nur_neue_Laufenden_werden_gemailt()
        Using smtp As New Mailserver
            SMTP_einstellen(smtp)
            Empfaenger_und_Texte_speichern()
            Dim ereignis As New CheFsWindowsBackupMailer.CL_Ereignisanzeige
            ' On an empty or missing log nothing is stored or sent.
            ereignis.Ereignisse_auslesen(True)
            Ereignis_schreiben(1, "Started.")
            Ereignis_schreiben(4, "Done before the service started.")
            ereignis.Ereignisse_auslesen(False)
            Ereignis_schreiben(1, "Started again.")
            ' A new start event is stored, but code 1 is not relevant, so no mail goes out.
            ereignis.Ereignisse_auslesen(True)
            Assert.False(ereignis.Mail_was_send)
            Ereignis_schreiben(49, "The backup operation has failed.")
            ereignis.Ereignisse_auslesen(True)
            ' The second pass finds every event already stored, so the failure is not mailed
            ' again.
            ereignis.Ereignisse_auslesen(True)

            ' Waits for a second mail, up to ten seconds, so that the count below can show only
            ' one arrived.
            Dim mails = smtp.Mails(2)
            Assert.Equal(1, Text.RegularExpressions.Regex.Matches(mails, "END MESSAGE").Count)
            Assert.Contains("Subject: Backup failed on", mails)
            Assert.Contains(": The backup operation has failed.", mails)
            Dim db As New EvviRio.CL_DB
            db.Daten_laden()
            ' Four events are stored: two starts, one success read without mailing, and the
            ' failure.
            Assert.Equal(4, db.Daten_counter)
        End Using
    End Sub

    <Fact>
    Public Sub Ohne_Empfaenger_geht_keine_Mail_hinaus()
        Using smtp As New Mailserver
            SMTP_einstellen(smtp)
            Dim ereignis As New CheFsWindowsBackupMailer.CL_Ereignisanzeige
            Ereignis_schreiben(1, "Started.")
            Ereignis_schreiben(5, "Verify failed.")
            ereignis.Ereignisse_auslesen(True)
            Assert.DoesNotContain("END MESSAGE", smtp.Mails())
            ' A mail that did not go out is not recorded as sent.
            Assert.False(ereignis.Mail_was_send)
            Dim db As New EvviRio.CL_DB
            db.Daten_laden()
            ' Row 1 is the verify event with code 5; its mail flag stays 0.
            Assert.Equal("0", db.Daten(1, 5))
        End Using
    End Sub

    <Fact>
    Public Sub Installer_registriert_Chef_BackupNotification()
        Dim installer As New CheFsWindowsBackupMailer.ProjectInstaller
        ' The installers are read through Object, so their properties are resolved at run time.
        Dim prozess As Object = installer.Installers(0)
        Dim dienst As Object = installer.Installers(1)
        Assert.Equal("LocalSystem", prozess.Account.ToString())
        Assert.Equal("Chef-BackupNotification", dienst.ServiceName)
        Assert.Equal("Automatic", dienst.StartType.ToString())
    End Sub
End Class
