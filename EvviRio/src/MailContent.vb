''' <summary>
''' Lets the user edit two mail templates, a subject and body for success and another for failure,
''' stored through CL_DB. On load the texts and a content_id are read into the text boxes. Saving
''' writes them back only when that content_id is positive. Each test button fills one template's
''' placeholders with sample values and the SMTP settings read from CL_DB, then shows them in a
''' modal Testmail dialog.
''' </summary>
Public Class MailContent
    ''' <summary>
    ''' Set only by the Load handler from the database record. bt_save_Click uses it as a gate, so a
    ''' value of zero or less disables saving.
    ''' </summary>
    Public content_id As Integer
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click

        Me.Close()

    End Sub

    Private Sub BT_Show_Parameters_Click(sender As Object, e As EventArgs) Handles BT_Show_Parameters.Click
        Parameter.Show()
    End Sub

    Private Sub bt_save_Click(sender As Object, e As EventArgs) Handles bt_save.Click

        Dim db_obj As New CL_DB

        ' When nothing was loaded (content_id 0), the click does nothing and shows no message.
        If content_id > 0 Then
            db_obj.Betreff_OK = TB_Betreff_OK.Text
            db_obj.Body_OK = TB_Body_OK.Text
            db_obj.Betreff_Fehler = TB_Betreff_Fehler.Text
            db_obj.Body_Fehler = TB_Body_Fehler.Text
            ' Mail_Content_update relies on this id to pick the record, so it has to be set before
            ' the update call.
            db_obj.content_id = content_id
            db_obj.Mail_Content_update()
            MsgBox("Data has been saved")
        End If

    End Sub

    Private Sub BT_Test_Success_Click(sender As Object, e As EventArgs) Handles BT_Test_Success.Click
        Dim test_mail As New Testmail
        Dim db_obj As New CL_DB
        Dim subject As String
        Dim body As String

        subject = TB_Betreff_OK.Text
        body = TB_Body_OK.Text

        ' Start and end placeholders both take the current time, so $startdate$ and $enddate$ show
        ' the same date. Replace here is case-sensitive, so "$Status$" stays as typed, and so does
        ' any token not in this list.
        subject = Replace(subject, "$status$", "successful")
        subject = Replace(subject, "$startdate$", DateTime.Now.ToShortDateString)
        subject = Replace(subject, "$starttime$", DateTime.Now.ToLongTimeString)
        subject = Replace(subject, "$enddate$", DateTime.Now.ToShortDateString)
        subject = Replace(subject, "$endtime$", DateTime.Now.ToLongTimeString)
        subject = Replace(subject, "$computername$", My.Computer.Name)

        body = Replace(body, "$status$", "successful")
        body = Replace(body, "$startdate$", DateTime.Now.ToShortDateString)
        body = Replace(body, "$starttime$", DateTime.Now.ToLongTimeString)
        body = Replace(body, "$enddate$", DateTime.Now.ToShortDateString)
        body = Replace(body, "$endtime$", DateTime.Now.ToLongTimeString)
        body = Replace(body, "$computername$", My.Computer.Name)
        ' $detail$ is replaced only in the body, so that token left in a subject is sent
        ' literally.
        body = Replace(body, "$detail$", "Backup was Successful, everthing is fine")

        ' This call fills the SMTP fields of db_obj; the copies below would otherwise carry
        ' default values.
        db_obj.SMTP_Daten_auslesen()


        test_mail.smtp_server = db_obj.smtp_server
        test_mail.smtp_user = db_obj.smtp_user
        test_mail.smtp_password = db_obj.smtp_password
        test_mail.from_name = db_obj.from_name
        test_mail.from_mail = db_obj.from_mail
        test_mail.Subject = subject
        test_mail.Body = body
        test_mail.port = db_obj.port
        test_mail.ssl = db_obj.ssl
        test_mail.tls = db_obj.tls
        test_mail.ShowDialog()

    End Sub

    Private Sub BT_Test_Failed_Click(sender As Object, e As EventArgs) Handles BT_Test_Failed.Click

        Dim test_mail As New Testmail
        Dim db_obj As New CL_DB
        Dim subject As String
        Dim body As String

        subject = TB_Betreff_Fehler.Text
        body = TB_Body_Fehler.Text

        ' Mirrors the success test but uses the failure template and the status text "failed".
        subject = Replace(subject, "$status$", "failed")
        subject = Replace(subject, "$startdate$", DateTime.Now.ToShortDateString)
        subject = Replace(subject, "$starttime$", DateTime.Now.ToLongTimeString)
        subject = Replace(subject, "$enddate$", DateTime.Now.ToShortDateString)
        subject = Replace(subject, "$endtime$", DateTime.Now.ToLongTimeString)
        subject = Replace(subject, "$computername$", My.Computer.Name)

        body = Replace(body, "$status$", "failed")
        body = Replace(body, "$startdate$", DateTime.Now.ToShortDateString)
        body = Replace(body, "$starttime$", DateTime.Now.ToLongTimeString)
        body = Replace(body, "$enddate$", DateTime.Now.ToShortDateString)
        body = Replace(body, "$endtime$", DateTime.Now.ToLongTimeString)
        body = Replace(body, "$computername$", My.Computer.Name)
        body = Replace(body, "$detail$", "Backup failed, because of....................")


        db_obj.SMTP_Daten_auslesen()


        test_mail.smtp_server = db_obj.smtp_server
        test_mail.smtp_user = db_obj.smtp_user
        test_mail.smtp_password = db_obj.smtp_password
        test_mail.from_name = db_obj.from_name
        test_mail.from_mail = db_obj.from_mail
        test_mail.Subject = subject
        test_mail.Body = body
        test_mail.port = db_obj.port
        test_mail.ssl = db_obj.ssl
        test_mail.tls = db_obj.tls
        test_mail.ShowDialog()

    End Sub

    Private Sub MailContent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db_obj As New CL_DB
        ' The record has to be read before its fields are copied, or the boxes and content_id get
        ' default values.
        db_obj.Mail_Content_auslesen()
        TB_Betreff_OK.Text = db_obj.Betreff_OK
        TB_Body_OK.Text = db_obj.Body_OK
        TB_Betreff_Fehler.Text = db_obj.Betreff_Fehler
        TB_Body_Fehler.Text = db_obj.Body_Fehler
        content_id = db_obj.content_id

    End Sub

End Class
