''' <summary>
''' Holds a game roster as plain nested classes without logic: Root pairs a Meta block with a Data
''' block, whose gameId comes with home and away teams, each listing Player and Staff records.
''' Nothing here fills or checks values, so unset properties, lists included, stay Nothing.
''' </summary>
Public Class clsRoster_NGSS
    Class Root
        Public Property meta As Meta
        Public Property data As Data
    End Class

    Class Meta
        Public Property version As String
        Public Property code As String
        Public Property request As String
        Public Property time As DateTime
        ''' <summary>
        ''' Count and limit are strings, so any arithmetic on them needs a parse first.
        ''' </summary>
        Public Property count As String
        Public Property limit As String
    End Class

    Class Data
        Public Property gameId As String
        ''' <summary>
        ''' HomeTeam and AwayTeam share every member but are distinct types, so one method cannot
        ''' take either team without conversion.
        ''' </summary>
        Public Property homeTeam As HomeTeam
        Public Property awayTeam As AwayTeam
    End Class

    Class HomeTeam
        Public Property teamId As String
        Public Property teamName As String
        Public Property teamCity As String
        Public Property teamTricode As String
        Public Property status As String
        Public Property players As List(Of Player)
        Public Property staff As List(Of Staff)
    End Class

    Class AwayTeam
        Public Property teamId As String
        Public Property teamName As String
        Public Property teamCity As String
        Public Property teamTricode As String
        Public Property status As String
        Public Property players As List(Of Player)
        Public Property staff As List(Of Staff)
    End Class

    Class Player
        Public Property personId As String
        Public Property name As String
        Public Property nameI As String
        Public Property firstName As String
        Public Property familyName As String
        Public Property jerseyNum As String
        ''' <summary>
        ''' Starter is text, not a Boolean, so tests on it compare strings.
        ''' </summary>
        Public Property starter As String
        Public Property position As String
        Public Property teamId As String
        Public Property status As String
        ''' <summary>
        ''' Nothing here ties the not-playing reason or description to status, so each can be set or
        ''' empty independently.
        ''' </summary>
        Public Property notPlayingReason As String
        Public Property notPlayingDescription As String
    End Class

    Class Staff
        Public Property personId As String
        Public Property name As String
        Public Property nameI As String
        Public Property firstName As String
        Public Property familyName As String
        Public Property position As String
    End Class
End Class
