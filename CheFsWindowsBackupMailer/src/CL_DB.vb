Imports Microsoft.Data.Sqlite
''' <summary>
''' The store that the service and the manager share: one SQLite file at Pfad, created with its
''' default rows on first use. Times are kept as "yyyy-MM-dd HH:mm:ss", which CDate reads in any
''' culture.
''' </summary>
Public Class CL_DB

    ''' <summary>
    ''' Shared by every instance in the process, so changing it points all later connections at
    ''' another file, and the next connection creates the folder and schema there.
    ''' </summary>
    Public Shared Pfad As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ChefsBackupNotification", "ChefsBackupNotification.db")

    ''' <summary>
    ''' Filled from the single smtp row by SMTP_Daten_auslesen; SMTP_Daten_update writes back to the
    ''' row with this id, so an update without a prior read targets id 0 and changes nothing.
    ''' </summary>
    Public smtp_id As Integer
    Public smtp_server As String
    Public smtp_user As String
    Public smtp_password As String
    Public from_name As String
    Public from_mail As String
    Public port As Integer
    Public ssl As Integer
    Public tls As Integer

    ''' <summary>
    ''' Starts as an empty array so that code reading recipients before To_Mails_auslesen sees zero
    ''' entries rather than Nothing.
    ''' </summary>
    Public to_mail() As String = {}
    Public to_mail_counter As Integer

    ''' <summary>
    ''' Like smtp_id, this is the key that Mail_Content_update writes back to, so
    ''' Mail_Content_auslesen must run first.
    ''' </summary>
    Public content_id As Integer
    Public Betreff_OK As String
    Public Body_OK As String
    Public Betreff_Fehler As String
    Public Body_Fehler As String

    ' Spalten: 0 id, 1 source, 2 time, 3 event code, 4 message, 5 mail flag, 6 mail time
    Public Daten(,) As String
    ''' <summary>
    ''' Daten stays Nothing until the first Daten_laden and again after Daten_loeschen; with zero
    ''' events it holds zero rows and this is 0.
    ''' </summary>
    Public Daten_counter As Integer

    ''' <summary>
    ''' Every statement is idempotent: the tables are created only if absent, and the one default
    ''' smtp and mail_content rows are inserted only while their table is empty, so the readers
    ''' below always find a row and a rerun never duplicates them.
    ''' </summary>
    Private Const Schema As String =
        "CREATE TABLE IF NOT EXISTS smtp (smtp_id INTEGER PRIMARY KEY, smtp_server TEXT, smtp_user TEXT, smtp_password TEXT, from_name TEXT, from_mail TEXT, port INTEGER, ssl INTEGER, tls INTEGER);" &
        "INSERT INTO smtp (smtp_server, smtp_user, smtp_password, from_name, from_mail, port, ssl, tls) SELECT 'smtp.server.com', '', '', '', '', 25, 0, 0 WHERE NOT EXISTS (SELECT 1 FROM smtp);" &
        "CREATE TABLE IF NOT EXISTS to_mail (to_id INTEGER PRIMARY KEY, to_mail TEXT);" &
        "CREATE TABLE IF NOT EXISTS mail_content (content_id INTEGER PRIMARY KEY, betreff_ok TEXT, body_ok TEXT, betreff_fehler TEXT, body_fehler TEXT);" &
        "INSERT INTO mail_content (betreff_ok, body_ok, betreff_fehler, body_fehler) SELECT '', '', '', '' WHERE NOT EXISTS (SELECT 1 FROM mail_content);" &
        "CREATE TABLE IF NOT EXISTS ereignisse (id INTEGER PRIMARY KEY, source TEXT, zeit TEXT, event_code TEXT, message TEXT, mail INTEGER, mail_zeit TEXT)"

    Sub SMTP_Daten_auslesen()
        ' Only the row with the lowest smtp_id is read, which is the seeded one unless rows were
        ' added elsewhere.
        Using con = Verbinden(), r = Befehl(con, "SELECT smtp_id, smtp_server, smtp_user, smtp_password, from_name, from_mail, port, ssl, tls FROM smtp ORDER BY smtp_id LIMIT 1").ExecuteReader()
            r.Read()
            smtp_id = r.GetInt32(0)
            smtp_server = r.GetString(1)
            smtp_user = r.GetString(2)
            smtp_password = r.GetString(3)
            from_name = r.GetString(4)
            from_mail = r.GetString(5)
            port = r.GetInt32(6)
            ssl = r.GetInt32(7)
            tls = r.GetInt32(8)
        End Using
    End Sub

    Sub SMTP_Daten_update()
        Ausfuehren("UPDATE smtp SET smtp_server = @p0, smtp_user = @p1, smtp_password = @p2, from_name = @p3, from_mail = @p4, port = @p5, ssl = @p6, tls = @p7 WHERE smtp_id = @p8",
                   smtp_server, smtp_user, smtp_password, from_name, from_mail, port, ssl, tls, smtp_id)
    End Sub

    ''' <summary>
    ''' Recipients come back in insertion order, and duplicates are kept.
    ''' </summary>
    Sub To_Mails_auslesen()
        Dim liste As New List(Of String)
        Using con = Verbinden(), r = Befehl(con, "SELECT to_mail FROM to_mail ORDER BY to_id").ExecuteReader()
            Do While r.Read()
                liste.Add(r.GetString(0))
            Loop
        End Using
        to_mail = liste.ToArray()
        to_mail_counter = liste.Count
    End Sub

    Sub To_Mail_Eintragen(ByVal Adresse As String)
        Ausfuehren("INSERT INTO to_mail (to_mail) VALUES (@p0)", Adresse)
    End Sub

    Sub To_Mail_loeschen(ByVal Adresse As String)
        ' Deletes every row equal to the address under SQLite's default case-sensitive comparison,
        ' so duplicates go together.
        Ausfuehren("DELETE FROM to_mail WHERE to_mail = @p0", Adresse)
    End Sub

    Sub Mail_Content_auslesen()
        Using con = Verbinden(), r = Befehl(con, "SELECT content_id, betreff_ok, body_ok, betreff_fehler, body_fehler FROM mail_content ORDER BY content_id LIMIT 1").ExecuteReader()
            r.Read()
            content_id = r.GetInt32(0)
            Betreff_OK = r.GetString(1)
            Body_OK = r.GetString(2)
            Betreff_Fehler = r.GetString(3)
            Body_Fehler = r.GetString(4)
        End Using
    End Sub

    Sub Mail_Content_update()
        Ausfuehren("UPDATE mail_content SET betreff_ok = @p0, body_ok = @p1, betreff_fehler = @p2, body_fehler = @p3 WHERE content_id = @p4",
                   Betreff_OK, Body_OK, Betreff_Fehler, Body_Fehler, content_id)
    End Sub

    ''' <summary>
    ''' Rereads the whole mail_content row on every call, so it also overwrites the other three
    ''' template fields of this instance.
    ''' </summary>
    Function Betreff_Auslesen(ByVal OK As Boolean) As String
        Mail_Content_auslesen()
        Return If(OK, Betreff_OK, Betreff_Fehler)
    End Function

    Function Body_Auslesen(ByVal OK As Boolean) As String
        Mail_Content_auslesen()
        Return If(OK, Body_OK, Body_Fehler)
    End Function

    Sub Daten_laden()
        Dim liste As New List(Of String())
        ' zeit is stored as fixed-width "yyyy-MM-dd HH:mm:ss" text, so sorting the text sorts by
        ' time; events within the same second fall back to id order, which is the log index.
        Using con = Verbinden(), r = Befehl(con, "SELECT id, source, zeit, event_code, message, mail, mail_zeit FROM ereignisse ORDER BY zeit, id").ExecuteReader()
            Do While r.Read()
                Dim zeile(6) As String
                For k = 0 To 6
                    ' Every column becomes text; integers give their decimal form (mail 0 becomes
                    ' "0"), and a database NULL gives an empty string.
                    zeile(k) = Convert.ToString(r.GetValue(k))
                Next
                liste.Add(zeile)
            Loop
        End Using
        Daten_counter = liste.Count
        ' An upper bound of Daten_counter - 1 gives zero rows when nothing was read, rather than
        ' failing.
        Daten = New String(Daten_counter - 1, 6) {}
        For i = 0 To Daten_counter - 1
            For k = 0 To 6
                Daten(i, k) = liste(i)(k)
            Next
        Next
    End Sub

    Sub Daten_loeschen()
        ' Clears only the in-memory copy; the table is untouched.
        Daten = Nothing
        Daten_counter = 0
    End Sub

    ''' <summary>
    ''' Stores one event of the log unless its id is stored already; True when it was new. Its mail
    ''' time is its own time until a mail goes out.
    ''' </summary>
    Function Ereignis_Eintragen(ByVal ID As Integer, ByVal Quelle As String, ByVal Zeit As Date, ByVal Code As Long, ByVal Nachricht As String) As Boolean
        ' INSERT OR IGNORE skips an id that already exists, so ExecuteNonQuery returns 0 for a
        ' repeat and 1 for a new event; reading the same log twice therefore reports each event as
        ' new only once.
        Return Ausfuehren("INSERT OR IGNORE INTO ereignisse (id, source, zeit, event_code, message, mail, mail_zeit) VALUES (@p0, @p1, @p2, @p3, @p4, 0, @p2)",
                          ID, Quelle, Zeit_Text(Zeit), CStr(Code), Nachricht) = 1
    End Function

    Sub Mail_Send_Date_Update(ByVal ID As Integer, ByVal Zeit As Date)
        ' mail_zeit is set to the send time passed in, replacing the event's own time written at
        ' insert.
        Ausfuehren("UPDATE ereignisse SET mail = 1, mail_zeit = @p1 WHERE id = @p0", ID, Zeit_Text(Zeit))
    End Sub

    ''' <summary>
    ''' Code 1, written when a run starts, is not listed, so only events that end a run lead to a
    ''' mail.
    ''' </summary>
    Public Shared Function BackupID_Pruefen_Relevant(ByVal BackupID As Integer) As Boolean

        Dim Testergebnis As Boolean = False


        Select Case BackupID
            Case 4 'Full backup
                Testergebnis = True
            Case 5 'Verify volume(s)
                Testergebnis = True
            Case 8 'Restore file(s)
                Testergebnis = True
            Case 9 'Restore volume
                Testergebnis = True
            Case 17 'Daily backup
                Testergebnis = True
            Case 18 'Incremental backup
                Testergebnis = True
            Case 19 'Differential backup
                Testergebnis = True
            Case 20 'Eltern backup
                Testergebnis = True
            Case 21 'Grandparent backup
                Testergebnis = True
            Case 22 'Full server backup / bare metal recovery
                Testergebnis = True
            Case 49
                Testergebnis = True
            Case 50
                Testergebnis = True
            Case 52
                Testergebnis = True
            Case 100
                Testergebnis = True
            Case 517 'Daily backup(simulation mode)
                Testergebnis = True
            Case 518 'Incremental Backup(simulation Mode)
                Testergebnis = True
            Case 521 'Verify Volumes(simulation Mode)
                Testergebnis = True
            Case 527 'Full backup(simulation Mode)
                Testergebnis = True
            Case 528 'Full server backup(simulation Mode)
                Testergebnis = True
            Case 544 'Backup file(s) simulation mode)
                Testergebnis = True
            Case 545 'Restore file(s) (simulation mode)
                Testergebnis = True
            Case 546 'Restore volume (simulation mode)
                Testergebnis = True
            Case 561
                Testergebnis = True
            Case 564 'Restore Volume (complete) (simulation mode)
                Testergebnis = True
            Case 612 'Grandparents Backup (simulation mode)
                Testergebnis = True
            Case Else
                Testergebnis = False

        End Select


        Return Testergebnis

    End Function

    ''' <summary>
    ''' Only code 4 counts as success; every other relevant code, for example 49, is mailed with the
    ''' failure templates and status "failed".
    ''' </summary>
    Public Shared Function Backup_Pruefen(BackupID As Integer) As Boolean

        Dim Testergebnis As Boolean = False

        If BackupID = 4 Then Testergebnis = True


        Return Testergebnis

    End Function

    Private Shared Function Zeit_Text(ByVal Zeit As Date) As String
        ' The invariant culture keeps the digits and separators fixed, so the stored text sorts
        ' and parses the same on any machine.
        Return Zeit.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ' The schema is created once per path and process, not on every connection.
    Private Shared Angelegt As String

    Private Function Verbinden() As SqliteConnection
        ' neu is True on the first connection and whenever Pfad has changed since the schema was
        ' last created.
        Dim neu As Boolean = Pfad <> Angelegt
        If neu Then Directory.CreateDirectory(Path.GetDirectoryName(Pfad))
        Dim con As New SqliteConnection("Data Source=" & Pfad)
        con.Open()
        If neu Then
            ' Runs the whole multi-statement script on the open connection before any caller's
            ' command.
            Befehl(con, Schema).ExecuteNonQuery()
            Angelegt = Pfad
        End If
        Return con
    End Function

    Private Function Befehl(ByVal con As SqliteConnection, ByVal SQL As String, ByVal ParamArray Werte() As Object) As SqliteCommand
        Dim cmd = con.CreateCommand()
        cmd.CommandText = SQL
        For i = 0 To Werte.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, Werte(i))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Each call opens and closes its own connection and returns the number of rows changed, which
    ''' Ereignis_Eintragen uses to tell new events from repeats.
    ''' </summary>
    Private Function Ausfuehren(ByVal SQL As String, ByVal ParamArray Werte() As Object) As Integer
        Using con = Verbinden()
            ' Werte is already an Object array, so VB passes it to Befehl's ParamArray as the list
            ' itself rather than as a single element.
            Return Befehl(con, SQL, Werte).ExecuteNonQuery()
        End Using
    End Function

End Class
