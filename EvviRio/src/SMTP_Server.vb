''' <summary>
''' Edits SMTP settings. The send button copies the text boxes into a Testmail dialog with a fixed
''' subject and body and shows it. The save button copies the same fields plus SMTP_ID into CL_DB,
''' calls SMTP_Daten_update, then SMTP_Daten_auslesen, and colours a Form1 button. Both buttons use
''' port "25" when the port box is empty and store the SSL checkbox as 1 or 0.
''' </summary>
Public Class SMTP_Server

    ''' <summary>
    ''' Passed to CL_DB as smtp_id on save; nothing in this form assigns it.
    ''' </summary>
    Public SMTP_ID As Integer

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub SMTP_Server_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub bt_send_Click(sender As Object, e As EventArgs) Handles bt_send.Click

        Dim test_mail As New Testmail
        test_mail.smtp_server = TXB_SMTPServer.Text
        test_mail.smtp_user = TXB_Username.Text
        test_mail.smtp_password = TXB_Password.Text
        test_mail.from_name = TXB_FromName.Text
        test_mail.from_mail = TXB_FromMail.Text
        test_mail.Subject = "Testmail sent successfully!"
        test_mail.Body = "Testmail from the SMTP server settings was sent successfully."
        ' Stores the TLS list position, so the item order in CB_TLS defines the value, and -1
        ' means nothing is selected.
        test_mail.tls = CB_TLS.SelectedIndex
        If TXB_Port.Text <> "" Then
            test_mail.port = TXB_Port.Text
        Else
            test_mail.port = "25"
        End If

        If CB_SSL.Checked = True Then
            test_mail.ssl = 1
        Else
            test_mail.ssl = 0
        End If
        test_mail.ShowDialog()
    End Sub

    Private Sub bt_save_Click(sender As Object, e As EventArgs) Handles bt_save.Click

        Dim SMTP As New CL_DB
        SMTP.smtp_server = TXB_SMTPServer.Text
        SMTP.smtp_user = TXB_Username.Text
        SMTP.smtp_password = TXB_Password.Text
        SMTP.from_name = TXB_FromName.Text
        SMTP.from_mail = TXB_FromMail.Text
        SMTP.smtp_id = SMTP_ID
        SMTP.tls = CB_TLS.SelectedIndex
        If TXB_Port.Text <> "" Then
            SMTP.port = TXB_Port.Text
        Else
            SMTP.port = "25"
        End If

        If CB_SSL.Checked = True Then
            SMTP.ssl = 1
        Else
            SMTP.ssl = 0
        End If
        SMTP.SMTP_Daten_update()
        MsgBox("Data has been saved")
        SMTP.SMTP_Daten_auslesen()
        ' After the read-back, the default "smtp.server.com" gives LightSalmon and any other value
        ' gives LightGreen.
        If SMTP.smtp_server = "smtp.server.com" Then
            Form1.bt_smtp_server.BackColor = Color.LightSalmon
        Else
            Form1.bt_smtp_server.BackColor = Color.LightGreen
        End If
    End Sub
End Class
