''' <summary>
''' A form that sends one test mail to the address typed into tb_mail, using the SMTP settings,
''' Subject and Body that the caller puts in its public fields before showing it. On send, the
''' address is checked with CheckMail, then SMTP_Daten_Einlesen is called, and only after that are
''' the server, user, password, sender, port, ssl and tls overwritten with the form's fields, so the
''' form's values are the ones used.
''' </summary>
Public Class Testmail
    Public smtp_server As String
    Public smtp_user As String
    Public smtp_password As String
    Public from_name As String
    Public from_mail As String
    Public port As String
    Public ssl As Integer
    Public Body As String
    Public Subject As String
    Public db_update As Integer
    Public Update_ID As Integer
    Public tls As Integer


    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub bt_send_Click(sender As Object, e As EventArgs) Handles bt_send.Click

        Dim cl_m = New CL_Mail
        Dim cl_d = New CL_DB
        ' This stays False when the address is empty or rejected, so the database stamp below is
        ' skipped.
        Dim gesendet As Boolean = False
        If tb_mail.Text <> "" Then
            If cl_m.CheckMail(tb_mail.Text) = True Then

                cl_m.SMTP_Daten_Einlesen()

                cl_m.to_mail_counter = 1
                cl_m.to_mail(0) = tb_mail.Text
                cl_m.smtp_server = smtp_server
                cl_m.smtp_user = smtp_user
                cl_m.smtp_password = smtp_password

                cl_m.from_name = from_name
                cl_m.from_mail = from_mail
                ' CInt throws if port is empty or not numeric.
                cl_m.port = CInt(port)
                cl_m.ssl = ssl
                cl_m.tls = tls
                gesendet = cl_m.SMTP_Mail_Send(Subject, Body, "")
            Else
                MsgBox("Please check the E-Mail address!")
            End If
        Else
            MsgBox("Please check the E-Mail address!")
        End If
        ' Only with db_update = 5 and a mail that went out is the send date stamped on Update_ID.
        If db_update = 5 And gesendet Then
            cl_d.Mail_Send_Date_Update(Update_ID, Date.Now)

        End If

    End Sub

    Private Sub tb_mail_Click(sender As Object, e As EventArgs) Handles tb_mail.Click
        ' Clears the placeholder address on the first click so the user can type their own.
        If tb_mail.Text = "mail@domain.com" Then
            tb_mail.Text = ""
        End If
    End Sub

    Private Sub Testmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub tb_mail_TextChanged(sender As Object, e As EventArgs) Handles tb_mail.TextChanged

    End Sub
End Class
