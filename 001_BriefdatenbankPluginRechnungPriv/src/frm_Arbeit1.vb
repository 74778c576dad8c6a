' Runs a private-invoice plugin form that loads a saved invoice from XML, lets the user edit
' diagnoses, services and extra postings, and on OK produces both the letter text and an XML
' string to persist. DatenUebernahme is the entry point: it prepares the grids, fills the controls
' from Daten.XMLWert, pushes the loaded values into the sum calculator, then clears
' m_Initialisierung so the change handlers start reacting. The invoice total flows from the
' services grid into m_Summenrechner, and the calculator's result plus the postings grid total
' becomes m_Summe. ButtonOK_Click writes the result text and then the XML through
' WriteDataToDataSetString, whose layout ReadDataFromDataSetString reads back.
Imports Briefdatenbank.Plugin.Common

Public Class frm_Arbeit1
    Inherits Briefdatenbank.Plugin.Common.frm_Plugin_PrivatrechnungBase
    Implements Briefdatenbank.Plugin.Common.IPlugInForm


#Region "Member"
    ''' <summary>
    ''' Receives the services total as AusgangsBetrag and the flag from the minus-ten-percent
    ''' checkbox; its Ergebnis is the base of m_Summe, and its Geaendert event triggers a
    ''' recalculation.
    ''' </summary>
    Private WithEvents m_Summenrechner As Briefdatenbank.Plugin.Common.SummenBerechnerFuerOstAbschlag
    ''' <summary>
    ''' Invoice total shown in RechnungsbetragTextBox and used for the letter, the payment paragraph
    ''' and, negated, Geldbetrag; only Summe_Berechnen assigns it.
    ''' </summary>
    Private m_Summe As Decimal = 0
#End Region

#Region "New"
    ''' <summary>
    ''' Parameterless constructor: m_Summenrechner stays Nothing and no data is loaded.
    ''' </summary>
    Sub New()
        MyBase.new()
        Me.InitializeComponent()
    End Sub

    Sub New(ByVal Daten As Briefdatenbank.Plugin.Common.PlugInUebergabeDaten)
        MyBase.new()
        Me.InitializeComponent()
        ' The calculator has to exist before DatenUebernahme runs, because Werte_OhneEventsLesen
        ' and Summe_Berechnen dereference it.
        Me.m_Summenrechner = New SummenBerechnerFuerOstAbschlag(False)
        Me.m_Summenrechner.OstAbschlag_verwenden = Me.CheckBoxMinusZehnProzent.Checked
        Me.DatenUebernahme(Daten)
    End Sub
#End Region
#Region "Von PlugInFom geerbt"
    Public Overrides Sub DatenUebernahme(ByVal Daten As Briefdatenbank.Plugin.Common.PlugInUebergabeDaten)
        MyBase.DatenUebernahme(Daten)
        ' The grids are initialised with the template path before reading, because
        ' ReadDataFromDataSetString adds rows to their lists and matches them against each grid's
        ' catalogue.
        Me.PkvLeistungsDataGrid1.Initialisieren(Daten.VorlagenPfad)
        Me.DiagnosenDataGrid1.Initialisieren(Daten.VorlagenPfad)
        Me.ReadDataFromDataSetString(Daten)
        Me.Werte_OhneEventsLesen()
        ' The OK state is computed once after loading, because the Zeilen_geaendert handlers
        ' return while m_Initialisierung is still set.
        Me.MakeOKCheck()
        ' Change handlers only run once this flag is cleared; the explicit Summe_Berechnen then
        ' shows the total for the loaded data, which no handler has done yet.
        Me.m_Initialisierung = False
        Me.Summe_Berechnen()

    End Sub

    Public Overrides Sub Werte_OhneEventsLesen()
        MyBase.Werte_OhneEventsLesen()
        ' The handlers return while loading, so the calculator and the grid get the loaded values here.
        Me.m_Summenrechner.AusgangsBetrag = Me.PkvLeistungsDataGrid1.Summe
        Me.m_Summenrechner.OstAbschlag_verwenden = Me.CheckBoxMinusZehnProzent.Checked
        ' The combo text must convert to Decimal here; the TextChanged handler, by contrast,
        ' catches a failed conversion.
        Me.PkvLeistungsDataGrid1.MaxFactor = CType(Me.ComboBoxFaktor.Text, Decimal)
    End Sub

    Public ReadOnly Property Result() As Briefdatenbank.Plugin.Common.PlugInResult Implements Briefdatenbank.Plugin.Common.IPlugInForm.Result
        Get
            Return Me.m_Result
        End Get
    End Property
#End Region
    ''' <summary>
    ''' OK needs the base checks, a factor that the TextChanged handler has not marked red, at least
    ''' one diagnosis row and a services sum above zero; for example, services summing to 0 with
    ''' only extra postings still leave OK disabled.
    ''' </summary>
    Public Overrides Function CheckOK() As Boolean
        If MyBase.CheckOK Then
            If Me.ComboBoxFaktor.ForeColor <> System.Drawing.Color.Red Then
                If Me.DiagnosenDataGrid1.Zeilenzahl > 0 Then
                    If Me.PkvLeistungsDataGrid1.Summe > 0 Then
                        Return True
                    End If
                End If
            End If
        End If
        Return False
    End Function

    Public Overrides Sub MakeOKCheck()
        Me.ButtonOK.Enabled = Me.CheckOK
    End Sub

#Region "Daten einlesen und ausgeben "
    Sub ReadDataFromDataSetString(ByVal Daten As Briefdatenbank.Plugin.Common.PlugInUebergabeDaten)
        ' An empty XMLWert means a new invoice: the controls keep their defaults and no rows are
        ' added.
        If Daten.XMLWert <> "" Then
            Dim DS As New BasisDataSet
            Dim reader As New IO.StringReader(Daten.XMLWert)

            DS.ReadXml(reader)

            ' Only the first Einfach row is read; WriteDataToDataSetString writes exactly one.
            With DirectCast(DS.Einfach.Rows(0), BasisDataSet.EinfachRow)
                Me.RechungNummerTextBox.Text = .RechnungsNummer
                Me.BriefdatumDateTextBox.Text = .Briefdatum.ToShortDateString
                Me.BetreffTextBox.Text = .Betreff
                Me.ComboBoxFaktor.Text = .MaxFaktorText
                Me.CheckBoxMinusZehnProzent.Checked = .MinusZehnProzent
                Me.ComboBoxFrist.Text = .Frist
                Me.KontenAuswahl1.Konto_Von_Aussen_Einstellen(.Konto)
            End With

            'Liste erstellen
            Dim Liste As Common.DiagnosenDataGridListe = Me.DiagnosenDataGrid1.Liste
            Dim NeuesItem As Common.DiagnosenDataGridItem = Nothing
            Dim TextIstGleich As Common.Diagnose = Nothing
            Dim DiagnoseGefunden As Common.Diagnose = Nothing
            ' Each stored diagnosis is linked to a catalogue entry by ICD number. An entry whose
            ' text also matches wins and ends the search; otherwise the last ICD-only match is
            ' used. With no match the item has no Diagnose but still shows the stored text.
            For Each Diagnose As BasisDataSet.DiagnosenRow In DS.Diagnosen
                NeuesItem = Me.DiagnosenDataGrid1.Liste.AddNew()
                NeuesItem.Datum = Diagnose.Datum
                TextIstGleich = Nothing
                DiagnoseGefunden = Nothing
                For Each DiagnoseCommon As Common.Diagnose In Liste.Diagnosen
                    If DiagnoseCommon.ICD = Diagnose.ICDNr Then
                        DiagnoseGefunden = DiagnoseCommon
                        If DiagnoseCommon.Text = Diagnose.ICDText Then
                            TextIstGleich = DiagnoseCommon
                            Exit For
                        End If
                    End If
                Next
                If TextIstGleich IsNot Nothing Then
                    NeuesItem.Diagnose = TextIstGleich
                ElseIf DiagnoseGefunden IsNot Nothing Then
                    NeuesItem.Diagnose = DiagnoseGefunden
                End If
                NeuesItem.Text = Diagnose.ICDText
            Next

            'Liste erstellen
            Dim ListePKV As Common.PKVLeistungDataGridListe = Me.PkvLeistungsDataGrid1.Liste
            Dim NeuesItemPKV As Common.PKVLeistungDataGridItem = Nothing
            Dim TextIstGleichPKV As Common.PKVLeistung = Nothing
            Dim LeistungGefunden As Common.PKVLeistung = Nothing
            For Each Leistung As BasisDataSet.LeistungenRow In DS.Leistungen
                NeuesItemPKV = Me.PkvLeistungsDataGrid1.Liste.AddNew()
                NeuesItemPKV.Datum = Leistung.Datum
                TextIstGleichPKV = Nothing
                LeistungGefunden = Nothing
                ' Services use the same matching by number, but without Exit For, so when several
                ' entries share both number and text, the last one is taken.
                For Each CommonLeistung As Common.PKVLeistung In ListePKV.ZiffernListe
                    If CommonLeistung.Ziffer = Leistung.LeistungsNr Then
                        LeistungGefunden = CommonLeistung
                        If CommonLeistung.Text = Leistung.LeistungsText Then
                            TextIstGleichPKV = CommonLeistung
                        End If
                    End If
                Next
                If TextIstGleichPKV IsNot Nothing Then
                    NeuesItemPKV.Leistung = TextIstGleichPKV
                ElseIf LeistungGefunden IsNot Nothing Then
                    NeuesItemPKV.Leistung = LeistungGefunden
                End If
                ' Punktzahl, Faktor and Betrag come from the stored row rather than the catalogue
                ' entry, so saved amounts reappear as they were saved.
                NeuesItemPKV.Punktzahl = Leistung.Punktzahl
                NeuesItemPKV.Text = Leistung.LeistungsText
                NeuesItemPKV.Faktor = Leistung.Faktor
                NeuesItemPKV.Betrag = Leistung.Betrag
            Next
            'Posten

            Dim PostenDataTable As PostenDataset.PostenlisteDataTable = Me.PostenDataGridView1.PostenlisteDataTable

            Dim NeuerPosten As PostenDataset.PostenlisteRow = Nothing

            ' Extra postings go into the postings grid's table; they feed
            ' PostenDataGridView1.Summe and so m_Summe.
            For Each Posten As BasisDataSet.ExtraLeistungenRow In DS.ExtraLeistungen.Rows

                NeuerPosten = CType(PostenDataTable.NewRow(), PostenDataset.PostenlisteRow)
                NeuerPosten.Betrag = Posten.Betrag
                NeuerPosten.Posten = Posten.Posten

                PostenDataTable.Rows.Add(NeuerPosten)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Builds the same BasisDataSet layout that ReadDataFromDataSetString expects and stores the
    ''' XML in m_Result.PersistText, so reopening the invoice restores the form.
    ''' </summary>
    Sub WriteDataToDataSetString()
        Dim DS As New BasisDataSet
        'Sammeln des Masterdatensatzes
        Dim MasterRow As BasisDataSet.EinfachRow = CType(DS.Einfach.NewRow(), BasisDataSet.EinfachRow)
        MasterRow.RechnungsNummer = Me.RechungNummerTextBox.Text
        ' Throws if the date text does not convert to Date.
        MasterRow.Briefdatum = CType(Me.BriefdatumDateTextBox.Text, Date)
        MasterRow.Betreff = Me.BetreffTextBox.Text
        MasterRow.MaxFaktorText = Me.ComboBoxFaktor.Text
        MasterRow.MinusZehnProzent = Me.CheckBoxMinusZehnProzent.Checked
        MasterRow.Frist = Me.ComboBoxFrist.Text
        MasterRow.Konto = Me.KontenAuswahl1.AktuellesKonto.Name
        DS.Einfach.Rows.Add(MasterRow)


        For Each Leistung As Common.PKVLeistungDataGridItem In Me.PkvLeistungsDataGrid1.Liste
            Dim NeueZeile As BasisDataSet.LeistungenRow = CType(DS.Leistungen.NewRow(), BasisDataSet.LeistungenRow)
            NeueZeile.Datum = Leistung.Datum
            NeueZeile.Betrag = Leistung.Betrag
            NeueZeile.Faktor = Leistung.Faktor
            ' Items without a linked catalogue entry are stored with an empty number; on reload
            ' they only match a catalogue entry whose number is also empty.
            NeueZeile.LeistungsNr = If(Leistung.Leistung Is Nothing, "", Leistung.Leistung.Ziffer)
            NeueZeile.LeistungsText = Leistung.Text
            NeueZeile.Punktzahl = Leistung.Punktzahl

            DS.Leistungen.Rows.Add(NeueZeile)
        Next

        For Each Diagnose As Common.DiagnosenDataGridItem In Me.DiagnosenDataGrid1.Liste
            Dim NeueZeile As BasisDataSet.DiagnosenRow = CType(DS.Diagnosen.NewRow(), BasisDataSet.DiagnosenRow)
            NeueZeile.Datum = Diagnose.Datum
            NeueZeile.ICDNr = If(Diagnose.Diagnose Is Nothing, "", Diagnose.Diagnose.ICD)
            NeueZeile.ICDText = Diagnose.Text
            DS.Diagnosen.Rows.Add(NeueZeile)
        Next

        Dim PostenDataTable As PostenDataset.PostenlisteDataTable = Me.PostenDataGridView1.PostenlisteDataTable

        Dim NeuerPosten As BasisDataSet.ExtraLeistungenRow = Nothing

        For Each Posten As PostenDataset.PostenlisteRow In PostenDataTable
            NeuerPosten = CType(DS.ExtraLeistungen.NewRow(), BasisDataSet.ExtraLeistungenRow)
            NeuerPosten.Betrag = Posten.Betrag
            NeuerPosten.Posten = Posten.Posten

            DS.ExtraLeistungen.Rows.Add(NeuerPosten)

        Next

        Dim sb As New System.Text.StringBuilder
        Dim writer As New System.IO.StringWriter(sb)

        DS.WriteXml(writer)

        Me.m_Result.PersistText = sb.ToString
    End Sub

#End Region

#Region "OK"
    ''' <summary>
    ''' The handlers below return while m_Initialisierung is set, so loading values into the
    ''' controls does not change the calculator or the OK state.
    ''' </summary>
    Private Sub CheckBoxMinusZehnProzent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMinusZehnProzent.CheckedChanged
        If Me.m_Initialisierung Then
            Exit Sub
        End If
        Me.m_Summenrechner.OstAbschlag_verwenden = Me.CheckBoxMinusZehnProzent.Checked
    End Sub
    Private Sub ComboBoxFaktor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFaktor.TextChanged
        If Me.m_Initialisierung Then
            Exit Sub
        End If
        Try
            ' A conversion failure, for example the text "2,3x", turns the combo box red, which
            ' CheckOK treats as invalid; a valid value resets the colour and is passed to the grid
            ' as its maximum factor.
            Me.PkvLeistungsDataGrid1.MaxFactor = CType(Me.ComboBoxFaktor.Text, Decimal)
            Me.ComboBoxFaktor.ForeColor = System.Drawing.SystemColors.WindowText
        Catch ex As Exception
            Me.ComboBoxFaktor.ForeColor = System.Drawing.Color.Red
        End Try
        Me.MakeOKCheck()
    End Sub

    ''' <summary>
    ''' The account is saved first, then the letter is built from the current m_Summe, then the XML
    ''' snapshot is written; both writers read the same controls.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.KontenAuswahl1.Speichern()
        Me.WriteResultText()
        Me.WriteDataToDataSetString()
    End Sub
    ''' <summary>
    ''' Appends to m_Result.Liste_Texte in letter order: an intro paragraph with the period and
    ''' amount, the diagnoses heading and table, the services heading and table, then the payment
    ''' paragraph and the account table.
    ''' </summary>
    Private Sub WriteResultText()
        Me.m_Result.Datum = CType(Me.BriefdatumDateTextBox.Text, Date)
        Me.m_Result.BetreffText = Me.BetreffTextBox.Text.Trim
        Me.m_Result.RechnungsNummer = Me.RechungNummerTextBox.Text.Trim
        'Datum holen :
        Dim DatumChecker As New MinMaxDatumChecker()
        For Each Leistung As Common.PKVLeistungDataGridItem In Me.PkvLeistungsDataGrid1.Liste
            DatumChecker.CheckDate(Leistung.Datum)
        Next
        For Each Diagnose As Common.DiagnosenDataGridItem In Me.DiagnosenDataGrid1.Liste
            DatumChecker.CheckDate(Diagnose.Datum)
        Next

        Dim BisDatumString As String
        Dim VonDatumString As String
        VonDatumString = Format(DatumChecker.MinDatum, "d")
        BisDatumString = Format(DatumChecker.MaxDatum, "d")

        Dim Paragraph As New TextParagraph
        Paragraph.Alignment = ParagraphAlignments.Justified
        m_Result.Liste_Texte.Add(Paragraph)
        ' The comparison uses the short-date strings: if all dates fall on one day, the single-day
        ' wording is used; otherwise the "from … to …" wording is used.
        If VonDatumString = BisDatumString Then
            Paragraph.TextEintraege.Add(New TextEintrag("für die Behandlung am"))
            Paragraph.TextEintraege.Add(New TextEintrag(VonDatumString, TextFormats.Fett))
        Else
            Paragraph.TextEintraege.Add(New TextEintrag("für die Behandlung im Zeitraum vom"))
            Paragraph.TextEintraege.Add(New TextEintrag(VonDatumString, TextFormats.Fett))
            Paragraph.TextEintraege.Add(New TextEintrag("bis zum"))
            Paragraph.TextEintraege.Add(New TextEintrag(BisDatumString, TextFormats.Fett))
        End If

        Paragraph.TextEintraege.Add(New TextEintrag("stelle ich Ihnen einen Betrag in Höhe von"))
        Paragraph.TextEintraege.Add(New TextEintrag(Format(Me.m_Summe, "c"), TextFormats.Fett))
        Paragraph.TextEintraege.Add(New TextEintrag("in Rechnung. Im folgenden erhalten Sie eine detaillierte Auflistung der zugrunde liegenden Diagnosen und Leistungen."))

        Paragraph = New TextParagraph
        m_Result.Liste_Texte.Add(Paragraph)
        Paragraph.TextEintraege.Add(New TextEintrag("Diagnosen", TextFormats.Fett))
        m_Result.Liste_Texte.Add(Me.DiagnosenDataGrid1.ToTable())

        Paragraph = New TextParagraph
        m_Result.Liste_Texte.Add(Paragraph)
        Paragraph.TextEintraege.Add(New TextEintrag("Leistungen", TextFormats.Fett))

        ' The services table is built from the calculator and the postings table as well as the
        ' grid's own rows.
        m_Result.Liste_Texte.Add(Me.PkvLeistungsDataGrid1.ToTable(Me.m_Summenrechner, Me.PostenDataGridView1.PostenlisteDataTable))
      
        ' Stored negated: with m_Summe at 105.00, Geldbetrag is -105.00.
        Me.m_Result.Geldbetrag = Me.m_Summe * -1
        m_Result.Liste_Texte.Add(Me.KontenAuswahl1.ToRechnungsTextParagraph(Me.m_Summe, Me.RechungNummerTextBox.Text, Me.Spaetestdatum))
        m_Result.Liste_Texte.Add(Me.KontenAuswahl1.ToKontoTable())
    End Sub

    Private Sub ButtonDiagnosen_Bearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDiagnosen_Bearbeiten.Click
        Me.DiagnosenDataGrid1.Diagnosen_Bearbeiten()
    End Sub
    Private Sub ButtonLeistungen_Bearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLeistungen_Bearbeiten.Click
        Me.PkvLeistungsDataGrid1.Leistungen_Bearbeiten()
    End Sub
#End Region

#Region "DiagnosenDataGrid1"

    Private Sub DiagnosenDataGrid1_Zeilen_geaendert() Handles DiagnosenDataGrid1.Zeilen_geaendert
        If Me.m_Initialisierung Then
            Exit Sub
        End If
        Me.MakeOKCheck()
    End Sub

#End Region
#Region "PkvLeistungsDataGrid1"
    ''' <summary>
    ''' Only feeds the new services sum to the calculator; the displayed total is refreshed in
    ''' m_Summenrechner_Geaendert, not here.
    ''' </summary>
    Private Sub PkvLeistungsDataGrid1_Summe_geaendert() Handles PkvLeistungsDataGrid1.Summe_geaendert
        If Me.m_Initialisierung Then
            Exit Sub
        End If
        Me.m_Summenrechner.AusgangsBetrag = Me.PkvLeistungsDataGrid1.Summe
    End Sub

    Private Sub PkvLeistungsDataGrid1_Zeilen_geaendert() Handles PkvLeistungsDataGrid1.Zeilen_geaendert
        If Me.m_Initialisierung Then
            Exit Sub
        End If
        Me.MakeOKCheck()
    End Sub

#End Region

#Region "Summe"
    Private Sub m_Summenrechner_Geaendert() Handles m_Summenrechner.Geaendert
        If Me.m_Initialisierung Then
            Exit Sub
        End If
        Me.Summe_Berechnen()
    End Sub
    ''' <summary>
    ''' Postings change the total directly, without going through the calculator, and also recheck
    ''' the OK state.
    ''' </summary>
    Private Sub PostenDataGridView1_Summe_Geaendert() Handles PostenDataGridView1.Summe_Geaendert
        If Me.m_Initialisierung Then
            Exit Sub
        End If
        Me.Summe_Berechnen()
        Me.MakeOKCheck()
    End Sub

    ''' <summary>
    ''' Adds the calculator result to the postings sum: for example, Ergebnis 90.00 and postings of
    ''' 15.00 give m_Summe 105.00, shown with currency format "c".
    ''' </summary>
    Private Sub Summe_Berechnen()
        Me.m_Summe = Me.m_Summenrechner.Ergebnis + Me.PostenDataGridView1.Summe
        Me.RechnungsbetragTextBox.Text = Format(m_Summe, "c")
    End Sub
#End Region

End Class
