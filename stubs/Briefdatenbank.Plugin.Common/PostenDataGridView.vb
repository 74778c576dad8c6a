' Stand-in for the host program's plug-in library: the grid of free invoice items.

''' <summary>
''' A grid in which the user adds, edits and deletes items with their amounts. Summe_Geaendert is
''' raised on every change of items or amounts.
''' </summary>
Public Class PostenDataGridView
    Inherits DataGridView

    Private WithEvents m_Postenliste As PostenDataset.PostenlisteDataTable = New PostenDataset().Postenliste
    ''' <summary>Set while the grid and the list are brought in line, in either direction.</summary>
    Private m_Abgleich As Boolean

    Public Event Summe_Geaendert()

    Public Sub New()
        Dim SpaltePosten As New DataGridViewTextBoxColumn With {.Name = "Posten", .HeaderText = "Posten", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill}
        Dim SpalteBetrag As New DataGridViewTextBoxColumn With {.Name = "Betrag", .HeaderText = "Betrag", .Width = 90, .ValueType = GetType(Decimal)}
        SpalteBetrag.DefaultCellStyle.Format = "N2"
        SpalteBetrag.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Columns.Add(SpaltePosten)
        Columns.Add(SpalteBetrag)
    End Sub

    Public ReadOnly Property PostenlisteDataTable() As PostenDataset.PostenlisteDataTable
        Get
            Return m_Postenliste
        End Get
    End Property

    Public ReadOnly Property Summe() As Decimal
        Get
            Return m_Postenliste.Summe()
        End Get
    End Property

    ''' <summary>Rows that the plug-in puts into the list are shown in the grid.</summary>
    Private Sub Postenliste_Geaendert(ByVal sender As Object, ByVal e As EventArgs) Handles m_Postenliste.RowChanged, m_Postenliste.RowDeleted, m_Postenliste.TableCleared
        If m_Abgleich Then Return
        m_Abgleich = True
        Rows.Clear()
        For Each Zeile As PostenDataset.PostenlisteRow In m_Postenliste
            Rows.Add(Zeile.Posten, Zeile.Betrag)
        Next
        m_Abgleich = False
        RaiseEvent Summe_Geaendert()
    End Sub

    ''' <summary>What the user enters or deletes in the grid goes into the list at once; an emptied amount counts as 0.</summary>
    Private Sub Grid_Geaendert(ByVal sender As Object, ByVal e As EventArgs) Handles Me.CellValueChanged, Me.UserDeletedRow
        If m_Abgleich Then Return
        m_Abgleich = True
        m_Postenliste.Clear()
        For Each Zeile As DataGridViewRow In Rows
            If Not Zeile.IsNewRow Then m_Postenliste.Rows.Add(If(Zeile.Cells(0).Value, ""), If(Convert.ToString(Zeile.Cells(1).Value) = "", 0D, Zeile.Cells(1).Value))
        Next
        m_Abgleich = False
        RaiseEvent Summe_Geaendert()
    End Sub

    ''' <summary>An amount that isn't a number is refused: the cell stays in editing until it is mended.</summary>
    Private Sub Betrag_Pruefen(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles Me.CellValidating
        Dim Text As String = If(e.FormattedValue, "").ToString()
        e.Cancel = e.ColumnIndex = 1 AndAlso Text <> "" AndAlso Not Decimal.TryParse(Text, New Decimal)
    End Sub

    ''' <summary>
    ''' The items with right-aligned amounts, then the total; for a rate other than 0 the net
    ''' total, the VAT at that rate and the gross total (net + net / 100 * rate).
    ''' </summary>
    Public Function ToTable(ByVal MWStSatz As Decimal) As Table
        Dim Posten As List(Of PostenDataset.PostenlisteRow) = m_Postenliste.Cast(Of PostenDataset.PostenlisteRow).ToList()
        Dim Netto As Decimal = Summe
        Dim Summenzeilen As New List(Of KeyValuePair(Of String, Decimal))
        If MWStSatz = 0 Then
            Summenzeilen.Add(New KeyValuePair(Of String, Decimal)("Summe", Netto))
        Else
            Summenzeilen.Add(New KeyValuePair(Of String, Decimal)("Nettobetrag", Netto))
            Summenzeilen.Add(New KeyValuePair(Of String, Decimal)("zzgl. " & MWStSatz & " % MWSt.", Netto / 100 * MWStSatz))
            Summenzeilen.Add(New KeyValuePair(Of String, Decimal)("Gesamtbetrag", Netto + Netto / 100 * MWStSatz))
        End If
        Dim Tabelle As New Table(Posten.Count + Summenzeilen.Count, 2)
        For i As Integer = 0 To Posten.Count - 1
            Tabelle.Cells(i, 0).TextEintraege.Add(New TextEintrag(Posten(i).Posten))
            Tabelle.Cells(i, 1).TextEintraege.Add(New TextEintrag(Format(Posten(i).Betrag, "c")))
        Next
        If Posten.Count > 0 Then Tabelle.SetHorizontalLine(Posten.Count - 1, True, TableCellBorderStyles.Thin)
        For i As Integer = 0 To Summenzeilen.Count - 1
            Dim Format As TextFormats = If(i = Summenzeilen.Count - 1, TextFormats.bold, TextFormats.Standard)
            Tabelle.Cells(Posten.Count + i, 0).TextEintraege.Add(New TextEintrag(Summenzeilen(i).Key, Format))
            Tabelle.Cells(Posten.Count + i, 1).TextEintraege.Add(New TextEintrag(Summenzeilen(i).Value.ToString("c"), Format))
        Next
        For i As Integer = 0 To Tabelle.NumRows - 1
            Tabelle.Cells(i, 1).Paragraph.Alignment = ParagraphAlignments.Right
        Next
        Return Tabelle
    End Function
End Class
