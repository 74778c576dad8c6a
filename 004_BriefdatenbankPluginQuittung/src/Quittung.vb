' Supplies a plug-in for creating a simple receipt, which describes itself and opens an input form
' when called. Arbeiten adds this plug-in's description, title and the fixed subject "Quittung" to
' the transfer data. It then shows frm_Arbeit modally with that data and returns the form's result
' object.
Imports Briefdatenbank.Plugin.Common
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel

Public Class Quittung
    Inherits MarshalByRefObject
    Implements Briefdatenbank.Plugin.Common.IPlugIn

    ' Eigenschaften '
    Private m_Description As PlugInDescription

    ' Methoden '
    Public Sub New()
        m_Description = New PlugInDescription("Quittung", "Erstellt eine einfache Quittung.", BriefInfoTypen.Rechnung, 1506061)
    End Sub

#Region " Remoting ... "
    ''' <summary>
    ''' Returning Nothing gives this remoting object an unlimited lease, so the host's proxy does
    ''' not expire while the plug-in sits idle.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function
#End Region

    Public Function Arbeiten(ByVal UebergabeDaten As Briefdatenbank.Plugin.Common.PlugInUebergabeDaten) As Briefdatenbank.Plugin.Common.PlugInResult Implements Briefdatenbank.Plugin.Common.IPlugIn.Arbeiten
        ' Formularbeschreibung und title mitgeben
        UebergabeDaten.FormBeschreibung = m_Description.Beschreibung
        UebergabeDaten.FormText = m_Description.Text
        UebergabeDaten.Betreff = "Quittung"
        Using f As New frm_Arbeit(UebergabeDaten)
            f.ShowDialog()
            ' The dialog result is not checked: the caller gets whatever the form's result holds
            ' when it closes, and the form is disposed only after Result has been read.
            Return f.Result
        End Using
    End Function

    ' Eigenschaften '
    Public ReadOnly Property Description() As Briefdatenbank.Plugin.Common.PlugInDescription Implements Briefdatenbank.Plugin.Common.IPlugIn.Description
        Get
            Description = m_Description
        End Get
    End Property

End Class
