''' <summary>
''' Form showing one backup run's status, start, end and details, with a button that builds a test
''' mail from them. The button takes the success or failure subject and body from CL_DB, replaces
''' their $...$ placeholders with the form's values and the computer name, copies the SMTP settings
''' from CL_DB into a Testmail form and shows it modally. Update_ID is passed on, with db_update set
''' to 5, only when it differs from 999999.
''' </summary>
Public Class Details
    Public Update_ID As Integer
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub bt_testmail_Click(sender As Object, e As EventArgs) Handles bt_testmail.Click

        Dim test As New Testmail
        Dim DB As New CL_DB

        Dim betreff As String = ""
        Dim body As String = ""
        ' Only the exact text "Backup Successful" counts as success; any other status, empty
        ' included, gets the failure templates and the word failed.
        If tb_status.Text = "Backup Successful" Then
            betreff = DB.Betreff_Auslesen(True)
            body = DB.Body_Auslesen(True)
            'Platzhalter Ersetzen
            betreff = Replace(betreff, "$status$", "successful")
            body = Replace(body, "$status$", "successful")

        Else
            betreff = DB.Betreff_Auslesen(False)
            body = DB.Body_Auslesen(False)
            'Platzhalter Ersetzen
            betreff = Replace(betreff, "$status$", "failed")
            body = Replace(body, "$status$", "failed")
        End If
        ' CDate throws if either box holds no parsable date, so both must be filled before the
        ' button is used.
        betreff = Replace(betreff, "$startdate$", CDate(tb_start.Text).ToShortDateString)
        betreff = Replace(betreff, "$starttime$", CDate(tb_start.Text).ToLongTimeString)
        betreff = Replace(betreff, "$enddate$", CDate(tb_end.Text).ToShortDateString)
        betreff = Replace(betreff, "$endtime$", CDate(tb_end.Text).ToLongTimeString)
        betreff = Replace(betreff, "$computername$", My.Computer.Name)
        body = Replace(body, "$startdate$", CDate(tb_start.Text).ToShortDateString)
        body = Replace(body, "$starttime$", CDate(tb_start.Text).ToLongTimeString)
        body = Replace(body, "$enddate$", CDate(tb_end.Text).ToShortDateString)
        body = Replace(body, "$endtime$", CDate(tb_end.Text).ToLongTimeString)
        body = Replace(body, "$computername$", My.Computer.Name)
        ' $detail$ is filled only in the body; a $detail$ in the subject stays as written.
        body = Replace(body, "$detail$", tb_details.Text)
        DB.SMTP_Daten_auslesen()
        test.smtp_server = DB.smtp_server
        test.smtp_user = DB.smtp_user
        test.smtp_password = DB.smtp_password
        test.from_name = DB.from_name
        test.from_mail = DB.from_mail
        test.Subject = betreff
        test.Body = body
        test.port = CStr(DB.port)
        test.ssl = DB.ssl
        If Update_ID <> 999999 Then
            test.db_update = 5
            test.Update_ID = Update_ID
        End If
        ' ShowDialog blocks this handler until the Testmail form closes.
        test.ShowDialog()
    End Sub
End Class
