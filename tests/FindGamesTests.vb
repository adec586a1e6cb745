Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports NBA_Stats_API
Imports Xunit

''' <summary>
''' Starts the schedule API stand-in on a free loopback port, with games dated around today, and
''' points frmMain's settings at it.
''' </summary>
Public Class ScheduleApiFixture
    Implements IDisposable

    ''' <summary>
    ''' Key the fixture launches the server with; WrongApiKey_ShowsNetworkErrorAndListsNothing puts
    ''' frmMain.API_KEY_SCHEDULE back to this value so later tests still get replies.
    ''' </summary>
    Public Const API_KEY As String = "test-key"
    Private oStub As Process
    Private ReadOnly sGamesFile As String = Path.GetTempFileName()

    Public Sub New()
        ' Writes one JSON object keyed "00", "10" and "20", each an array of games, where rbtnWNBA
        ' gets the "10" game and rbtnGLEAGUE the "20" game. The "00" games sit at 3, 0, -1, -2 and
        ' 2 days from today and are out of order, so one search checks both the date window and
        ' the sort.
        File.WriteAllText(sGamesFile, "{""00"": [" &
            GameJson("0022600003", 3, "Bulls", "Heat") & "," & GameJson("0022600002", 0, "Lakers", "Warriors") & "," &
            GameJson("0022600001", -1, "Celtics", "Knicks") & "," & GameJson("0022600004", -2, "Suns", "Jazz") & "," &
            GameJson("0022600005", 2, "Spurs", "Nets") & "], " &
            """10"": [" & GameJson("1022600001", 0, "Liberty", "Aces") & "], " &
            """20"": [" & GameJson("2022600001", 1, "Legends", "Vipers") & "]}")

        ' Both shared fields are set before any test builds a dialog, so every diaFindGames in
        ' FindGamesTests queries this process unless a test swaps the fields itself.
        frmMain.API_URL_SCHEDULE = StartServer("ngss_api.py --port {0} --key " & API_KEY & " """ & sGamesFile & """", oStub)
        frmMain.API_KEY_SCHEDULE = API_KEY
    End Sub

    ' Starts python3 with sArgs, a free loopback port in place of {0}, and returns its address once it answers.
    Public Shared Function StartServer(sArgs As String, ByRef oServer As Process) As String
        ' Port 0 makes the system choose a free port, which is read back and released so python3
        ' can bind it.
        Dim oListener As New TcpListener(IPAddress.Loopback, 0)
        oListener.Start()
        Dim iPort As Integer = CType(oListener.LocalEndpoint, IPEndPoint).Port
        oListener.Stop()

        ' String.Format puts the port in place of {0}; the working directory is the test output
        ' folder, so a relative script name such as ngss_api.py is found there.
        oServer = Process.Start(New ProcessStartInfo("python3", String.Format(sArgs, iPort)) With {
            .UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        ' Polls up to 100 times, 100 ms apart, which is about ten seconds. A refused connect
        ' throws SocketException and waits. If the server never answers, the address is still
        ' returned and the tests' own requests fail instead.
        For i As Integer = 1 To 100
            Try
                Using oClient As New TcpClient("127.0.0.1", iPort)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return "http://127.0.0.1:" & iPort
    End Function

    ' A game of the stand-in's file, at 13:00 local time iDays from today.
    Private Shared Function GameJson(sId As String, iDays As Integer, sHome As String, sAway As String) As String
        ' Only the date of Now is used, so a game always lands at 13:00. For example, iDays -1
        ' gives yesterday as yyyy-MM-dd.
        Dim sDay As String = Now.Date.AddDays(iDays).ToString("yyyy-MM-dd")
        Return "{""gameId"": """ & sId & """, ""gameTimeLocal"": """ & sDay & "T13:00:00"", ""gameTimeUTC"": """ & sDay & "T18:00:00Z"", " &
            """homeTeam"": {""teamName"": """ & sHome & """}, ""awayTeam"": {""teamName"": """ & sAway & """}}"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        oStub.Kill()
        File.Delete(sGamesFile)
    End Sub
End Class

''' <summary>
''' Through IClassFixture, xUnit builds one ScheduleApiFixture for all tests here and disposes it
''' after the last one.
''' </summary>
Public Class FindGamesTests
    Implements IClassFixture(Of ScheduleApiFixture)

    ' The line the dialog lists for a game of the fixture.
    Private Shared Function Listed(sId As String, iDays As Integer, sHome As String, sAway As String) As String
        ' DateTime.ToString follows the current culture, so this matches the dialog only if it
        ' formats the same way. Listed("X", 0, "A", "B") gives "[X] (today 13:00 in that format) A
        ' VS B".
        Return "[" & sId & "] (" & Now.Date.AddDays(iDays).AddHours(13).ToString & ") " & sHome & " VS " & sAway
    End Function

    ' Runs onOpen on the first open form titled sTitle, from inside the modal loop that shows it, then closes it.
    Private Shared Sub WhenFormOpens(sTitle As String, onOpen As Action(Of Form))
        ' A WinForms timer ticks through the UI message loop, which keeps running inside
        ' ShowDialog, so the callback can reach a modal form while the click that opened it is
        ' still blocked.
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oForm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = sTitle)
                                    If oForm Is Nothing Then Return
                                    ' Disposing on the first match stops the timer, so onOpen runs
                                    ' once.
                                    oTimer.Dispose()
                                    Try
                                        onOpen(oForm)
                                    Finally
                                        ' Closing in Finally lets ShowDialog return even if onOpen
                                        ' throws; the Visible check skips forms that onOpen
                                        ' already closed, such as one closed by OK_Button.
                                        If oForm.Visible Then oForm.Close()
                                    End Try
                                End Sub
        oTimer.Start()
    End Sub

    Private Shared Function FindGames(dia As diaFindGames, rbtnLeague As RadioButton) As String()
        rbtnLeague.Checked = True
        ' lstGames is read right after the click returns, so this relies on the handler filling it
        ' before returning.
        dia.btnFindGames.PerformClick()
        Return dia.lstGames.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub MainWindow_ShowsTheNbaGamePickedInFindGames()
        Using oMain As New frmMain
            oMain.Show()
            Dim aListed As String() = Nothing
            ' Registered before the click because ShowDialog blocks until the dialog closes.
            WhenFormOpens("Find Games", Sub(dia As diaFindGames)
                                            aListed = FindGames(dia, dia.rbtnNBA)
                                            ' Index 1 is the second game in time order, today's
                                            ' 0022600002, behind yesterday's game.
                                            dia.lstGames.SelectedIndex = 1
                                            dia.OK_Button.PerformClick()
                                        End Sub)
            oMain.btnFindGame.PerformClick()

            ' Yesterday to two days ahead, in time order; three days ahead and two days back are left out.
            Assert.Equal({Listed("0022600001", -1, "Celtics", "Knicks"), Listed("0022600002", 0, "Lakers", "Warriors"),
                          Listed("0022600005", 2, "Spurs", "Nets")}, aListed)
            ' btnFindGame_Click copies ReturnGame into SelectedGame and gameId into txtGameID only
            ' when the result is OK.
            Assert.Equal("0022600002", oMain.txtGameID.Text)
            Assert.Equal("Lakers", oMain.SelectedGame.homeTeam.teamName)
        End Using
    End Sub

    <Fact>
    Public Sub FindGames_AsksForTheCheckedLeague()
        Using dia As New diaFindGames
            dia.Show()
            ' Both searches reuse one dialog, so each result shows the list replaced rather than
            ' appended.
            Assert.Equal({Listed("1022600001", 0, "Liberty", "Aces")}, FindGames(dia, dia.rbtnWNBA))
            Assert.Equal({Listed("2022600001", 1, "Legends", "Vipers")}, FindGames(dia, dia.rbtnGLEAGUE))
        End Using
    End Sub

    <Fact>
    Public Sub Cancel_LeavesReturnGameAsItWas()
        Using dia As New diaFindGames
            dia.Show()
            ' Assert.Same below compares references, so even an equal replacement object would
            ' fail.
            Dim oBefore As clsSchedule_NGSS.Datum = dia.ReturnGame
            FindGames(dia, dia.rbtnNBA)
            dia.lstGames.SelectedIndex = 0
            dia.Cancel_Button.PerformClick()

            Assert.Equal(DialogResult.Cancel, dia.DialogResult)
            Assert.Same(oBefore, dia.ReturnGame)
        End Using
    End Sub

    <Fact>
    Public Sub WrongApiKey_ShowsNetworkErrorAndListsNothing()
        ' Shared state: Finally restores the key so the fixture's other tests still get replies.
        frmMain.API_KEY_SCHEDULE = "wrong-key"
        Try
            Using dia As New diaFindGames
                dia.Show()
                Dim bErrorShown As Boolean = False
                WhenFormOpens("Network Error", Sub(box) bErrorShown = True)
                Assert.Empty(FindGames(dia, dia.rbtnNBA))
                Assert.True(bErrorShown)
            End Using
        Finally
            frmMain.API_KEY_SCHEDULE = ScheduleApiFixture.API_KEY
        End Try
    End Sub

    <Fact>
    Public Sub UnreadableSchedule_EmptiesTheListAndShowsScheduleError()
        ' Files served as each league's reply: WNBA's game has a null time, which can't be read, and
        ' G-League's reply has no data.
        Dim sDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' http.server maps URL paths to files under sDir, one games file per league code under
        ' Leagues.
        Directory.CreateDirectory(Path.Combine(sDir, "Leagues", "10"))
        Directory.CreateDirectory(Path.Combine(sDir, "Leagues", "20"))
        File.WriteAllText(Path.Combine(sDir, "Leagues", "10", "games"), "{""data"": [{""gameId"": ""1022600001"", ""gameTimeLocal"": null}]}")
        File.WriteAllText(Path.Combine(sDir, "Leagues", "20", "games"), "{}")
        Dim sStubUrl As String = frmMain.API_URL_SCHEDULE
        Dim oServer As Process = Nothing
        Try
            Using dia As New diaFindGames
                dia.Show()
                ' The list is filled first, so the empty results below show it being emptied, not
                ' just never filled.
                Assert.NotEmpty(FindGames(dia, dia.rbtnNBA))
                frmMain.API_URL_SCHEDULE = ScheduleApiFixture.StartServer("-m http.server {0} --bind 127.0.0.1 --directory """ & sDir & """", oServer)
                For Each rbtnLeague As RadioButton In {dia.rbtnWNBA, dia.rbtnGLEAGUE}
                    Dim bErrorShown As Boolean = False
                    WhenFormOpens("Schedule Error", Sub(box) bErrorShown = True)
                    Assert.Empty(FindGames(dia, rbtnLeague))
                    Assert.True(bErrorShown)
                Next
            End Using
        Finally
            frmMain.API_URL_SCHEDULE = sStubUrl
            ' The ?. covers a failure before StartServer assigned oServer.
            oServer?.Kill()
            Directory.Delete(sDir, True)
        End Try
    End Sub
End Class
