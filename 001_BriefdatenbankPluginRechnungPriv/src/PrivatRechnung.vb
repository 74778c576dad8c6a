Imports Briefdatenbank.Plugin.Common


Public Class PrivatRechnung

    Inherits MarshalByRefObject
    Implements IPlugIn


#Region "IPlugIn"

    Private m_Description As New Briefdatenbank.Plugin.Common.PlugInDescription("Rechnung für einen PKV-Patienten", "Erstellt eine Rechnung für einen privat krankenversicherten Patienten.", BriefInfoTypen.ARZTRECHNUNG, 806061)

    ''' <summary>
    ''' Without this, the remoting lease would expire after idle time, and the host's calls through
    ''' the proxy would then fail.
    ''' </summary>
    Overrides Function InitializeLifetimeService() As Object
        ' Lifetime bis zum unload auf unendlich setzten
        Return Nothing
    End Function

    'Note: Dim Description As PlugInDescription Muß als Property realisiert werden
    '      damit sie refereziert werden kann um in Verweisen aufzutauchen 
    Public ReadOnly Property Description() As PlugInDescription Implements IPlugIn.Description
        Get
            Return Me.m_Description
        End Get
    End Property

    'Die Haupteinstiegsfunktion des Plugins 
    Public Function Arbeiten(ByVal UebergabeDaten As PlugInUebergabeDaten) As PlugInResult Implements IPlugIn.Arbeiten
        UebergabeDaten.FormBeschreibung = m_Description.Beschreibung
        UebergabeDaten.FormText = m_Description.Text
        UebergabeDaten.Betreff = "Privatrechnung für ärztliche Leistungen"
        Using Formular As New frm_Arbeit1(UebergabeDaten)
            ' ShowDialog blocks until the form closes, so Result is read only after the user has
            ' finished.
            Formular.ShowDialog()
            Return Formular.Result
        End Using
    End Function
#End Region

End Class
