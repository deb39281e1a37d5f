''' <summary>
''' Shows a read-only reference table of the dollar-delimited placeholder tokens, each paired with a
''' description and sample value, filled into the grid when the form loads; the close button simply
''' closes the form.
''' </summary>
Public Class Parameter
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Close()
    End Sub

    Private Sub Parameter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clearing first means the grid holds exactly the seven rows added below, with no rows
        ' left over from earlier.
        DGV_Parameters.Rows.Clear()
        DGV_Parameters.Rows.Add("$status$", "Backup status (successfully, failed)")
        DGV_Parameters.Rows.Add("$startdate$", "Backup start date (20.01.2020)")
        DGV_Parameters.Rows.Add("$enddate$", "Backup end date (20.01.2020)")
        DGV_Parameters.Rows.Add("$starttime$", "Backup start time (20:00)")
        DGV_Parameters.Rows.Add("$endtime$", "Backup end time (22:00)")
        DGV_Parameters.Rows.Add("$computername$", "Name of the computer (Server01)")
        DGV_Parameters.Rows.Add("$detail$", "Dateil information about the status of the backup (only in body)")
    End Sub
End Class
