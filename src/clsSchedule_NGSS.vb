' Plain property containers shaped to hold a game schedule response, with no logic of their own.
' Root holds one Meta block and a list of Datum game records. Each Datum nests a HomeTeam, an
' AwayTeam and an Arena, so callers reach team and venue details through the game record.
Imports System
Imports System.Collections.Generic

''' <summary>
''' The outer class has no members of its own and only groups the nested types, which are referenced
''' as clsSchedule_NGSS.Root, clsSchedule_NGSS.Datum and so on.
''' </summary>
Public Class clsSchedule_NGSS
    Public Class Root
        Public Property meta As Meta
        ''' <summary>
        ''' Until assigned, the list is Nothing rather than empty, so callers must check before
        ''' iterating.
        ''' </summary>
        Public Property data As List(Of Datum)
    End Class

    Public Class Meta
        Public Property version As Integer
        Public Property code As Integer
        Public Property request As String
        Public Property time As DateTime
        Public Property count As Integer
        Public Property limit As Integer
    End Class

    Public Class Datum
        Public Property gameId As String
        Public Property leagueCode As String
        Public Property leagueName As String
        Public Property seasonId As String
        Public Property seasonName As String
        Public Property seasonType As String
        Public Property gameStatus As String
        Public Property winner As String
        ''' <summary>
        ''' These DateTime properties are not nullable, so an unset time stays at DateTime.MinValue
        ''' instead of being empty.
        ''' </summary>
        Public Property gameTimeLocal As DateTime
        Public Property gameTimeUTC As DateTime
        Public Property gameTimeHome As DateTime
        Public Property gameTimeAway As DateTime
        Public Property gameEt As DateTime
        Public Property timeActual As DateTime
        Public Property timeEndActual As DateTime
        ''' <summary>
        ''' Unset Integer values stay 0, so a real score or attendance of 0 looks the same as a
        ''' missing one.
        ''' </summary>
        Public Property attendance As Integer
        Public Property duration As Integer
        Public Property homeId As Integer
        Public Property homeScore As Integer
        ''' <summary>
        ''' HomeTeam and AwayTeam declare identical members but are separate types, so a field added
        ''' to one must also be added to the other.
        ''' </summary>
        Public Property homeTeam As HomeTeam
        Public Property awayId As Integer
        Public Property awayScore As Integer
        Public Property awayTeam As AwayTeam
        Public Property arena As Arena
        Public Property lastGameDataUpdate As DateTime
        Public Property targetScoreEnding As Boolean
        Public Property targetScorePeriod As Integer
    End Class

    Public Class HomeTeam
        Public Property teamName As String
        Public Property teamCity As String
        Public Property teamNameInternational As String
        Public Property teamTricode As String
        Public Property teamTricodeInternational As String
        Public Property division As String
        Public Property conference As String
        Public Property timezone As String
    End Class

    Public Class AwayTeam
        Public Property teamName As String
        Public Property teamCity As String
        Public Property teamNameInternational As String
        Public Property teamTricode As String
        Public Property teamTricodeInternational As String
        Public Property division As String
        Public Property conference As String
        Public Property timezone As String
    End Class

    Public Class Arena
        Public Property leagueCode As String
        Public Property arenaId As Integer
        Public Property arenaName As String
        Public Property arenaCode As String
        Public Property arenaNameInternational As String
        Public Property arenaCodeInternational As String
        Public Property city As String
        ''' <summary>
        ''' The brackets only escape the identifier, and the property is still named state.
        ''' </summary>
        Public Property [state] As String
        Public Property country As String
        Public Property timezone As String
    End Class

End Class
