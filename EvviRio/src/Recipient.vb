''' <summary>
''' Manages a list of recipient mail addresses shown in a grid, kept in step with CL_DB. On load and
''' after each add or delete, Mailto_einlesen re-reads every stored address and rebuilds the grid.
''' An address is stored only when it is non-empty and CL_Mail.CheckMail accepts it.
''' </summary>
Public Class Recipient

    Private Sub TXB_Mail_Click(sender As Object, e As EventArgs) Handles TXB_Mail.Click
        ' Clears the placeholder text on click so the user can type straight away.
        If TXB_Mail.Text = "mail@domain.com" Then TXB_Mail.Text = ""
    End Sub

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub BT_Add_Click(sender As Object, e As EventArgs) Handles BT_Add.Click

        Dim mail As New CL_Mail
        Dim DB As New CL_DB

        If TXB_Mail.Text <> "" Then
            If mail.CheckMail(TXB_Mail.Text) Then
                DB.To_Mail_Eintragen(TXB_Mail.Text)
            End If
        End If

        Mailto_einlesen()

    End Sub

    Private Sub Mailto_einlesen()
        Dim DB As New CL_DB
        DB.To_Mails_auslesen()

        ' With to_mail_counter = 3, rows 0..3 exist: row 0 holds headers and address i goes to row
        ' i + 1.
        Dim to_mail_list(DB.to_mail_counter, 1) As String
        to_mail_list(0, 0) = "Color1"
        to_mail_list(0, 1) = "Mail to"

        ' Clearing first stops rows from being repeated when the list is rebuilt.
        DGV_Mail_Addresses.Rows.Clear()

        Dim color As Integer = 0
        For i = 0 To DB.to_mail_counter - 1
            to_mail_list(i + 1, 0) = CStr(color)
            to_mail_list(i + 1, 1) = DB.to_mail(i)
            DGV_Mail_Addresses.Rows.Add(to_mail_list(i + 1, 1))

            If color = 1 Then
                color = 0
            Else
                color = 1
            End If
        Next
    End Sub


    Private Sub BT_Delete_Click(sender As Object, e As EventArgs) Handles BT_Delete.Click
        Dim DB As New CL_DB

        ' An empty grid has no current row, so there is nothing to delete.
        If DGV_Mail_Addresses.CurrentRow Is Nothing Then Exit Sub

        Dim row_index = DGV_Mail_Addresses.CurrentRow.Index

        If DGV_Mail_Addresses.CurrentRow.Index >= 0 Then
            ' The address text is read from column 0 of the selected row.
            DB.To_Mail_loeschen(DGV_Mail_Addresses.Item(0, row_index).Value.ToString)

            Mailto_einlesen()
        End If
    End Sub

    Private Sub Recipient_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Mailto_einlesen()
    End Sub
End Class
