' Main window of a backup-notification tool. It colours the configuration buttons green or salmon
' from stored settings and from the state of a Windows service, then builds a grid of backup runs
' from database events. Daten_aktualisieren groups the loaded event rows into runs, reorders them
' and adds only completed runs to dgv_data. dgv_markierungen then tints failed runs and sorts by
' start time, so it must run after the grid is filled. The SMTP and recipient dialogs are modal,
' so the button colours are re-read when they close, and double-clicking a row hands its values
' and ID to the Details form.
Imports System.ComponentModel
Imports System.ServiceProcess
Imports EvviRio.CL_DB

Public Class Form1

    Dim status_smtp_server As Boolean = False
    Dim status_sc As Boolean = False
    Dim status_recipients As Boolean = False
    Dim status_mc As Boolean = False

    Public test As String
    Public Sortierung_Start As Integer
    Public Sortierung_End As Integer
    Public Sortierung_Mail As Integer

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Button_Status_auslesen()
        ' The timer only refreshes the service button. The other buttons are re-read on load and
        ' after the SMTP and Recipient dialogs.
        If tmr_service.Enabled = False Then
            tmr_service.Enabled = True
        End If
        Sortierung_Start = 1
        Sortierung_End = 2
        Sortierung_Mail = 2
        Daten_aktualisieren(1, 1)
        dgv_markierungen()
    End Sub

    Private Sub dgv_markierungen()

        'Backup fehlgeschlagen
        Dim cnt As Integer = dgv_data.Rows.Count
        Dim i As Integer = 0
        Do While i < cnt

            ' The text matches the status that Daten_aktualisieren writes for a failed run; only
            ' the visible cells 1 to 4 are tinted, because column 0 holds the ID and column 5 the
            ' message.
            If dgv_data.Item(2, i).Value = "Backup failed" Then
                dgv_data.Rows.Item(i).Cells(1).Style.BackColor = Color.LightSalmon
                dgv_data.Rows.Item(i).Cells(2).Style.BackColor = Color.LightSalmon
                dgv_data.Rows.Item(i).Cells(3).Style.BackColor = Color.LightSalmon
                dgv_data.Rows.Item(i).Cells(4).Style.BackColor = Color.LightSalmon
            End If

            i = i + 1
        Loop

        'sortierung
        dgv_data.Sort(dgv_data.Columns.Item("Start"), ListSortDirection.Descending)

    End Sub

    ''' <summary>
    ''' Spalte picks the key column (1 = Start, 2 = Ende, 3 = Mail); the form itself only ever calls
    ''' this with 1, 1.
    ''' </summary>
    Private Sub Daten_aktualisieren(ByVal Spalte As Integer, ByVal Richtung As Integer) 'Richtung: 1 = auf eine Zeile reduzieren; 2 = abstand der zusammengehörenden Zeilen erzeugen

        Dim DB As New CL_DB
        DB.Daten_loeschen()
        DB.Daten_laden()

        Dim i As Integer
        ' Rows run from 0 to Daten_counter; row 0 only collects events that come before the first
        ' start event and is never read later, because the later loops index from 1.
        Dim Daten(,) As String = New String(DB.Daten_counter, 6) {}

        'Daten zwischenspeichern und sortierbar machen
        Dim z As Integer = 0
        Dim zeile_neu As Integer = 0

        For i = 0 To DB.Daten_counter - 1

            ' A "1" in column 3 opens a new run at index z; End and Status start as "-" so the run
            ' counts as incomplete until a relevant event arrives.
            If DB.Daten(i, 3) = "1" Then
                z = z + 1
                Daten(z, 0) = DB.Daten(i, 2)
                Daten(z, 1) = DB.Daten(i, 2)
                Daten(z, 2) = "-"
                Daten(z, 3) = "-"
                Daten(z, 4) = DB.Daten(i, 6)
            End If

            ' Each relevant event overwrites the current run's message, ID, end time and status,
            ' so the last one in load order wins.
            If BackupID_Pruefen_Relevant(DB.Daten(i, 3)) = True Then
                Daten(z, 5) = DB.Daten(i, 4)
                Daten(z, 6) = DB.Daten(i, 0)
                Daten(z, 3) = DB.Daten(i, 2)

                If Backup_Pruefen(DB.Daten(i, 3)) = True Then
                    Daten(z, 2) = "Backup Successful"
                Else
                    Daten(z, 2) = "Backup failed"
                End If

                ' The mail time is replaced only for events whose column 5 equals 1; otherwise the
                ' start event's value stays.
                If DB.Daten(i, 5) = 1 Then
                    Daten(z, 4) = DB.Daten(i, 6)
                End If

            End If

        Next

        'zusammenfassung erzeugen
        Dim Daten_2(z, 6) As String

        Daten_2(0, 0) = "Color"
        Daten_2(0, 1) = "Start"
        Daten_2(0, 2) = "Status"
        Daten_2(0, 3) = "Ende"
        Daten_2(0, 4) = "Mail"
        Daten_2(0, 5) = "Message"
        Daten_2(0, 6) = "ID"

        Dim pruefer As Integer = 0
        Dim sp_pr As Integer = 1


        If Spalte = 2 Then sp_pr = 3
        If Spalte = 3 Then sp_pr = 4

        Dim ende As Integer = 0
        Dim Daten_bereinigt(z, 6) As String
        Dim dgv_start As Integer = 0
        Dim sp_pr_w As String = ""
        pruefer = 0

        ' Each outer pass takes the last remaining run whose key cell is non-empty. With runs A,
        ' B, C and Richtung 1, pass 0 puts C at row 3, then B at 2 and A at 1, which keeps the
        ' order. With Richtung 2, C goes to row 1, B to 2 and A to 3, which reverses it.
        For pruefer = 0 To z - 1

            For dgv_start = 0 To z - 1

                If Daten(dgv_start + 1, sp_pr) <> "" Then

                    If Richtung = 1 Then
                        Daten_bereinigt(z - pruefer, 1) = Daten(dgv_start + 1, 1)
                        Daten_bereinigt(z - pruefer, 2) = Daten(dgv_start + 1, 2)
                        Daten_bereinigt(z - pruefer, 3) = Daten(dgv_start + 1, 3)
                        Daten_bereinigt(z - pruefer, 4) = Daten(dgv_start + 1, 4)
                        Daten_bereinigt(z - pruefer, 5) = Daten(dgv_start + 1, 5)
                        Daten_bereinigt(z - pruefer, 6) = Daten(dgv_start + 1, 6)
                        ende = dgv_start + 1


                    Else
                        Daten_bereinigt(pruefer + 1, 1) = Daten(dgv_start + 1, 1)
                        Daten_bereinigt(pruefer + 1, 2) = Daten(dgv_start + 1, 2)
                        Daten_bereinigt(pruefer + 1, 3) = Daten(dgv_start + 1, 3)
                        Daten_bereinigt(pruefer + 1, 4) = Daten(dgv_start + 1, 4)
                        Daten_bereinigt(pruefer + 1, 5) = Daten(dgv_start + 1, 5)
                        Daten_bereinigt(pruefer + 1, 6) = Daten(dgv_start + 1, 6)
                        ende = dgv_start + 1

                    End If

                End If

            Next

            If ende > 0 Then

                ' Blanking the key cell drops the chosen run from later passes; "-" is not empty,
                ' so runs whose key is still a placeholder are also picked.
                Daten(ende, sp_pr) = ""


            End If

            ende = 0
            dgv_start = 0


        Next

        ' sp_pr_w stays empty, so this only turns key cells left empty into "-".
        For pruefer = 0 To z - 1

            If Daten_bereinigt(pruefer + 1, sp_pr) = sp_pr_w Then
                Daten_bereinigt(pruefer + 1, sp_pr) = "-"
            End If

            Daten_2(pruefer + 1, 0) = zeile_neu
            Daten_2(pruefer + 1, 1) = Daten_bereinigt(pruefer + 1, 1)
            Daten_2(pruefer + 1, 2) = Daten_bereinigt(pruefer + 1, 2)
            Daten_2(pruefer + 1, 3) = Daten_bereinigt(pruefer + 1, 3)
            Daten_2(pruefer + 1, 4) = Daten_bereinigt(pruefer + 1, 4)
            Daten_2(pruefer + 1, 5) = Daten_bereinigt(pruefer + 1, 5)
            Daten_2(pruefer + 1, 6) = Daten_bereinigt(pruefer + 1, 6)

            ' Runs with a "-" in Start, Ende or Mail are skipped, so only completed runs reach the
            ' grid; CDate throws if a remaining value cannot be read as a date.
            If Daten_2(pruefer + 1, 1) = "-" Or Daten_2(pruefer + 1, 3) = "-" Or Daten_2(pruefer + 1, 4) = "-" Then
            Else
                ' The hidden ID column gets the id of the run's last relevant event. The visible
                ' Start column gets a Date, so sorting on it is chronological.
                dgv_data.Rows.Add(Daten_2(pruefer + 1, 6), CDate(Daten_2(pruefer + 1, 1)), Daten_2(pruefer + 1, 2), CDate(Daten_2(pruefer + 1, 3)), CDate(Daten_2(pruefer + 1, 4)), Daten_2(pruefer + 1, 5))

            End If


            If zeile_neu = 1 Then
                zeile_neu = 0
            Else
                zeile_neu = 1
            End If

        Next

    End Sub

    Sub Button_Status_auslesen()

        Dim DB As New CL_DB
        DB.SMTP_Daten_auslesen()
        DB.To_Mails_auslesen()
        DB.Mail_Content_auslesen()

        ' The mail-content button is green only when all four subject and body texts are
        ' non-empty.
        If DB.Body_Fehler <> "" And DB.Body_OK <> "" And DB.Betreff_Fehler <> "" And DB.Betreff_OK <> "" Then
            bt_mail_content.BackColor = Color.LightGreen
        Else
            bt_mail_content.BackColor = Color.LightSalmon
        End If

        ' The placeholder server name counts as unconfigured, the same as an empty one.
        If DB.smtp_server = "smtp.server.com" Or DB.smtp_server = "" Then
            bt_smtp_server.BackColor = Color.LightSalmon
        Else
            bt_smtp_server.BackColor = Color.LightGreen
        End If

        If DB.to_mail_counter = 0 Then
            bt_recipient.BackColor = Color.LightSalmon
        Else
            bt_recipient.BackColor = Color.LightGreen
        End If

        SC_Button_Pruefen()
    End Sub

    Private Sub SC_Button_Pruefen()

        ' The service button goes green only while the service reports Running; stopped, pending
        ' or missing all show salmon.
        If Dienst_pruefen("Chef-BackupNotification") = True Then
            bt_service.BackColor = Color.LightGreen
        Else
            bt_service.BackColor = Color.LightSalmon
        End If

    End Sub

    ''' <summary>
    ''' The installed services are searched for the exact name before reading Status, because
    ''' ServiceController.Status throws InvalidOperationException for a service that does not exist.
    ''' The result is False for a missing service or for any state other than Running.
    ''' </summary>
    Public Function Dienst_pruefen(ByVal Dienstname As String) As Boolean


        Dim Testergebnis As Boolean = False

        Dim cServiceController1 As New ServiceProcess.ServiceController(Dienstname)
        Dim aServices() As ServiceProcess.ServiceController = ServiceProcess.ServiceController.GetServices()
        For Each sc As ServiceProcess.ServiceController In aServices
            If sc.ServiceName = Dienstname Then
                If cServiceController1.Status = ServiceProcess.ServiceControllerStatus.Running Then
                    Testergebnis = True

                End If
            End If

            ' Every controller returned by GetServices is disposed along with the named one, so
            ' each timer tick leaves no open service handles.
            sc.Dispose()
        Next
        cServiceController1.Dispose()

        Return Testergebnis


    End Function

    ''' <summary>
    ''' Only the service can change without a dialog in this form, so the tick refreshes just that
    ''' button.
    ''' </summary>
    Private Sub tmr_service_Tick(sender As Object, e As EventArgs) Handles tmr_service.Tick

        SC_Button_Pruefen()

    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click

        Me.Close()

    End Sub

    Private Sub dgv_data_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_data.CellMouseDoubleClick

        ' This uses the clicked cell's row; a header (row -1) opens nothing. Column 5 is the
        ' hidden Message column.
        If e.RowIndex < 0 Then Exit Sub

        ' Details is the project's default instance, so another double-click refills and reshows
        ' the same form.
        Details.tb_start.Text = dgv_data.Item(1, e.RowIndex).Value.ToString
        Details.tb_status.Text = dgv_data.Item(2, e.RowIndex).Value.ToString
        Details.tb_end.Text = dgv_data.Item(3, e.RowIndex).Value.ToString
        Details.tb_details.Text = dgv_data.Item(5, e.RowIndex).Value.ToString
        ' The hidden ID of the run's last relevant event is what Details receives to identify the
        ' record.
        Details.Update_ID = dgv_data.Item(0, e.RowIndex).Value

        Details.Show()


    End Sub

    Private Sub dgv_data_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_data.CellContentClick

    End Sub

    Private Sub bt_smtp_server_Click(sender As Object, e As EventArgs) Handles bt_smtp_server.Click


        Dim DB As New CL_DB
        ' A fresh dialog is built on each click and filled from the database, so unsaved edits
        ' from a cancelled dialog do not carry over.
        Dim Form_smtp_server As New SMTP_Server

        DB.SMTP_Daten_auslesen()

        Form_smtp_server.TXB_FromMail.Text = DB.from_mail
        Form_smtp_server.TXB_FromName.Text = DB.from_name
        Form_smtp_server.TXB_SMTPServer.Text = DB.smtp_server
        Form_smtp_server.TXB_Username.Text = DB.smtp_user
        Form_smtp_server.TXB_Password.Text = DB.smtp_password
        Form_smtp_server.TXB_Port.Text = DB.port
        ' The stored tls value is used directly as the combo box index, so it must lie within the
        ' list's items.
        Form_smtp_server.CB_TLS.SelectedIndex = DB.tls
        Form_smtp_server.SMTP_ID = DB.smtp_id
        If DB.ssl = 1 Then
            Form_smtp_server.CB_SSL.Checked = True
        Else
            Form_smtp_server.CB_SSL.Checked = False
        End If
        ' ShowDialog blocks until the dialog closes, so the button colours below reflect the saved
        ' SMTP data.
        Form_smtp_server.ShowDialog()
        Button_Status_auslesen()
    End Sub


    Private Sub bt_recipient_Click(sender As Object, e As EventArgs) Handles bt_recipient.Click
        ' ShowDialog blocks, so the status refresh after it sees the added or removed recipients.
        Recipient.ShowDialog()
        Button_Status_auslesen()

    End Sub

    Private Sub bt_mail_content_Click(sender As Object, e As EventArgs) Handles bt_mail_content.Click

        ' Show does not block, so the mail-content button colour is not re-read after edits here
        ' until the form loads again or another dialog closes.
        MailContent.Show()

    End Sub

    Private Sub bt_service_Click(sender As Object, e As EventArgs) Handles bt_service.Click

        ' The service button catches state changes made from this form through the timer tick.
        ServiceControl.Show()

    End Sub

End Class
