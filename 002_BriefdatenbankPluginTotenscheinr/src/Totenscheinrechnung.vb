' A letter-database plugin that writes its own description texts and a fixed subject into the
' handed-over data, shows a modal form built from that data, and returns the form's result.
Imports Briefdatenbank.Plugin.Common

Public Class Totenscheinrechnung
    Inherits MarshalByRefObject
    Implements IPlugIn

#Region "Membervariablen"
    Private m_Description As PlugInDescription = New PlugInDescription("Totenschein-Rechnung", "Erstellt eine Rechnung für einen Totenschein.", _
                                                                      BriefInfoTypen.Typ, 706061)
#End Region

#Region "Constructor - Dispose"
    ''' <summary>
    ''' Returning Nothing gives this remotable object an infinite lease, so the remoting host does
    ''' not expire it between plugin calls.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function
#End Region

#Region "Implementation IPlugIn"
    Public Function Arbeiten(ByVal UebergabeDaten As PlugInUebergabeDaten) As PlugInResult Implements IPlugIn.Arbeiten
        ' These values are filled in before the form is constructed with this object, so the form
        ' receives them already set.
        UebergabeDaten.FormBeschreibung = m_Description.Beschreibung
        UebergabeDaten.FormText = m_Description.Text
        UebergabeDaten.Betreff = "Rechnung"

        ' Using disposes the form after Return, once its result has been read.
        Using Formular As New frm_Arbeit1(UebergabeDaten)
            Formular.ShowDialog()
            Return Formular.Result
        End Using
    End Function

    Public ReadOnly Property Description() As PlugInDescription Implements IPlugIn.Description
        Get
            Return m_Description
        End Get
    End Property
#End Region

End Class
