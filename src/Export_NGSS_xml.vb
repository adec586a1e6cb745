' Defines the shape of an XML export for XmlSerializer. The root holds a home and an away Team,
' each Team holds a list of Player, and each Player carries identity fields plus per-player
' statistics. Every value is kept as a string, so numbers and percentages are written exactly as
' the caller formats them.
Imports System.Xml
Imports System.Xml.Serialization

<Serializable()>
Public Class Export_NGSS_xml
    ''' <summary>
    ''' Both teams are created with the root, so neither is Nothing after construction and callers
    ''' can fill them directly.
    ''' </summary>
    Public homeTeam As New Team
    Public awayTeam As New Team

    <Serializable()>
    Public Class Team
        Public Property teamName As String
        Public Property teamCity As String
        Public Property teamTriCode As String

        ''' <summary>
        ''' The list is created up front, so callers can Add players at once and deserialization
        ''' fills this existing list; each entry becomes a repeated Player element.
        ''' </summary>
        Public Property Players As New List(Of Player)
    End Class

    <Serializable()>
    Public Class Player
        ''' <summary>
        ''' XmlAttribute places playerId and onCourt on the Player element as attributes; every
        ''' other public property becomes a child element.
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
        ''' A stat string left as Nothing is omitted from the XML rather than written as an empty
        ''' element.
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
        Public Property playerStats_Minutes As String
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
