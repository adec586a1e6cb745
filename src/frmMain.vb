Public Class frmMain
    ' The schedule API's x-api-key and base address, which diaFindGames sends its request with.
    Public Shared API_KEY_SCHEDULE As String = Environment.GetEnvironmentVariable("NGSS_API_KEY")
    Public Shared API_URL_SCHEDULE As String = If(Environment.GetEnvironmentVariable("NGSS_API_URL"), "https://api.ngss.nba.com:10000")

    Public SelectedGame As New clsSchedule_NGSS.Datum

    Private Sub btnFindGame_Click(sender As Object, e As EventArgs) Handles btnFindGame.Click
        If diaFindGames.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            SelectedGame = diaFindGames.ReturnGame
            txtGameID.Text = SelectedGame.gameId
        End If
    End Sub
End Class
