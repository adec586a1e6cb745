' Lets the user pick one game from a schedule web service, or type a game ID by hand, and hands it
' back to the caller through ReturnGame with an OK dialog result. Find Games builds a dated
' request for the chosen league and fetches the JSON with an API key header. The JSON is
' deserialized into myGames, and the list box is then rebuilt from that list in the same order.
' Because the list box mirrors myGames one to one, OK can map the selected index straight back to
' a game.
Imports System.Net
Imports System.IO
Imports Newtonsoft.Json

Public Class diaFindGames
    ''' <summary>
    ''' Holds the games shown in lstGames, in the same order, so a list index is also an index into
    ''' this list.
    ''' </summary>
    Private myGames As New List(Of clsSchedule_NGSS.Datum)
    ''' <summary>
    ''' Starts as an empty game, so the caller always gets an object back, even when OK is pressed
    ''' with nothing selected.
    ''' </summary>
    Public ReturnGame As New clsSchedule_NGSS.Datum

    Private Sub btnSetGameIDManually_Click(sender As Object, e As EventArgs) Handles btnSetGameIDManually.Click
        Dim sID As String = InputBox("Enter Game ID", "Manual Entry Option")
        If Not String.IsNullOrEmpty(sID) Then
            ' Only gameId is set; any other fields keep whatever ReturnGame held before.
            ReturnGame.gameId = sID
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim iGame As Integer = lstGames.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected, and then ReturnGame is left unchanged,
        ' although the dialog still closes with OK.
        If iGame > -1 Then
            ReturnGame = myGames(iGame)
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnFindGames_Click(sender As Object, e As EventArgs) Handles btnFindGames.Click
        ' Only the date part is sent, so a search run at any time of day covers yesterday through
        ' the day after tomorrow.
        Dim dateFromTime As DateTime = Now.Subtract(New TimeSpan(1, 0, 0, 0))
        Dim dateToTime As DateTime = Now.Add(New TimeSpan(2, 0, 0, 0))

        Dim sLeagueID As String = ""
        ' Each radio button maps to a league code for the URL; if none is checked, no request is
        ' made.
        If rbtnNBA.Checked Then
            sLeagueID = "00"
        ElseIf rbtnWNBA.Checked Then
            sLeagueID = "10"
        ElseIf rbtnGLEAGUE.Checked Then
            sLeagueID = "20"
        End If

        If Not String.IsNullOrEmpty(sLeagueID) Then
            ' The placeholders are replaced below, and Limit caps the response at 100 games.
            Dim sURL As String = frmMain.API_URL_SCHEDULE & "/Leagues/[LEAGUE]/games?FromDate=[YESTERDAY]&ToDate=[TOMORROW]&Limit=100"
            sURL = sURL.Replace("[LEAGUE]", sLeagueID)
            sURL = sURL.Replace("[YESTERDAY]", dateFromTime.ToString("yyyy-MM-dd"))
            sURL = sURL.Replace("[TOMORROW]", dateToTime.ToString("yyyy-MM-dd"))

            Dim sJSON As String = ""
            ' Network errors are already reported inside getJSONFromURL, so a False result here
            ' just leaves the list as it was.
            If getJSONFromURL(sURL, frmMain.API_KEY_SCHEDULE, sJSON) Then
                If Not String.IsNullOrEmpty(sJSON) Then
                    ParseNGSSScheduleJSON(sJSON)
                    PopulateGameListbox()
                End If
            End If
        End If
    End Sub

    Private Sub PopulateGameListbox()
        lstGames.Items.Clear()
        For Each Game As clsSchedule_NGSS.Datum In myGames
            If Game IsNot Nothing Then
                lstGames.Items.Add("[" & Game.gameId & "] (" & Game.gameTimeLocal.ToString & ") " & Game.homeTeam.teamName & " VS " & Game.awayTeam.teamName)
            Else
                lstGames.Items.Add("NULL")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when the server answers 200 with a non-blank body, and only then is sJSON
    ''' assigned.
    ''' </summary>
    Private Function getJSONFromURL(API_URL As String, API_KEY As String, ByRef sJSON As String) As Boolean
        Try
            ' This sets the protocol for the whole process, not just this request.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim objRequest As HttpWebRequest = CType(WebRequest.Create(API_URL), HttpWebRequest)
            objRequest.Method = "GET"
            objRequest.Headers.Add("x-api-key", API_KEY)

            Try

                Dim objResponse As HttpWebResponse = CType(objRequest.GetResponse(), HttpWebResponse)
                Dim objStream As Stream
                Dim s As String = ""
                Try
                    ' GetResponse throws a WebException for most error statuses, so those reach
                    ' the inner Catch rather than this Else.
                    If objResponse.StatusCode = HttpStatusCode.OK Then
                        objStream = objResponse.GetResponseStream()
                        Dim objReader As New StreamReader(objStream)
                        s = objReader.ReadToEnd()
                        objReader.Close()
                        objReader.Dispose()
                        objStream.Close()
                    Else
                        s = ""
                    End If
                Finally
                    ' Closing the response closes its stream too, so nothing stays open when reading fails.
                    objResponse.Close()
                End Try
                objStream = Nothing
                objResponse = Nothing
                objRequest = Nothing

                ' A body made only of whitespace counts as a failure, just like an empty one.
                If s.Trim <> "" Then
                    sJSON = s
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                If ex.Message IsNot Nothing Then
                    MsgBox(ex.Message, , "Network Error")
                End If
                Return False
            End Try

        Catch ex As Exception
            If ex.Message IsNot Nothing Then
                MsgBox(ex.Message, , "Network Error")
            End If
            Return False
        End Try
    End Function

    Private Sub ParseNGSSScheduleJSON(ByRef jsonString As String)
        If Not String.IsNullOrEmpty(jsonString) Then
            Dim oSched As New clsSchedule_NGSS.Root
            Dim bError As Boolean = False
            Try
                oSched = JsonConvert.DeserializeObject(Of clsSchedule_NGSS.Root)(jsonString)
            Catch ex As Exception
                bError = True
            End Try
            ' A response that can't be read as a schedule empties the list, and the user is told.
            myGames.Clear()
            If bError OrElse oSched?.data Is Nothing Then
                MsgBox("The schedule response could not be read.", , "Schedule Error")
            Else
                ' Null entries are dropped, so every game in myGames is a real object.
                For Each Game As clsSchedule_NGSS.Datum In oSched.data
                    If Game IsNot Nothing Then
                        myGames.Add(Game)
                    End If
                Next
            End If
        End If
    End Sub

End Class
