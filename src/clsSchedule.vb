''' <summary>
''' Holds plain property classes that describe a rolling game schedule as a nested tree: Root
''' carries Meta and a RollingSchedule, which groups games under GameDate entries, and each Game
''' carries its teams, broadcasters and points leaders. None of the classes has logic or
''' constructors, so data only enters by being assigned from outside and is read back unchanged.
''' Every object and list property starts as Nothing until assigned, so code walking the tree must
''' check each level for Nothing before reading or iterating it.
''' </summary>
Public Class clsSchedule
    Public Class Root
        Public Property meta As Meta
        Public Property rollingSchedule As RollingSchedule
    End Class
    Public Class Meta
        Public Property Version As Integer
        Public Property Request As String
        Public Property Time As Date
    End Class
    Public Class RollingSchedule
        ''' <summary>
        ''' The date is kept as a String here and in GameDate, not parsed. Any comparison or sorting
        ''' on it is therefore textual, unlike the Date-typed fields on Game.
        ''' </summary>
        Public Property gameDate As String
        Public Property leagueId As String
        Public Property gameDates As List(Of GameDate)
    End Class
    Public Class GameDate
        Public Property gameDate As String
        Public Property games As List(Of Game)
    End Class
    Public Class Game
        Public Property gameId As String
        Public Property gameCode As String
        ''' <summary>
        ''' Integer and Date properties are value types, so an unset field reads as 0 or
        ''' Date.MinValue and cannot be told apart from a real 0 or minimum date.
        ''' </summary>
        Public Property gameStatus As Integer
        Public Property gameStatusText As String
        Public Property gameSequence As Integer
        Public Property period As Integer
        Public Property clock As String
        ''' <summary>
        ''' Separate date, time and combined date-time fields are stored for two zones. Nothing here
        ''' keeps them consistent with each other, so each must be read for the part it holds.
        ''' </summary>
        Public Property gameDateEst As Date
        Public Property gameTimeEst As Date
        Public Property gameDateTimeEst As Date
        Public Property gameDateUTC As Date
        Public Property gameTimeUTC As Date
        Public Property gameDateTimeUTC As Date
        Public Property visitorTeamTime As Date
        Public Property homeTeamTime As Date
        Public Property day As String
        Public Property arenaName As String
        Public Property arenaState As String
        Public Property arenaCity As String
        Public Property postponedStatus As String
        Public Property seriesGameNumber As String
        Public Property seriesText As String
        Public Property ifNecessary As Boolean
        Public Property gameSubtype As String
        Public Property seasonYear As String
        Public Property seasonType As String
        ''' <summary>
        ''' Broadcasters, HomeTeam and VisitorTeam are single nested objects rather than lists, so
        ''' one game holds exactly one of each once assigned.
        ''' </summary>
        Public Property broadcasters As Broadcasters
        Public Property homeTeam As HomeTeam
        Public Property visitorTeam As VisitorTeam
        Public Property pointsLeaders As List(Of PointsLeader)
    End Class
    Public Class PointsLeader
        Public Property personId As Integer
        Public Property firstName As String
        Public Property lastName As String
        Public Property teamId As Integer
        Public Property teamCity As String
        Public Property teamName As String
        Public Property teamTricode As String
        Public Property points As Double
    End Class
    Public Class Broadcasters
        Public Property nationalBroadcasters As List(Of NationalBroadcaster)
        ''' <summary>
        ''' Lists declared as List(Of Object) give their elements no member types. Reading anything
        ''' from an element needs a cast or late binding.
        ''' </summary>
        Public Property nationalRadioBroadcasters As List(Of Object)
        Public Property nationalOttBroadcasters As List(Of Object)
        Public Property homeTvBroadcasters As List(Of HomeTvBroadcaster)
        Public Property homeRadioBroadcasters As List(Of Object)
        Public Property homeOttBroadcasters As List(Of Object)
        Public Property awayTvBroadcasters As List(Of AwayTvBroadcaster)
        Public Property awayRadioBroadcasters As List(Of Object)
        Public Property awayOttBroadcasters As List(Of Object)
        Public Property intlTvBroadcasters As List(Of Object)
        Public Property intlRadioBroadcasters As List(Of Object)
        Public Property intlOttBroadcasters As List(Of Object)
    End Class
    ''' <summary>
    ''' NationalBroadcaster, AwayTvBroadcaster and HomeTvBroadcaster declare the same seven
    ''' properties but are unrelated types. An instance of one cannot be added to another's list,
    ''' and shared handling code must accept each type separately.
    ''' </summary>
    Public Class NationalBroadcaster
        Public Property broadcasterScope As String
        Public Property broadcasterMedia As String
        Public Property broadcasterId As Integer
        Public Property broadcasterDisplay As String
        Public Property broadcasterAbbreviation As String
        Public Property tapeDelayComments As String
        Public Property broadcasterTeamId As Integer
    End Class
    Public Class AwayTvBroadcaster
        Public Property broadcasterScope As String
        Public Property broadcasterMedia As String
        Public Property broadcasterId As Integer
        Public Property broadcasterDisplay As String
        Public Property broadcasterAbbreviation As String
        Public Property tapeDelayComments As String
        Public Property broadcasterTeamId As Integer
    End Class
    Public Class HomeTvBroadcaster
        Public Property broadcasterScope As String
        Public Property broadcasterMedia As String
        Public Property broadcasterId As Integer
        Public Property broadcasterDisplay As String
        Public Property broadcasterAbbreviation As String
        Public Property tapeDelayComments As String
        Public Property broadcasterTeamId As Integer
    End Class
    ''' <summary>
    ''' HomeTeam and VisitorTeam have identical members but no common base type. The same rule as
    ''' the broadcaster classes applies when writing code for both sides.
    ''' </summary>
    Public Class HomeTeam
        Public Property teamId As Integer
        Public Property teamName As String
        Public Property teamCity As String
        Public Property teamTricode As String
        Public Property teamSlug As String
        Public Property wins As Integer
        Public Property losses As Integer
        Public Property score As Integer
        Public Property seed As Integer
    End Class
    Public Class VisitorTeam
        Public Property teamId As Integer
        Public Property teamName As String
        Public Property teamCity As String
        Public Property teamTricode As String
        Public Property teamSlug As String
        Public Property wins As Integer
        Public Property losses As Integer
        Public Property score As Integer
        Public Property seed As Integer
    End Class
End Class
