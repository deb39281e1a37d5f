' Loads SMTP settings and the recipient list from CL_DB, then builds and sends one message through
' SmtpClient. The public fields are the shared state between the two steps, so SMTP_Daten_Einlesen
' must run before SMTP_Mail_Send; otherwise the server, credentials and recipients are empty or
' zero. CheckMail gates sending on the sender address.
Imports System.Net.Mail
Imports System.Net
Public Class CL_Mail

    Public smtp_user As String
    Public smtp_password As String
    Public smtp_server As String
    Public from_name As String
    Public from_mail As String
    ''' <summary>
    ''' Each list holds up to 1001 entries (indices 0 to 1000). Only the first entries, up to the
    ''' matching counter, are used when sending.
    ''' </summary>
    Public to_mail(1000) As String
    Private cc_mail(1000) As String
    Private bcc_mail(1000) As String
    Private attach(1000) As String
    Public to_mail_counter As Integer
    Private cc_mail_counter As Integer
    Private bcc_mail_counter As Integer
    Private attach_mail_counter As Integer
    ''' <summary>
    ''' Read only when ssl is 1. A value of 0 selects Tls, 1 selects Tls11 and 2 selects Tls12; any
    ''' other value leaves the protocol as it was.
    ''' </summary>
    Public tls As Integer
    Public ssl As Integer
    Public port As Integer
    Private html As Integer

    Sub SMTP_Daten_Einlesen()

        ' CL_DB fills its own fields only when its reading methods are called. Those methods must
        ' run before each block that copies from it.
        Dim db As New CL_DB

        db.SMTP_Daten_auslesen()

        smtp_server = db.smtp_server
        smtp_user = db.smtp_user
        smtp_password = db.smtp_password
        from_name = db.from_name
        from_mail = db.from_mail
        ssl = db.ssl
        port = db.port
        tls = db.tls

        db.To_Mails_auslesen()
        to_mail_counter = db.to_mail_counter

        ' Only the counted entries are overwritten. Older entries at higher indices stay in the
        ' array, but they are ignored because the counter bounds every loop.
        For i = 0 To to_mail_counter - 1
            to_mail(i) = db.to_mail(i)
        Next

    End Sub

    ' True only when the server took the mail.
    Function SMTP_Mail_Send(ByVal MailBetreff As String, ByVal Mailbody As String, ByVal Anhang As String) As Boolean

        Dim htmlMsg As New MailMessage()

        Dim BasicAuthenticationInfo As New System.Net.NetworkCredential()

        BasicAuthenticationInfo.UserName = smtp_user
        BasicAuthenticationInfo.Password = smtp_password

        Dim j As Integer = 0

        htmlMsg.IsBodyHtml = False

        Dim smtpClient As New System.Net.Mail.SmtpClient()

        If ssl = 1 Then
            ' ServicePointManager.SecurityProtocol is process-wide. The choice made here also
            ' applies to later connections made anywhere in the service.
            If tls = 0 Then System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls
            If tls = 1 Then System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls11
            If tls = 2 Then System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            smtpClient.EnableSsl = True
        Else
            smtpClient.EnableSsl = False
        End If

        If IsNumeric(port) = True Then

            smtpClient.Host = smtp_server
            smtpClient.Port = port

            smtpClient.UseDefaultCredentials = False
            smtpClient.Credentials = BasicAuthenticationInfo

            ' An invalid sender address skips sending and returns False.
            If CheckMail(from_mail) = True Then

                ' Any exception while building or sending, including an unreadable attachment,
                ' ends the method here with False.
                Try

                    ' An empty display name yields a bare address as the sender.
                    If from_name <> "" Then
                        htmlMsg.From = New MailAddress(from_mail, from_name)
                    Else
                        htmlMsg.From = New MailAddress(from_mail)
                    End If

                    j = 0
                    If to_mail_counter > 0 Then
                        Do While j < to_mail_counter
                            htmlMsg.To.Add(to_mail(j))
                            j = j + 1
                        Loop
                    End If

                    j = 0
                    If cc_mail_counter > 0 Then
                        Do While j < cc_mail_counter
                            htmlMsg.CC.Add(cc_mail(j))
                            j = j + 1
                        Loop
                    End If

                    j = 0

                    If bcc_mail_counter > 0 Then
                        Do While j < bcc_mail_counter
                            htmlMsg.Bcc.Add(bcc_mail(j))
                            j = j + 1
                        Loop
                    End If

                    htmlMsg.Subject = MailBetreff

                    ' An empty path means no attachment. Otherwise the file is opened when the
                    ' Attachment is created.
                    If Anhang <> "" Then htmlMsg.Attachments.Add(New System.Net.Mail.Attachment(Anhang))


                    If html = 1 Then
                        htmlMsg.IsBodyHtml = True
                    Else
                        htmlMsg.IsBodyHtml = False
                    End If

                    htmlMsg.Body = Mailbody

                    ' Send blocks until the server replies. The Finally block disposes the message
                    ' on both the success path and the failure path, which also releases any open
                    ' attachment file.
                    smtpClient.Send(htmlMsg)
                    Return True
                Catch ex As Exception
                Finally
                    htmlMsg.Dispose()
                End Try
            Else
            End If
        Else
        End If
        Return False

    End Function

    Public Function CheckMail(ByVal MailAdress As String) As Boolean

        Dim MailAdressSplit() As String
        MailAdressSplit = MailAdress.Split("@"c)
        If MailAdressSplit.Length <> 2 Then
            Return False
        Else
            If MailAdressSplit(0) = "" Or MailAdressSplit(1) = "" Then
                Return False
            Else
                ' The domain needs at least one dot. "b.c" splits into 2 parts and passes, while
                ' "b" gives 1 part and fails.
                If MailAdressSplit(1).Split("."c).Length < 2 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End If
    End Function

End Class
