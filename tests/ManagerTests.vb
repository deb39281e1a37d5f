' The manager's jobs, driven through its own forms as a user would.
Public Class ManagerTests
    Inherits Testbasis

    <Fact>
    Public Sub Hauptfenster_zeigt_rote_Knoepfe_bei_neuem_Speicher()
        ' The main window is opened on a store with nothing saved, so it shows the state a first
        ' start would.
        Using f As New EvviRio.Form1
            f.Show()
            ' No runs are stored yet, so the run grid has no rows.
            Assert.Equal(0, Feld(Of DataGridView)(f, "dgv_data").Rows.Count)
            ' All four setting buttons are expected in LightSalmon while their settings are still
            ' unset; the SMTP test shows the button turning LightGreen once data is saved.
            For Each name In {"bt_smtp_server", "bt_recipient", "bt_mail_content", "bt_service"}
                Assert.Equal(Color.LightSalmon, Feld(Of Button)(f, name).BackColor)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Hauptfenster_listet_Laeufe_neueste_zuerst()
        ' Five events give two complete runs (IDs 1→2 and 3→4); event 5 has only started, so the
        ' grid is expected to show just two rows.
        Laeufe_speichern()
        Dim db As New EvviRio.CL_DB
        ' Records a mail time on the run that ended with event 2, so that run's fifth cell reads
        ' 21:01 instead of its own time.
        db.Mail_Send_Date_Update(2, #2026-01-01 21:01:00#)
        Using f As New EvviRio.Form1
            f.Show()
            Dim grid = Feld(Of DataGridView)(f, "dgv_data")
            Assert.Equal(2, grid.Rows.Count)
            ' Each row is reduced to its first five cells joined with "|", so a row compares as a
            ' single string.
            Dim zeilen = grid.Rows.Cast(Of DataGridViewRow)().Select(Function(z) String.Join("|", z.Cells.Cast(Of DataGridViewCell)().Take(5).Select(Function(c) Convert.ToString(c.Value))))
            ' The failed run from 2026-01-02 comes first and the successful one from 2026-01-01
            ' second, i.e. newest first; the first cell holds the ID of the run's closing event.
            Assert.Equal({String.Join("|", "4", #2026-01-02 20:00:00#, "Backup failed", #2026-01-02 20:30:00#, #2026-01-02 20:00:00#),
                          String.Join("|", "2", #2026-01-01 20:00:00#, "Backup Successful", #2026-01-01 21:00:00#, #2026-01-01 21:01:00#)}, zeilen.ToArray())
            ' Only the failed run's status cell is painted LightSalmon; the successful run's
            ' status cell keeps no colour of its own (Color.Empty).
            Assert.Equal(Color.LightSalmon, grid.Rows(0).Cells(2).Style.BackColor)
            Assert.Equal(Color.Empty, grid.Rows(1).Cells(2).Style.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Details_Testmail_zeichnet_Mailzeit_am_Lauf_auf()
        Laeufe_speichern()
        Using smtp As New Mailserver, f As New EvviRio.Form1
            SMTP_einstellen(smtp)
            Dim db As New EvviRio.CL_DB
            db.Mail_Content_auslesen()
            ' The failure texts use placeholders, which the test mail must fill from the failed
            ' run.
            db.Betreff_Fehler = "Backup $status$ from $startdate$ $starttime$"
            db.Body_Fehler = "Ended $enddate$ $endtime$: $detail$"
            db.Mail_Content_update()
            f.Show()
            Dim grid = Feld(Of DataGridView)(f, "dgv_data")
            ' The double-clicked row counts, not the current one; a header opens nothing. Windows
            ' raises a header's double-click with row -1 (Mono raises none), so the handler gets it.
            grid.CurrentCell = grid.Rows(1).Cells(1)
            ' Both the form's handler and the grid's raising method are private instance members,
            ' so they are reached through reflection.
            Dim privat = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            ' Builds the arguments of a left double-click on column 1 of the given row; row -1
            ' stands for the header.
            Dim doppelklick = Function(zeile As Integer) New DataGridViewCellMouseEventArgs(1, zeile, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
            ' The handler is called directly with the header row, and no Details window may open
            ' from it.
            GetType(EvviRio.Form1).GetMethod("dgv_data_CellMouseDoubleClick", privat).Invoke(f, {grid, doppelklick(-1)})
            Assert.Empty(Application.OpenForms.OfType(Of EvviRio.Details)())
            ' Row 0 is the failed run, since the list is newest first; going through the grid's
            ' own raising method also checks that the handler is wired to the event.
            GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", privat).Invoke(grid, {doppelklick(0)})
            ' The Testmail reaction is registered before the Details button that opens that dialog
            ' is clicked.
            Bei_Dialog(Of EvviRio.Testmail)(Sub(t)
                                                Eingeben(t, "tb_mail", "admin@chef.local")
                                                Klick(t, "bt_send")
                                            End Sub)
            Klick(Offen(Of EvviRio.Details)(), "bt_testmail")

            ' End time of the failed run (event 4), which $enddate$ and $endtime$ must produce.
            Dim ende = #2026-01-02 20:30:00#
            Dim mails = smtp.Mails()
            ' $status$ becomes "failed", and the start date and time are formatted with the short
            ' date and long time patterns of the current culture.
            Assert.Contains("Subject: Backup failed from " & #2026-01-02#.ToShortDateString & " " & #2026-01-02 20:00:00#.ToLongTimeString, mails)
            ' $detail$ is replaced by the message stored with event 4.
            Assert.Contains("Ended " & ende.ToShortDateString & " " & ende.ToLongTimeString & ": Backup failed.", mails)
            db.Daten_laden()
            ' Row 3, the fourth stored event, is the failed run's closing event; after the send it
            ' carries "1" in column 5 and, in column 6, a time within the last minute.
            Assert.Equal("1", db.Daten(3, 5))
            Assert.InRange(CDate(db.Daten(3, 6)), Date.Now.AddMinutes(-1), Date.Now)
        End Using
    End Sub

    ' Two finished runs, the second failed, and a third that has only started.
    Private Shared Sub Laeufe_speichern()
        Dim db As New EvviRio.CL_DB
        db.Ereignis_Eintragen(1, "Microsoft-Windows-Backup", #2026-01-01 20:00:00#, 1, "Started.")
        ' The fourth argument decides the outcome: the run closed by a 4 shows as "Backup
        ' Successful" in the grid, and the one closed by 49 as "Backup failed".
        db.Ereignis_Eintragen(2, "Microsoft-Windows-Backup", #2026-01-01 21:00:00#, 4, "Backup done.")
        db.Ereignis_Eintragen(3, "Microsoft-Windows-Backup", #2026-01-02 20:00:00#, 1, "Started.")
        db.Ereignis_Eintragen(4, "Microsoft-Windows-Backup", #2026-01-02 20:30:00#, 49, "Backup failed.")
        db.Ereignis_Eintragen(5, "Microsoft-Windows-Backup", #2026-01-03 20:00:00#, 1, "Started.")
    End Sub

    <Fact>
    Public Sub SMTP_Fenster_speichert_und_sendet_Testmail()
        Using smtp As New Mailserver, f As New EvviRio.Form1
            f.Show()
            ' Captures the values the SMTP window shows before anything is typed, to check the
            ' defaults of a fresh store.
            Dim gezeigt As String = Nothing
            ' The dialog reaction is registered first and runs only once the main window's button
            ' opens the SMTP window; the nested reaction for the Testmail dialog must likewise be
            ' set up before bt_send.
            Bei_Dialog(Of EvviRio.SMTP_Server)(
                Sub(s)
                    gezeigt = Feld(Of TextBox)(s, "TXB_SMTPServer").Text & ":" & Feld(Of TextBox)(s, "TXB_Port").Text
                    Eingeben(s, "TXB_SMTPServer", "127.0.0.1")
                    Eingeben(s, "TXB_Port", CStr(smtp.Port))
                    Eingeben(s, "TXB_FromMail", "backup@chef.local")
                    Klick(s, "bt_save")
                    Bei_Dialog(Of EvviRio.Testmail)(Sub(t)
                                                        Eingeben(t, "tb_mail", "admin@chef.local")
                                                        Klick(t, "bt_send")
                                                    End Sub)
                    Klick(s, "bt_send")
                End Sub)
            Klick(f, "bt_smtp_server")

            ' These are the default server and port a fresh store holds.
            Assert.Equal("smtp.server.com:25", gezeigt)
            Assert.Contains("Data has been saved", Meldungen)
            ' After saving, the main window's SMTP button changes from LightSalmon to LightGreen.
            Assert.Equal(Color.LightGreen, Feld(Of Button)(f, "bt_smtp_server").BackColor)
            Dim db As New EvviRio.CL_DB
            db.SMTP_Daten_auslesen()
            ' Reading back through a new CL_DB shows the values reached the store, not just the
            ' form.
            Assert.Equal({"127.0.0.1", "backup@chef.local"}, {db.smtp_server, db.from_mail})
            Assert.Equal(smtp.Port, db.port)
            Assert.Contains("Subject: Testmail sent successfully!", smtp.Mails())
        End Using
    End Sub

    <Fact>
    Public Sub Empfaenger_hinzufuegen_ablehnen_loeschen()
        Using r As New EvviRio.Recipient
            r.Show()
            ' "bad@" has no domain, so only the first two addresses are added.
            For Each adresse In {"eins@chef.local", "zwei@chef.local", "bad@"}
                Eingeben(r, "TXB_Mail", adresse)
                Klick(r, "BT_Add")
            Next
            Dim grid = Feld(Of DataGridView)(r, "DGV_Mail_Addresses")
            Assert.Equal(2, grid.Rows.Count)
            ' BT_Delete removes the selected row, here the first address.
            grid.CurrentCell = grid.Rows(0).Cells(0)
            Klick(r, "BT_Delete")

            Dim db As New EvviRio.CL_DB
            db.To_Mails_auslesen()
            ' The deletion is checked in the store and in the grid alike.
            Assert.Equal({"zwei@chef.local"}, db.to_mail)
            Assert.Equal(1, grid.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Mailinhalt_speichert_und_sendet_Muster()
        Using smtp As New Mailserver
            SMTP_einstellen(smtp)
            Dim m As New EvviRio.MailContent
            m.Show()
            Eingeben(m, "TB_Betreff_OK", "$status$ on $computername$")
            Eingeben(m, "TB_Body_OK", "$startdate$ $starttime$ $enddate$ $endtime$ $detail$")
            Eingeben(m, "TB_Betreff_Fehler", "Backup $status$")
            Eingeben(m, "TB_Body_Fehler", "Failed: $detail$")
            Klick(m, "bt_save")
            ' The form is closed and a new one opened, so the text boxes must be filled from the
            ' store.
            m.Close()

            m = New EvviRio.MailContent
            m.Show()
            Assert.Equal("$status$ on $computername$", Feld(Of TextBox)(m, "TB_Betreff_OK").Text)
            Assert.Equal("Failed: $detail$", Feld(Of TextBox)(m, "TB_Body_Fehler").Text)
            ' Each test button opens its own Testmail dialog, so a fresh reaction is registered
            ' before every click.
            For Each knopf In {"BT_Test_Success", "BT_Test_Failed"}
                Bei_Dialog(Of EvviRio.Testmail)(Sub(t)
                                                    Eingeben(t, "tb_mail", "admin@chef.local")
                                                    Klick(t, "bt_send")
                                                End Sub)
                Klick(m, knopf)
            Next
            Dim mails = smtp.Mails(2)
            ' In the success template $status$ becomes "successful" and $computername$ the machine
            ' name.
            Assert.Contains("Subject: successful on " & Environment.MachineName, mails)
            Assert.Contains("Subject: Backup failed", mails)
            ' The failure test mail fills $detail$ with a sample message.
            Assert.Contains("Failed: Backup failed, because of", mails)
            ' Every placeholder in both mails has to be replaced.
            Assert.DoesNotContain("$", mails)

            Klick(m, "BT_Show_Parameters")
            Dim zeilen = Feld(Of DataGridView)(Offen(Of EvviRio.Parameter)(), "DGV_Parameters").Rows.Cast(Of DataGridViewRow)()
            ' The Parameter window lists the seven placeholders in exactly this order.
            Assert.Equal({"$status$", "$startdate$", "$enddate$", "$starttime$", "$endtime$", "$computername$", "$detail$"},
                         zeilen.Select(Function(z) CStr(z.Cells(0).Value)))
        End Using
    End Sub

    <Fact>
    Public Sub Dienstfenster_startet_stoppt_und_startet_neu()
        ' Writes the path of the built service program into a file named after the service in
        ' Ordner, before the service window is used.
        File.WriteAllText(Path.Combine(Ordner, "Chef-BackupNotification"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CheFsWindowsBackupMailer.exe"))
        ' The service's process ID is read from its .pid file, so a real restart can be told apart
        ' from no restart.
        Dim pid = Function() File.ReadAllText(Path.Combine(Ordner, "Chef-BackupNotification.pid"))
        ' The Finally block stops the service even when an assertion fails, so it does not stay
        ' running after the test.
        Try
            Using s As New EvviRio.ServiceControl
                s.Show()
                Dim status = Feld(Of Label)(s, "LB_Status")
                Assert.Equal("Service stopped", status.Text)
                Klick(s, "BT_StartService")
                Assert.Equal("Service is running", status.Text)
                Using f As New EvviRio.Form1
                    f.Show()
                    ' While the service runs, the main window shows its service button in
                    ' LightGreen.
                    Assert.Equal(Color.LightGreen, Feld(Of Button)(f, "bt_service").BackColor)
                End Using
                Klick(s, "BT_StopService")
                Assert.Equal("Service stopped", status.Text)
                ' Restart also works on a stopped service and leaves it running.
                Klick(s, "BT_RestartService")
                Assert.Equal("Service is running", status.Text)
                Dim vorher = pid()
                Klick(s, "BT_RestartService")
                Assert.Equal("Service is running", status.Text)
                ' A restart while running must produce a new process.
                Assert.NotEqual(vorher, pid())
            End Using
        Finally
            Call New System.ServiceProcess.ServiceController("Chef-BackupNotification").Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Testmail_weist_leere_und_falsche_Adresse_ab()
        Dim db As New EvviRio.CL_DB
        db.Ereignis_Eintragen(1, "Microsoft-Windows-Backup", #2026-01-01 20:00:00#, 4, "Backup done.")
        Using smtp As New Mailserver, t As New EvviRio.Testmail
            ' A refused address records no mail time on the run.
            t.db_update = 5
            ' The dialog's fields are set directly here instead of being loaded from the store;
            ' Update_ID names the stored event that would get the mail time.
            t.Update_ID = 1
            t.smtp_server = "127.0.0.1"
            t.smtp_user = ""
            t.smtp_password = ""
            t.from_name = ""
            t.port = CStr(smtp.Port)
            t.from_mail = "backup@chef.local"
            t.Subject = "Hallo"
            t.Body = "Hallo"
            t.Show()
            ' An empty address and one whose domain has no dot are both refused.
            For Each adresse In {"", "admin@chef"}
                Eingeben(t, "tb_mail", adresse)
                Klick(t, "bt_send")
            Next
            Assert.Equal({"Please check the E-Mail address!", "Please check the E-Mail address!"}, Meldungen)
            db.Daten_laden()
            ' Column 5 of the only event stays "0" because no mail went out.
            Assert.Equal("0", db.Daten(0, 5))
            Eingeben(t, "tb_mail", "admin@chef.local")
            Klick(t, "bt_send")
            ' Only after a valid address does the mail reach the server.
            Assert.Contains("To: admin@chef.local", smtp.Mails())
        End Using
    End Sub
End Class
