''' <summary>
''' Holds one game's box score as a tree of plain auto-properties with no logic, so nothing here
''' fills, validates or links the values. Root carries game details, an Arena, a HomeTeam, an
''' AwayTeam and a list of officials. Each team holds its players and its totals, and each Player
''' holds its own figures. Team and player figures share the Statistics type. Reference members such
''' as lists and nested objects stay Nothing until something assigns them.
''' </summary>
Public Class clsBoxscore
    Public Class Arena
        Public Property arenaId As Integer
        Public Property arenaName As String
    End Class

    ''' <summary>
    ''' AwayTeam and HomeTeam declare the same members but are separate types, so code that handles
    ''' both sides must be written for each or must copy the values between them.
    ''' </summary>
    Public Class AwayTeam
        ''' <summary>
        ''' Name, city and tricode are typed Object, so callers must convert them before string use
        ''' and allow for Nothing.
        ''' </summary>
        Public Property teamName As Object
        Public Property teamCity As Object
        Public Property teamTricode As Object
        Public Property teamId As Integer
        ''' <summary>
        ''' The list stays Nothing until assigned, so check it before iterating.
        ''' </summary>
        Public Property players As List(Of Player)
        Public Property statistics As Statistics
    End Class

    Public Class HomeTeam
        Public Property teamName As Object
        Public Property teamCity As Object
        Public Property teamTricode As Object
        Public Property teamId As Integer
        Public Property players As List(Of Player)
        Public Property statistics As Statistics
    End Class

    Public Class Player
        ''' <summary>
        ''' Status, starter, oncourt and played are strings rather than Booleans, so tests on them
        ''' compare text.
        ''' </summary>
        Public Property status As String
        Public Property notPlayingReason As String
        Public Property notPlayingDescription As String
        Public Property order As Integer
        Public Property personId As Integer
        Public Property jerseyNum As String
        Public Property position As String
        Public Property starter As String
        Public Property oncourt As String
        Public Property played As String
        ''' <summary>
        ''' A player shares the team Statistics type, so team-only members such as benchPoints or
        ''' leadChanges stay 0 unless something sets them.
        ''' </summary>
        Public Property statistics As Statistics
        Public Property name As String
        Public Property nameI As String
        Public Property firstName As String
        Public Property familyName As String
    End Class

    Public Class Root
        Public Property gameId As String
        Public Property type As String
        Public Property arena As Arena
        Public Property gameTimeUTC As DateTime
        Public Property gameTimeLocal As DateTime
        Public Property gameTimeHome As DateTime
        Public Property gameTimeAway As DateTime
        Public Property regulationPeriods As Integer
        Public Property attendance As Integer
        Public Property sellout As String
        Public Property homeTeam As HomeTeam
        Public Property awayTeam As AwayTeam
        ''' <summary>
        ''' Officials are untyped objects, so any use needs a cast.
        ''' </summary>
        Public Property officials As List(Of Object)
    End Class

    Public Class Statistics
        Public Property assists As Integer
        Public Property blocks As Integer
        Public Property blocksReceived As Integer
        Public Property fieldGoalsAttempted As Integer
        Public Property fieldGoalsMade As Integer
        ''' <summary>
        ''' Percentages are stored apart from the made and attempted counts, so 5 made of 10
        ''' attempted does not set 0.5 here.
        ''' </summary>
        Public Property fieldGoalsPercentage As Double
        Public Property foulsDrawn As Integer
        Public Property foulsPersonal As Integer
        Public Property freeThrowsAttempted As Integer
        Public Property freeThrowsMade As Integer
        Public Property freeThrowsPercentage As Double
        ''' <summary>
        ''' Minutes is text, so any arithmetic on playing time must parse it first.
        ''' </summary>
        Public Property minutes As String
        Public Property plusMinusPoints As Double
        Public Property points As Integer
        Public Property reboundsDefensive As Integer
        Public Property reboundsOffensive As Integer
        Public Property reboundsTotal As Integer
        Public Property steals As Integer
        Public Property threePointersAttempted As Integer
        Public Property threePointersMade As Integer
        Public Property threePointersPercentage As Double
        Public Property turnovers As Integer
        Public Property pointsFastBreak As Integer
        Public Property pointsInThePaint As Integer
        Public Property pointsSecondChance As Integer
        Public Property assistsTurnoverRatio As Double
        Public Property benchPoints As Integer
        Public Property biggestLead As Integer
        Public Property biggestScoringRun As Integer
        Public Property leadChanges As Integer
        Public Property pointsFromTurnovers As Integer
        Public Property reboundsPersonal As Integer
        Public Property reboundsTeam As Integer
        Public Property timesTied As Integer
        Public Property turnoversTeam As Integer
        Public Property turnoversTotal As Integer
    End Class

End Class
