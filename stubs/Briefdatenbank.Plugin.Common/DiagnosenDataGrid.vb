' Stand-in for the host program's plug-in library: the grid of dated diagnoses and their catalog.

Imports System.ComponentModel

''' <summary>An entry of the catalog in Diagnosen.xml.</summary>
Public Class Diagnose
    Public ReadOnly ICD, Text As String

    Public Sub New(ByVal ICD As String, ByVal Text As String)
        Me.ICD = ICD
        Me.Text = Text
    End Sub

    Public Overrides Function ToString() As String
        Return ICD & " - " & Text
    End Function
End Class

''' <summary>A dated diagnosis; choosing a Diagnose fills the Text.</summary>
Public Class DiagnosenDataGridItem
    Inherits ListenEintrag

    Private m_Diagnose As Diagnose

    Public Property Diagnose() As Diagnose
        Get
            Return m_Diagnose
        End Get
        Set(ByVal value As Diagnose)
            m_Diagnose = value
            If value IsNot Nothing Then m_Text = value.Text
            Geaendert()
        End Set
    End Property
End Class

''' <summary>The rows of the grid, and the catalog that they are chosen from.</summary>
Public Class DiagnosenDataGridListe
    Inherits BindingList(Of DiagnosenDataGridItem)

    Public Diagnosen As New List(Of Diagnose)
End Class

''' <summary>The grid in which the user adds dated diagnoses, choosing them from the catalog.</summary>
Public Class DiagnosenDataGrid
    Inherits ListenDataGrid(Of DiagnosenDataGridItem)

    Private ReadOnly m_Liste As DiagnosenDataGridListe

    Public Sub New()
        Me.New(New DiagnosenDataGridListe)
    End Sub

    Private Sub New(ByVal Liste As DiagnosenDataGridListe)
        MyBase.New(Liste, "ICD", "Diagnose")
        m_Liste = Liste
    End Sub

    ''' <summary>Reads the catalog from Diagnosen.xml in the templates folder.</summary>
    Public Sub Initialisieren(ByVal VorlagenPfad As String)
        KatalogLesen(VorlagenPfad, "Diagnosen.xml")
    End Sub

    Protected Overrides Function KatalogUebernehmen() As IEnumerable(Of Object)
        m_Liste.Diagnosen = Katalog.Rows.Cast(Of DataRow).Select(Function(Zeile) New Diagnose(Zeile("ICD").ToString(), Zeile("Text").ToString())).ToList()
        Return m_Liste.Diagnosen
    End Function

    Protected Overrides Function Katalogeintrag(ByVal Eintrag As DiagnosenDataGridItem) As Object
        Return Eintrag.Diagnose
    End Function

    Protected Overrides Sub KatalogeintragWaehlen(ByVal Eintrag As DiagnosenDataGridItem, ByVal Anzeige As String)
        Eintrag.Diagnose = m_Liste.Diagnosen.FirstOrDefault(Function(d) d.ToString() = Anzeige)
    End Sub

    Public ReadOnly Property Liste() As DiagnosenDataGridListe
        Get
            Return m_Liste
        End Get
    End Property

    Public ReadOnly Property Zeilenzahl() As Integer
        Get
            Return m_Liste.Count
        End Get
    End Property

    Public Sub Diagnosen_Bearbeiten()
        KatalogBearbeiten("Diagnosen bearbeiten")
    End Sub

    ''' <summary>The diagnoses with date, ICD and text.</summary>
    Public Function ToTable() As Table
        Dim Tabelle As New Table(m_Liste.Count + 1, 3)
        Dim Kopf As String() = {"Datum", "ICD", "Diagnose"}
        For c As Integer = 0 To 2
            Tabelle.Cells(0, c).TextEintraege.Add(New TextEintrag(Kopf(c)))
        Next
        Tabelle.SetHorizontalLine(0, True, TableCellBorderStyles.Thin)
        For r As Integer = 1 To m_Liste.Count
            Dim Eintrag As DiagnosenDataGridItem = m_Liste(r - 1)
            Tabelle.Cells(r, 0).TextEintraege.Add(New TextEintrag(Eintrag.Datum.ToShortDateString))
            Tabelle.Cells(r, 1).TextEintraege.Add(New TextEintrag(If(Eintrag.Diagnose Is Nothing, "", Eintrag.Diagnose.ICD)))
            Tabelle.Cells(r, 2).TextEintraege.Add(New TextEintrag(Eintrag.Text))
        Next
        Return Tabelle
    End Function
End Class
