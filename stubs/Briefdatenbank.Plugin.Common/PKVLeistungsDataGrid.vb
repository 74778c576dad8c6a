' Stand-in for the host program's plug-in library: the grid of dated services of the fee schedule for doctors and their catalog.

Imports System.ComponentModel

''' <summary>An entry of the catalog in Leistungen.xml: an item of the fee schedule with its points.</summary>
Public Class PKVLeistung
    Public ReadOnly Ziffer, Text As String
    Public ReadOnly Punktzahl As Integer

    Public Sub New(ByVal Ziffer As String, ByVal Text As String, ByVal Punktzahl As Integer)
        Me.Ziffer = Ziffer
        Me.Text = Text
        Me.Punktzahl = Punktzahl
    End Sub

    Public Overrides Function ToString() As String
        Return Ziffer & " - " & Text
    End Function
End Class

''' <summary>
''' A dated service: choosing a Leistung fills Text and Punktzahl; Betrag follows Punktzahl and
''' Faktor at the fee schedule's point value.
''' </summary>
Public Class PKVLeistungDataGridItem
    Inherits ListenEintrag

    ''' <summary>The point value of the fee schedule, in euros.</summary>
    Public Const Punktwert As Decimal = 0.0582873D

    Private m_Leistung As PKVLeistung
    Private m_Punktzahl As Integer
    Private m_Faktor As Decimal = 2.3D
    Private m_Betrag As Decimal

    Public Property Leistung() As PKVLeistung
        Get
            Return m_Leistung
        End Get
        Set(ByVal value As PKVLeistung)
            m_Leistung = value
            If value IsNot Nothing Then
                m_Text = value.Text
                Punktzahl = value.Punktzahl
            End If
            Geaendert()
        End Set
    End Property

    Public Property Punktzahl() As Integer
        Get
            Return m_Punktzahl
        End Get
        Set(ByVal value As Integer)
            m_Punktzahl = value
            BetragBerechnen()
        End Set
    End Property

    Public Property Faktor() As Decimal
        Get
            Return m_Faktor
        End Get
        Set(ByVal value As Decimal)
            m_Faktor = value
            BetragBerechnen()
        End Set
    End Property

    Public Property Betrag() As Decimal
        Get
            Return m_Betrag
        End Get
        Set(ByVal value As Decimal)
            m_Betrag = value
            Geaendert()
        End Set
    End Property

    Private Sub BetragBerechnen()
        Betrag = Math.Round(m_Punktzahl * Punktwert * m_Faktor, 2)
    End Sub
End Class

''' <summary>The rows of the grid, and the catalog that they are chosen from.</summary>
Public Class PKVLeistungDataGridListe
    Inherits BindingList(Of PKVLeistungDataGridItem)

    Public ZiffernListe As New List(Of PKVLeistung)
End Class

''' <summary>
''' The grid in which the user adds dated services, choosing them from the catalog. New rows take
''' MaxFactor; Summe_geaendert is raised on every change of the rows.
''' </summary>
Public Class PKVLeistungsDataGrid
    Inherits ListenDataGrid(Of PKVLeistungDataGridItem)

    Private WithEvents m_Liste As PKVLeistungDataGridListe
    ''' <summary>The factor that new rows take.</summary>
    Public MaxFactor As Decimal = 2.3D

    Public Event Summe_geaendert()

    Public Sub New()
        Me.New(New PKVLeistungDataGridListe)
    End Sub

    Private Sub New(ByVal Liste As PKVLeistungDataGridListe)
        MyBase.New(Liste, "Ziffer", "Text")
        m_Liste = Liste
        Dim SpalteBetrag As New DataGridViewTextBoxColumn With {.HeaderText = "Betrag", .Width = 70}
        SpalteBetrag.DefaultCellStyle.Format = "N2"
        SpalteBetrag.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        SpalteHinzufuegen(New DataGridViewTextBoxColumn With {.HeaderText = "Punkte", .Width = 50, .ValueType = GetType(Integer)},
                          Function(Eintrag) Eintrag.Punktzahl, Sub(Eintrag, Wert) Eintrag.Punktzahl = CInt(Wert))
        SpalteHinzufuegen(New DataGridViewTextBoxColumn With {.HeaderText = "Faktor", .Width = 50, .ValueType = GetType(Decimal)},
                          Function(Eintrag) Eintrag.Faktor, Sub(Eintrag, Wert) Eintrag.Faktor = CDec(Wert))
        SpalteHinzufuegen(SpalteBetrag, Function(Eintrag) Eintrag.Betrag)
    End Sub

    ''' <summary>Reads the catalog from Leistungen.xml in the templates folder.</summary>
    Public Sub Initialisieren(ByVal VorlagenPfad As String)
        KatalogLesen(VorlagenPfad, "Leistungen.xml")
    End Sub

    Protected Overrides Function KatalogUebernehmen() As IEnumerable(Of Object)
        m_Liste.ZiffernListe = Katalog.Rows.Cast(Of DataRow).Select(Function(Zeile) New PKVLeistung(Zeile("Ziffer").ToString(), Zeile("Text").ToString(), CInt(Zeile("Punktzahl")))).ToList()
        Return m_Liste.ZiffernListe
    End Function

    Protected Overrides Function Katalogeintrag(ByVal Eintrag As PKVLeistungDataGridItem) As Object
        Return Eintrag.Leistung
    End Function

    Protected Overrides Sub KatalogeintragWaehlen(ByVal Eintrag As PKVLeistungDataGridItem, ByVal Anzeige As String)
        Eintrag.Leistung = m_Liste.ZiffernListe.FirstOrDefault(Function(l) l.ToString() = Anzeige)
    End Sub

    Public ReadOnly Property Liste() As PKVLeistungDataGridListe
        Get
            Return m_Liste
        End Get
    End Property

    Public ReadOnly Property Summe() As Decimal
        Get
            Return m_Liste.Sum(Function(Eintrag) Eintrag.Betrag)
        End Get
    End Property

    Private Sub m_Liste_AddingNew(ByVal sender As Object, ByVal e As AddingNewEventArgs) Handles m_Liste.AddingNew
        e.NewObject = New PKVLeistungDataGridItem With {.Faktor = MaxFactor}
    End Sub

    Protected Overrides Sub ListeGeaendert()
        RaiseEvent Summe_geaendert()
        MyBase.ListeGeaendert()
    End Sub

    Public Sub Leistungen_Bearbeiten()
        KatalogBearbeiten("Leistungen bearbeiten")
    End Sub

    ''' <summary>
    ''' A row per service (date, item, text, factor, amount); with the reduction on, the subtotal
    ''' and the reduction; then the extra items, then the total: the calculator's Ergebnis plus
    ''' the extra items.
    ''' </summary>
    Public Function ToTable(ByVal Summenrechner As SummenBerechnerFuerOstAbschlag, ByVal Postenliste As PostenDataset.PostenlisteDataTable) As Table
        Dim Zeilen As New List(Of String())
        Dim Fett As New List(Of Integer)
        Zeilen.Add({"Datum", "Ziffer", "Text", "Faktor", "Betrag"})
        For Each Eintrag As PKVLeistungDataGridItem In m_Liste
            Zeilen.Add({Eintrag.Datum.ToShortDateString, If(Eintrag.Leistung Is Nothing, "", Eintrag.Leistung.Ziffer), Eintrag.Text, Eintrag.Faktor.ToString(), Eintrag.Betrag.ToString("c")})
        Next
        Dim Linien As New List(Of Integer) From {0, Zeilen.Count - 1}
        If Summenrechner.OstAbschlag_verwenden Then
            Fett.Add(Zeilen.Count)
            Zeilen.Add({"Zwischensumme", "", "", "", Summenrechner.AusgangsBetrag.ToString("c")})
            Zeilen.Add({"10% Ostabschlag", "", "", "", "-" & Summenrechner.OstAbschlag.ToString("c")})
            Linien.Add(Zeilen.Count - 1)
        End If
        For Each Posten As PostenDataset.PostenlisteRow In Postenliste
            Zeilen.Add({"", "-", Posten.Posten, "-", Posten.Betrag.ToString("c")})
        Next
        Linien.Add(Zeilen.Count - 1)
        Fett.Add(Zeilen.Count)
        Zeilen.Add({"Gesamt", "", "", "", (Summenrechner.Ergebnis + Postenliste.Summe()).ToString("c")})

        Dim Tabelle As New Table(Zeilen.Count, 5)
        For r As Integer = 0 To Zeilen.Count - 1
            For c As Integer = 0 To 4
                Tabelle.Cells(r, c).TextEintraege.Add(New TextEintrag(Zeilen(r)(c), If(Fett.Contains(r), TextFormats.bold, TextFormats.Standard)))
            Next
            Tabelle.Cells(r, 4).Paragraph.Alignment = ParagraphAlignments.Right
        Next
        For Each Zeile As Integer In Linien
            Tabelle.SetHorizontalLine(Zeile, True, TableCellBorderStyles.Thin)
        Next
        Return Tabelle
    End Function
End Class
