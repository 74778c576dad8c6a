' Stand-in for the host program's plug-in library: the choice of the bank account that an invoice names.

Imports System.IO

''' <summary>An account of the list in Konten.xml.</summary>
Public Class Konto
    Public ReadOnly Name, Inhaber, Bank, IBAN, BIC As String

    Friend Sub New(ByVal Zeile As DataRow)
        Name = Zeile("Name").ToString()
        Inhaber = Zeile("Inhaber").ToString()
        Bank = Zeile("Bank").ToString()
        IBAN = Zeile("IBAN").ToString()
        BIC = Zeile("BIC").ToString()
    End Sub
End Class

''' <summary>
''' The accounts read from Konten.xml in the templates folder: the user picks one by name, and its
''' holder, bank, IBAN and BIC show below. The account marked Standard is the one a new letter
''' starts with.
''' </summary>
Public Class KontenAuswahl
    Inherits UserControl

    Private WithEvents ComboBoxKonto As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(79, 0), .Width = 200}
    Private ReadOnly Beschriftungen As New List(Of Label)
    Private ReadOnly Werte As New List(Of Label)
    Private m_Datei As String
    Private m_Konten As DataTable

    Public Sub New()
        Dim Felder As String() = {"Konto", "Inhaber", "Bank", "IBAN", "BIC"}
        ' Holder and bank have a row each, wide enough for 40 characters; IBAN and BIC share the last row.
        Dim Orte As Point() = {New Point(0, 3), New Point(0, 24), New Point(0, 39), New Point(0, 54), New Point(330, 54)}
        For i As Integer = 0 To Felder.Length - 1
            Beschriftungen.Add(New Label With {.Text = Felder(i), .Visible = False, .AutoSize = True, .Location = Orte(i)})
            If i > 0 Then Werte.Add(New Label With {.AutoSize = True, .Location = New Point(Orte(i).X + If(i < 4, 79, 40), Orte(i).Y)})
        Next
        Controls.Add(ComboBoxKonto)
        Controls.AddRange(Beschriftungen.ToArray())
        Controls.AddRange(Werte.ToArray())
        Size = New Size(494, 70)
    End Sub

    ''' <summary>Shows the captions beside the account's details.</summary>
    Public Property LabelsVisible() As Boolean
        Get
            Return Beschriftungen(0).Visible
        End Get
        Set(ByVal value As Boolean)
            Beschriftungen.ForEach(Sub(Beschriftung) Beschriftung.Visible = value)
        End Set
    End Property

    Public Sub Initialisieren(ByVal VorlagenPfad As String)
        m_Datei = Path.Combine(VorlagenPfad, "Konten.xml")
        Dim Daten As New DataSet
        Daten.ReadXml(m_Datei)
        m_Konten = Daten.Tables("Konto")
        Dim Standard As DataRow = m_Konten.Select("Standard = 'true'").FirstOrDefault()
        ListeAnzeigen(If(Standard Is Nothing, "", Standard("Name").ToString()))
    End Sub

    Private Sub ListeAnzeigen(ByVal Name As String)
        ComboBoxKonto.Items.Clear()
        For Each Zeile As DataRow In m_Konten.Rows
            ComboBoxKonto.Items.Add(Zeile("Name").ToString())
        Next
        ' The account of that name, else the first one.
        Dim Index As Integer = ComboBoxKonto.Items.IndexOf(Name)
        If Index < 0 AndAlso ComboBoxKonto.Items.Count > 0 Then Index = 0
        ComboBoxKonto.SelectedIndex = Index
    End Sub

    Public ReadOnly Property AktuellesKonto() As Konto
        Get
            If ComboBoxKonto.SelectedIndex < 0 Then Return Nothing
            Return New Konto(m_Konten.Rows(ComboBoxKonto.SelectedIndex))
        End Get
    End Property

    Public Sub Konto_Von_Aussen_Einstellen(ByVal Name As String)
        If ComboBoxKonto.Items.Contains(Name) Then ComboBoxKonto.SelectedItem = Name
    End Sub

    Private Sub ComboBoxKonto_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxKonto.SelectedIndexChanged
        Dim Konto As Konto = AktuellesKonto
        Dim Angaben As String() = If(Konto Is Nothing, {"", "", "", ""}, {Konto.Inhaber, Konto.Bank, Konto.IBAN, Konto.BIC})
        For i As Integer = 0 To Werte.Count - 1
            Werte(i).Text = Angaben(i)
        Next
    End Sub

    ''' <summary>Opens the account list for editing; Speichern writes it to Konten.xml.</summary>
    Public Sub Konten_Bearbeiten()
        Dim Name As String = CStr(ComboBoxKonto.SelectedItem)
        If TabellenDialog.Bearbeiten(m_Konten, "Konten bearbeiten") Then ListeAnzeigen(Name)
    End Sub

    ''' <summary>Writes the list back to Konten.xml, the chosen account marked as the next letter's start.</summary>
    Public Sub Speichern()
        For i As Integer = 0 To m_Konten.Rows.Count - 1
            m_Konten.Rows(i)("Standard") = If(i = ComboBoxKonto.SelectedIndex, "true", "false")
        Next
        m_Konten.DataSet.WriteXml(m_Datei)
    End Sub

    ''' <summary>Asks for the amount by the given date, quoting the invoice number.</summary>
    Public Function ToRechnungsTextParagraph(ByVal Summe As Decimal, ByVal RechnungsNummer As String, ByVal Spaetestdatum As Date) As TextParagraph
        Dim Paragraph As New TextParagraph
        Paragraph.Alignment = ParagraphAlignments.Justified
        Paragraph.TextEintraege.Add(New TextEintrag("Bitte überweisen Sie den Betrag von"))
        Paragraph.TextEintraege.Add(New TextEintrag(Summe.ToString("c"), TextFormats.bold))
        Paragraph.TextEintraege.Add(New TextEintrag("unter Angabe der Rechnungsnummer"))
        Paragraph.TextEintraege.Add(New TextEintrag(RechnungsNummer.Trim, TextFormats.bold))
        Paragraph.TextEintraege.Add(New TextEintrag("bis zum"))
        Paragraph.TextEintraege.Add(New TextEintrag(Spaetestdatum.ToShortDateString, TextFormats.bold))
        Paragraph.TextEintraege.Add(New TextEintrag("auf das folgende Konto:"))
        Return Paragraph
    End Function

    ''' <summary>The chosen account's holder, bank, IBAN and BIC.</summary>
    Public Function ToKontoTable() As Table
        Dim Konto As Konto = AktuellesKonto
        Dim Angaben As String(,) = {{"Kontoinhaber", Konto.Inhaber}, {"Bank", Konto.Bank}, {"IBAN", Konto.IBAN}, {"BIC", Konto.BIC}}
        Dim Tabelle As New Table(4, 2)
        For r As Integer = 0 To 3
            Tabelle.Cells(r, 0).TextEintraege.Add(New TextEintrag(Angaben(r, 0)))
            Tabelle.Cells(r, 1).TextEintraege.Add(New TextEintrag(Angaben(r, 1)))
        Next
        Return Tabelle
    End Function
End Class
