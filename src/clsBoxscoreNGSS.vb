' Defines the shapes that a box-score JSON document is deserialized into, with Newtonsoft.Json as
' the imported library. A caller deserializes into Root. Meta and Data are then filled from the
' matching JSON keys, and Data holds the home and away team objects. Each team holds its player
' list, and teams and players each carry a Statistics object. Every leaf value is kept as a
' String, so callers parse numbers and flags themselves.
Imports Newtonsoft.Json

Public Class clsBoxscoreNGSS
    ''' <summary>
    ''' Newtonsoft matches JSON keys to these property names without regard to case. A top-level key
    ''' with no matching property is ignored, and a property with no matching key stays Nothing.
    ''' </summary>
    Public Class Root
        Property meta As Meta
        Property data As Data
    End Class
    ''' <summary>
    ''' Fields such as count and limit arrive as text, so a caller must parse them before any
    ''' arithmetic or comparison.
    ''' </summary>
    Public Class Meta
        Property version As String
        Property code As String
        Property request As String
        Property time As String
        Property count As String
        Property limit As String
    End Class
    ''' <summary>
    ''' HomeTeam and AwayTeam have identical members but share no base type. Code that treats both
    ''' sides alike has to handle each type separately.
    ''' </summary>
    Public Class Data
        Property gameId As String
        Property homeTeam As HomeTeam
        Property awayTeam As AwayTeam
    End Class
    Public Class AwayTeam
        Property teamId As String
        ''' <summary>
        ''' If the JSON omits players, this list stays Nothing rather than empty, so check for
        ''' Nothing before looping over it.
        ''' </summary>
        Property players As List(Of Player)
        Property statistics As Statistics
    End Class
    Public Class HomeTeam
        Property teamId As String
        Property players As List(Of Player)
        Property statistics As Statistics
    End Class
    ''' <summary>
    ''' Flags such as starter, oncourt and played are text, not Boolean, so tests on them compare
    ''' strings.
    ''' </summary>
    Public Class Player
        Property status As String
        Property order As String
        Property personId As String
        Property jerseyNum As String
        Property position As String
        Property starter As String
        Property oncourt As String
        Property played As String
        ''' <summary>
        ''' Players and teams use the same Statistics type, so any field that a player's JSON object
        ''' omits stays Nothing here.
        ''' </summary>
        Property statistics As Statistics
        Property notPlayingReason As String
        Property notPlayingDescription As String
    End Class
    ''' <summary>
    ''' Counts, ratios and percentages are all strings. Converting one to a number needs parsing
    ''' that copes with Nothing or non-numeric text.
    ''' </summary>
    Public Class Statistics
        Property sAssists As String
        Property sAssistsTurnoverRatio As String
        Property sBlocks As String
        Property sBlocksReceived As String
        Property sDefensiveRating As String
        Property sEfficiencyGameScore As String
        Property sFastBreakPointsAttempted As String
        Property sFastBreakPointsMade As String
        Property sFastBreakPointsPercentage As String
        Property sFieldGoalsAttempted As String
        Property sFieldGoalsEffectivePercentage As String
        Property sFieldGoalsMade As String
        Property sFieldGoalsPercentage As String
        Property sFoulsOffensive As String
        Property sFoulsDrawn As String
        Property sFoulsPersonal As String
        Property sFoulsTechnical As String
        Property sFreeThrowsAttempted As String
        Property sFreeThrowsMade As String
        Property sFreeThrowsPercentage As String
        Property sMinus As String
        Property sMinutes As String
        Property sMinutesCalculated As String
        Property sOffensiveRating As String
        Property sPlus As String
        Property sPlusMinusPoints As String
        Property sPoints As String
        Property sPointsFastBreak As String
        Property sPointsInThePaint As String
        Property sPointsInThePaintAttempted As String
        Property sPointsInThePaintMade As String
        Property sPointsInThePaintPercentage As String
        Property sPointsSecondChance As String
        Property sReboundsDefensive As String
        Property sReboundsDefensivePercentage As String
        Property sReboundsOffensive As String
        Property sReboundsOffensivePercentage As String
        Property sReboundsPercentage As String
        Property sReboundsTotal As String
        Property sSecondChancePointsAttempted As String
        Property sSecondChancePointsMade As String
        Property sSecondChancePointsPercentage As String
        Property sSteals As String
        Property sStealsPercentage As String
        Property sThreePointersAttempted As String
        Property sThreePointersMade As String
        Property sThreePointersPercentage As String
        Property sTrueShootingAttempts As String
        Property sTrueShootingPercentage As String
        Property sTurnovers As String
        Property sTurnoversPercentage As String
        Property sTwoPointersAttempted As String
        Property sTwoPointersMade As String
        Property sTwoPointersPercentage As String
        ''' <summary>
        ''' The fields from here to the end are filled the same way as those above. Any of them that
        ''' the incoming object lacks, for a player or a team, remain Nothing.
        ''' </summary>
        Property sBenchPoints As String
        Property sBiggestLead As String
        Property sBiggestLeadScore As String
        Property sBiggestScoringRun As String
        Property sBiggestScoringRunScore As String
        Property sDefensivePointsPerPossession As String
        Property sFieldGoalsEffectiveAdjusted As String
        Property sFoulsTeam As String
        Property sFoulsTeamTechnical As String
        Property sLeadChanges As String
        Property sOffensivePointsPerPossession As String
        Property sPointsAgainst As String
        Property sPointsFromTurnovers As String
        Property sPossessions As String
        Property sPossessionsOpponent As String
        Property sReboundsPersonal As String
        Property sReboundsTeam As String
        Property sReboundsTeamDefensive As String
        Property sReboundsTeamOffensive As String
        Property sTimeLeading As String
        Property sTimesTied As String
        Property sTurnoversTeam As String
        Property sTurnoversTotal As String
    End Class
End Class
