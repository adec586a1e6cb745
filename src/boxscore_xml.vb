' Describes an XML box score for XmlSerializer: arena details at the root, then a home and an away
' Team, each with a list of Player carrying identity fields and statistics. It follows the export
' layout but adds arena fields and has no minutes statistic. Its nested Team and Player are
' separate types from the export's, so objects cannot be assigned across the two without copying
' values.
Imports System.Xml
Imports System.Xml.Serialization

<Serializable()>
Public Class boxscore_xml

    ''' <summary>
    ''' Arena values are plain strings, so attendance and sellout are serialized exactly as given,
    ''' with no numeric or boolean conversion.
    ''' </summary>
    Public Property arenaName As String
    Public Property arenaAttendance As String
    Public Property arenaSellout As String
    ''' <summary>
    ''' Both teams are created with the root, so neither is Nothing after construction.
    ''' </summary>
    Public homeTeam As New Team
    Public awayTeam As New Team

    <Serializable()>
    Public Class Team
        Public Property teamName As String
        Public Property teamCity As String
        Public Property teamTriCode As String

        ''' <summary>
        ''' The list is created up front, so players can be added immediately and deserialization
        ''' appends to it.
        ''' </summary>
        Public Property Players As New List(Of Player)
    End Class

    <Serializable()>
    Public Class Player
        ''' <summary>
        ''' playerId and onCourt are written as attributes on each Player element; the remaining
        ''' properties become child elements.
        ''' </summary>
        <XmlAttribute>
        Public Property playerId As String
        Public Property playerName As String
        Public Property playerNameI As String
        Public Property playerFirstname As String
        Public Property playerLastname As String
        Public Property playerJersey As String
        Public Property playerPosition As String
        <XmlAttribute>
        Public Property onCourt As String
        ''' <summary>
        ''' Any stat string left as Nothing is left out of the output, so an unassigned value is
        ''' absent rather than empty.
        ''' </summary>
        Public Property playerStats_Points As String
        Public Property playerStats_FoulsDrawn As String
        Public Property playerStats_FoulsPersonal As String
        Public Property playerStats_FGA As String
        Public Property playerStats_FGM As String
        Public Property playerStats_FGP As String
        Public Property playerStats_ASST As String
        Public Property playerStats_Blocks As String
        Public Property playerStats_BlocksRecvd As String
        Public Property playerStats_FTA As String
        Public Property playerStats_FTM As String
        Public Property playerStats_FTP As String
        Public Property playerStats_plusMinusPoints As String
        Public Property playerStats_ReboundDef As String
        Public Property playerStats_ReboundOff As String
        Public Property playerStats_ReboundTotal As String
        Public Property playerStats_Steals As String
        Public Property playerStats_TPA As String
        Public Property playerStats_TPM As String
        Public Property playerStats_TPP As String
        Public Property playerStats_TurnOvers As String

    End Class

End Class
