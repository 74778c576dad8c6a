' Serves a general invoice to the host: Arbeiten puts this plug-in's caption, description and the
' subject "Rechnung" into the handed data, shows frm_Arbeit1 modally, and returns that form's
' result.
Imports Briefdatenbank.Plugin.Common

Public Class RechnungAllgemein
    Inherits MarshalByRefObject
    Implements IPlugIn

    Private m_Description As New PlugInDescription("Rechnung", "Erstellt eine allgemeine Rechnung.", BriefInfoTypen.Rechnung, 906061)

    ''' <summary>
    ''' Nothing gives an infinite remoting lease, so a host's proxy to this object doesn't expire.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Public ReadOnly Property Description() As PlugInDescription Implements IPlugIn.Description
        Get
            Return m_Description
        End Get
    End Property

    Public Function Arbeiten(ByVal UebergabeDaten As PlugInUebergabeDaten) As PlugInResult Implements IPlugIn.Arbeiten
        UebergabeDaten.FormBeschreibung = m_Description.Beschreibung
        UebergabeDaten.FormText = m_Description.Text
        UebergabeDaten.Betreff = "Rechnung"
        Using f As New frm_Arbeit1(UebergabeDaten)
            f.ShowDialog()
            ' Result is read before Using disposes the form.
            Return f.Result
        End Using
    End Function

End Class
