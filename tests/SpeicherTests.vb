' The rules of the store (CL_DB) and of the address check (CL_Mail.CheckMail).
Public Class SpeicherTests
    Inherits Testbasis

    <Fact>
    Public Sub Neuer_Speicher_hat_Standardzeilen()
        Dim db As New EvviRio.CL_DB
        db.SMTP_Daten_auslesen()
        Assert.Equal({"smtp.server.com", "25", "0", "0"}, {db.smtp_server, CStr(db.port), CStr(db.ssl), CStr(db.tls)})
        db.Mail_Content_auslesen()
        ' A positive content_id shows that the content row already exists.
        Assert.True(db.content_id > 0)
        Assert.Equal({"", "", "", ""}, {db.Betreff_OK, db.Body_OK, db.Betreff_Fehler, db.Body_Fehler})
        db.To_Mails_auslesen()
        db.Daten_laden()
        Assert.Equal(0, db.to_mail_counter)
        Assert.Equal(0, db.Daten_counter)
    End Sub

    <Fact>
    Public Sub Texte_nach_Erfolg_oder_Fehler()
        Dim db As New EvviRio.CL_DB
        db.Mail_Content_auslesen()
        db.Betreff_OK = "ok"
        db.Body_OK = "ok body"
        db.Betreff_Fehler = "fehler"
        db.Body_Fehler = "fehler body"
        db.Mail_Content_update()
        ' A new instance reads the texts without any Mail_Content_auslesen call; True selects the
        ' success texts and False the failure ones.
        Dim neu As New EvviRio.CL_DB
        Assert.Equal({"ok", "ok body", "fehler", "fehler body"},
                     {neu.Betreff_Auslesen(True), neu.Body_Auslesen(True), neu.Betreff_Auslesen(False), neu.Body_Auslesen(False)})
    End Sub

    <Fact>
    Public Sub Empfaenger_wird_nach_Text_geloescht()
        Dim db As New EvviRio.CL_DB
        db.To_Mail_Eintragen("a@chef.local")
        db.To_Mail_Eintragen("b@chef.local")
        db.To_Mail_loeschen("a@chef.local")
        ' Deleting an address that is not stored changes nothing and throws no error.
        db.To_Mail_loeschen("x@chef.local")
        db.To_Mails_auslesen()
        Assert.Equal({"b@chef.local"}, db.to_mail)
        Assert.Equal(1, db.to_mail_counter)
    End Sub

    ''' <summary>
    ''' An address needs a local part, exactly one @ and a domain with a dot; several subdomains are
    ''' allowed.
    ''' </summary>
    <Fact>
    Public Sub CheckMail_Regeln()
        Dim m As New EvviRio.CL_Mail
        Assert.True(m.CheckMail("a@chef.local"))
        Assert.True(m.CheckMail("a@mail.eu.chef.local"))
        Assert.True(m.CheckMail("a@mail.chef.local"))
        Assert.False(m.CheckMail("a@chef"))
        Assert.False(m.CheckMail("@chef.local"))
        Assert.False(m.CheckMail("a@"))
        Assert.False(m.CheckMail("a@b@chef.local"))
    End Sub
End Class
