' Stand-in for the host program's plug-in library: the contract between the host and a plug-in.

Public Interface IPlugIn
    ReadOnly Property Description() As PlugInDescription
    Function Arbeiten(ByVal UebergabeDaten As PlugInUebergabeDaten) As PlugInResult
End Interface

Public Interface IPlugInForm
    ReadOnly Property Result() As PlugInResult
End Interface

Public Enum BriefInfoTypen
    Typ
    Rechnung
    ARZTRECHNUNG
End Enum

<Serializable()> _
Public Class PlugInDescription
    Private m_Text As String
    Private m_Beschreibung As String
    Private m_Typ As BriefInfoTypen
    Private m_ID As Integer

    Public Sub New(ByVal Text As String, ByVal Beschreibung As String, ByVal Typ As BriefInfoTypen, ByVal ID As Integer)
        m_Text = Text
        m_Beschreibung = Beschreibung
        m_Typ = Typ
        m_ID = ID
    End Sub

    Public ReadOnly Property Text() As String
        Get
            Return m_Text
        End Get
    End Property

    Public ReadOnly Property Beschreibung() As String
        Get
            Return m_Beschreibung
        End Get
    End Property
End Class

''' <summary>
''' What the host hands to Arbeiten: XMLWert is the PersistText of a stored letter, or "" for a
''' new one; VorlagenPfad is the host's templates folder.
''' </summary>
<Serializable()> _
Public Class PlugInUebergabeDaten
    Public FormText As String = ""
    Public FormBeschreibung As String = ""
    Public Betreff As String = ""
    Public XMLWert As String = ""
    Public VorlagenPfad As String = ""
End Class

''' <summary>
''' The letter that a plug-in returns: Liste_Texte holds its TextParagraph and Table entries in
''' order; PersistText is the XML that the host hands back as XMLWert.
''' </summary>
<Serializable()> _
Public Class PlugInResult
    Public Datum As Date
    Public BetreffText As String = ""
    Public RechnungsNummer As String = ""
    Public Geldbetrag As Decimal
    Public PersistText As String = ""
    Public Liste_Texte As New List(Of Object)
End Class
