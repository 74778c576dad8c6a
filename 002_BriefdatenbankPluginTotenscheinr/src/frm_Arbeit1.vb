''' <summary>
''' Prices an invoice for examining a dead person and issuing the death certificate. The price is
''' item 100's base fee times a chosen factor, plus a travel fee, minus an optional 10 percent
''' deduction. DatenUebernahme fills the controls from saved XML and then computes the total. After
''' that, the change handlers recompute the amounts, rebuild the subject and enable or disable OK.
''' The OK click turns the inputs into letter paragraphs, an item table and account text in
''' m_Result, then serializes the same inputs back to XML in PersistText. Summe_Berechnen fills the
''' amount fields and WriteResultText reads them, while the inherited m_Initialisierung flag mutes
''' the handlers during loading.
''' </summary>
Public Class frm_Arbeit1
    Inherits Common.frm_Plugin_PrivatrechnungBase
    Implements Common.IPlugInForm

#Region "enums"
  
#End Region

#Region "member Variabalen"

    ''' <summary>
    ''' Base fee for item 100, which the factor multiplies.
    ''' </summary>
    Private m_TotenscheinEinfach As Decimal = 14.57D

    ''' <summary>
    ''' Final invoice amount, zwischensumme minus deduction, shown in RechnungsbetragTextBox and
    ''' written into the letter and table.
    ''' </summary>
    Private m_Summe As Decimal = 0.0

    ''' <summary>
    ''' Item 100 amount, base fee times the factor; it is not rounded here, only formatted as
    ''' currency when shown.
    ''' </summary>
    Private m_Betrag_Leichenschau As Decimal = 0.0
    ''' <summary>
    ''' Travel fee taken from the inherited m_Wegegeldeintrag when the sum is computed.
    ''' </summary>
    Private m_BetragWegegeld As Decimal = 0.0

    ''' <summary>
    ''' Item amount plus travel fee; the deduction is computed from this value.
    ''' </summary>
    Private m_Betrag_Zwischensumme As Decimal = 0.0
    ''' <summary>
    ''' Ten percent of the zwischensumme, rounded to cents, or zero when the deduction box is
    ''' unchecked.
    ''' </summary>
    Private m_Betrag_OstAbschlag As Decimal = 0

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Parameterless constructor; it loads no data, so the form stays empty until DatenUebernahme
    ''' is called.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Builds the form and immediately loads the passed data, so the handlers run with the flag
    ''' handling in DatenUebernahme.
    ''' </summary>
    Public Sub New(ByVal Daten As Common.PlugInUebergabeDaten)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        DatenUebernahme(Daten)
    End Sub
#End Region

#Region "Werte übernehmen"

    ''' <summary>
    ''' The order matters: the controls are filled while m_Initialisierung still mutes the change
    ''' handlers, so loading triggers no recalculation or subject rewrite.
    ''' </summary>
    Public Overrides Sub DatenUebernahme(ByVal Daten As Common.PlugInUebergabeDaten)
      
        MyBase.DatenUebernahme(Daten)
        ReadDataFromDataSetString(Daten)
         
        Me.Werte_OhneEventsLesen()

        MakeOKCheck()
        ' The flag is cleared before Summe_Berechnen, because that method does nothing while the
        ' flag is set.
        m_Initialisierung = False

        ' Computes the total once for the loaded values, since the muted handlers did not.
        Summe_Berechnen()

    End Sub

#End Region

#Region "Werte lesen"

    ''' <summary>
    ''' Adds nothing to the base behaviour; it is kept as the place for form-specific reading.
    ''' </summary>
    Public Overrides Sub Werte_OhneEventsLesen()
         
        MyBase.Werte_OhneEventsLesen()
    End Sub

#End Region

#Region "Ergebnis"

    ''' <summary>
    ''' Exposes the result object that ButtonOK_Click fills with letter content, amount and
    ''' persisted XML.
    ''' </summary>
    Public ReadOnly Property Result() As Common.PlugInResult
        Get
            Return m_Result
        End Get
    End Property

#End Region

#Region "OK Check"

    ''' <summary>
    ''' Returns False unless the base check passes, last name, first name and residence are
    ''' non-blank after trimming, and both date boxes report no error message.
    ''' </summary>
    Public Overrides Function CheckOK() As Boolean
        If MyBase.CheckOK Then

            If Me.NachnameAlphaNumericTextBox.Text.Trim = "" Then
                Return False
            End If

            If Me.VornameAlphaNumericTextBox.Text.Trim = "" Then
                Return False
            End If

            If Me.WohnhaftAlphaNumericTextBox.Text.Trim = "" Then
                Return False
            End If

            If Me.GeborenDateTextBox.ErrorMessage <> "" Then
                Return False
            End If

            If Me.VerstorbenDateTextBox.ErrorMessage <> "" Then
                Return False
            End If

            ' alles OK 
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Called after every relevant change so the OK button reflects the current validity.
    ''' </summary>
    Public Overrides Sub MakeOKCheck()
        Me.ButtonOK.Enabled = Me.CheckOK
    End Sub

#End Region

#Region "DatenZuString"

    ''' <summary>
    ''' Does nothing when XMLWert is empty, which leaves a new form at its designer defaults;
    ''' otherwise it reads the first row of the Einfach table.
    ''' </summary>
    Public Sub ReadDataFromDataSetString(ByVal Daten As Common.PlugInUebergabeDaten)

        If Daten.XMLWert <> "" Then
            Dim dataset As New BasisDataSet

            Dim myStringReader As New System.IO.StringReader(Daten.XMLWert)

            dataset.ReadXml(myStringReader)

            Dim row As BasisDataSet.EinfachRow = CType(dataset.Einfach.Rows(0), BasisDataSet.EinfachRow)

            Me.RechungNummerTextBox.Text = row.RechnungsNummer
            Me.BriefdatumDateTextBox.Text = row.Briefdatum
            Me.BetreffTextBox.Text = row.Betreff
            Me.NachnameAlphaNumericTextBox.Text = row.Nachname
            Me.VornameAlphaNumericTextBox.Text = row.Vorname
            Me.WohnhaftAlphaNumericTextBox.Text = row.wohnhaft
            Me.weiblichCheckBox.Checked = row.weiblich
            Me.GeborenDateTextBox.Text = row.geboren
            Me.VerstorbenDateTextBox.Text = row.verstorben

            ' The travel-fee entry is matched by comparing each item's ToString with the stored
            ' text; when nothing matches, the current selection stays unchanged.
            For Each obj As Object In Me.ComboBoxWegegeld.Items
                If obj.ToString = row.WegegeldText Then
                    Me.ComboBoxWegegeld.SelectedItem = obj
                    Exit For
                End If
            Next

            ' The factor is restored as plain text; the box takes only its list's factors, so a
            ' saved text that is not in the list leaves the selection unchanged.
            Me.ComboBoxFaktor.Text = row.MaxFaktorText
            Me.CheckBoxMinusZehnProzent.Checked = row.MinusZehnProzent
            Me.ComboBoxFrist.Text = row.Frist
            ' The account is restored by the name that WriteDataToDataSetString stored.
            Me.KontenAuswahl1.Konto_Von_Aussen_Einstellen(row.Konto)

        End If

    End Sub


    ''' <summary>
    ''' Mirrors ReadDataFromDataSetString field by field, so a field added to one must be added to
    ''' the other to survive a save and reload.
    ''' </summary>
    Public Sub WriteDataToDataSetString()
        Dim dataset As New BasisDataSet

        Dim row As BasisDataSet.EinfachRow = CType(dataset.Einfach.NewRow, BasisDataSet.EinfachRow)

        row.RechnungsNummer = Me.RechungNummerTextBox.Text
        row.Briefdatum = Me.BriefdatumDateTextBox.Text
        row.Betreff = Me.BetreffTextBox.Text
        row.Nachname = Me.NachnameAlphaNumericTextBox.Text
        row.Vorname = Me.VornameAlphaNumericTextBox.Text
        row.wohnhaft = Me.WohnhaftAlphaNumericTextBox.Text
        row.weiblich = Me.weiblichCheckBox.Checked
        row.geboren = Me.GeborenDateTextBox.Text
        row.verstorben = Me.VerstorbenDateTextBox.Text
        row.WegegeldText = Me.ComboBoxWegegeld.Text
        row.MaxFaktorText = Me.ComboBoxFaktor.Text
        row.MinusZehnProzent = Me.CheckBoxMinusZehnProzent.Checked

        row.Frist = Me.ComboBoxFrist.Text
        ' Stores the account by name, which the reader hands back to Konto_Von_Aussen_Einstellen.
        row.Konto = Me.KontenAuswahl1.AktuellesKonto.Name

        ' Add Row to DataSet

        dataset.Einfach.Rows.Add(row)

        ' DatensetString 
        Dim SBuilder As New System.Text.StringBuilder

        ' The writer appends into SBuilder, so after WriteXml the builder holds the whole XML
        ' document.
        Dim myStringwr As New System.IO.StringWriter(SBuilder)

        ' write to  string

        dataset.WriteXml(myStringwr)

        ' get Text

        m_Result.PersistText = SBuilder.ToString

    End Sub

#End Region

#Region "Summe Berechnen"

    ''' <summary>
    ''' This handler and the combo box handlers below do nothing while m_Initialisierung is set,
    ''' which keeps loading from triggering recalculation.
    ''' </summary>
    Private Sub CheckBoxMinusZehnProzent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMinusZehnProzent.CheckedChanged
        If m_Initialisierung Then

        Else
            Summe_Berechnen()
        End If

    End Sub

    Private Sub ComboBoxFaktor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFaktor.SelectedIndexChanged
        If m_Initialisierung Then

        Else
            Summe_Berechnen()
            ' Only the factor change also re-runs the OK check; the other two amount handlers just
            ' recompute.
            MakeOKCheck()
        End If
    End Sub

    Private Sub ComboBoxWegegeld_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxWegegeld.SelectedIndexChanged
        If m_Initialisierung Then

        Else
            Summe_Berechnen()

        End If
    End Sub

    ''' <summary>
    ''' The amounts are zeroed first so that a muted call leaves zero values rather than stale ones.
    ''' </summary>
    Private Sub Summe_Berechnen()

        m_Summe = 0.0
        m_Betrag_Leichenschau = 0.0
        m_BetragWegegeld = 0.0

        m_Betrag_OstAbschlag = 0.0


        If m_Initialisierung Then

        Else
            '----------------------------------------------------------------------------------------------------------
            m_Betrag_Leichenschau = m_TotenscheinEinfach * CDec(Me.ComboBoxFaktor.Text)

            ' The travel fee comes from the inherited m_Wegegeldeintrag rather than from reading
            ' the combo box text here.
            m_BetragWegegeld = m_Wegegeldeintrag.Summe

            m_Betrag_Zwischensumme = m_Betrag_Leichenschau + m_BetragWegegeld

            '----------------------------------------------------------------------------------------------------------
            If Me.CheckBoxMinusZehnProzent.Checked Then
                ' Example: a factor of 2.3 gives 14.57 × 2.3 = 33.511; with a travel fee of 3.58
                ' the zwischensumme is 37.091 and the deduction is 3.7091, which rounds to 3.71,
                ' giving a total of 33.381.
                m_Betrag_OstAbschlag = m_Betrag_Zwischensumme / 10
                ' Math.Round with two digits uses banker's rounding by default, so a midpoint such
                ' as 1.245 becomes 1.24.
                m_Betrag_OstAbschlag = Math.Round(m_Betrag_OstAbschlag, 2)

            End If
            '----------------------------------------------------------------------------------------------------------


            m_Summe = m_Betrag_Zwischensumme - m_Betrag_OstAbschlag

            ' Formats with the current culture's currency format, which also rounds the display to
            ' that format's decimals.
            Me.RechnungsbetragTextBox.Text = m_Summe.ToString("c")
        End If
    End Sub

#End Region

#Region "Ergebnis erzeugen"

    ''' <summary>
    ''' Saves the account choice first, then builds the letter content from the amounts of the last
    ''' Summe_Berechnen, then persists the inputs.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.KontenAuswahl1.Speichern()

        WriteResultText()

        WriteDataToDataSetString()
    End Sub

    ''' <summary>
    ''' Appends to m_Result.Liste_Texte in this order: intro paragraph, "Leistungen" heading, item
    ''' table, payment paragraph and account table.
    ''' </summary>
    Private Sub WriteResultText()
        m_Result.Datum = BriefdatumDateTextBox.Text
        m_Result.BetreffText = Me.BetreffTextBox.Text.Trim

        m_Result.RechnungsNummer = Me.RechungNummerTextBox.Text.Trim

        Dim TextPara As Common.TextParagraph
        Dim TextPara_Kopf As Common.TextParagraph


        ' Ergliederung Text
        TextPara_Kopf = New Common.TextParagraph
        TextPara_Kopf.Alignment = Common.ParagraphAlignments.Justify


        ' was ergebenden Zusammengesetzten Anrede Als erste Textzeile
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag("für die Leichenschau und Ausstellung des Totenscheins für"))
        ' The salutation word is chosen only by the female checkbox.
        If weiblichCheckBox.Checked Then
            TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag("Frau"))
        Else
            TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag("Herrn"))
        End If

        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(Me.NachnameAlphaNumericTextBox.Text.Trim, Common.TextFormats.Standard_Fett))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(","))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(Me.VornameAlphaNumericTextBox.Text.Trim, Common.TextFormats.Standard_Fett))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(", geboren am"))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(Me.GeborenDateTextBox.Text, Common.TextFormats.Standard_Fett))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(", verstorben am"))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(Me.VerstorbenDateTextBox.Text, Common.TextFormats.Standard_Fett))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(", zuletzt wohnhaft"))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(Me.WohnhaftAlphaNumericTextBox.Text.Trim, Common.TextFormats.Standard_Fett))

        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag("stelle ich Ihnen einen Betrag in Höhe von"))
        ' Uses m_Summe as last computed, so the letter and the on-screen total agree.
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag(Format(m_Summe, "c"), Common.TextFormats.Standard_Fett))
        TextPara_Kopf.TextEintraege.Add(New Common.TextEintrag("in Rechnung. Im folgenden erhalten Sie eine Auflistung mit Details zu den abgerechneten Leistungen."))

        ' kopf einfügen
        m_Result.Liste_Texte.Add(TextPara_Kopf)

        ' Texter ergbnis
        TextPara = New Common.TextParagraph
        m_Result.Liste_Texte.Add(TextPara)

        TextPara.TextEintraege.Add(New Common.TextEintrag("Leistungen", Common.TextFormats.Standard_Fett))

        Dim ZifferwerkTable As Common.Table

        If Me.CheckBoxMinusZehnProzent.Checked Then
            ' Six rows hold header, item 100, travel fee, zwischensumme, deduction and total;
            ' without the deduction only header, item, travel fee and total remain.
            ZifferwerkTable = New Common.Table(6, 5)

        Else
            ZifferwerkTable = New Common.Table(4, 5)
        End If


        ZifferwerkTable.Cells(0, 0).TextEintraege.Add(New Common.TextEintrag("Datum"))
        ZifferwerkTable.Cells(0, 1).TextEintraege.Add(New Common.TextEintrag("Ziffer"))
        ZifferwerkTable.Cells(0, 2).TextEintraege.Add(New Common.TextEintrag("Text"))
        ZifferwerkTable.Cells(0, 3).TextEintraege.Add(New Common.TextEintrag("Faktor"))
        ZifferwerkTable.Cells(0, 4).TextEintraege.Add(New Common.TextEintrag("Betrag"))

        ZifferwerkTable.SetHorizontalLine(0, True, Common.TableCellBorderStyles.Thin)

        ' CDate parses the letter date text and "d" prints it as the culture's short date, so the
        ' item row is dated by the letter date.
        ZifferwerkTable.Cells(1, 0).TextEintraege.Add(New Common.TextEintrag(Format(CDate(BriefdatumDateTextBox.Text), "d")))
        ZifferwerkTable.Cells(1, 1).TextEintraege.Add(New Common.TextEintrag("100"))
        ZifferwerkTable.Cells(1, 2).TextEintraege.Add(New Common.TextEintrag("Untersuchung eines Toten - einschließlich Feststellung des Todes und Ausstellung des Leichenschauscheines"))
        ZifferwerkTable.Cells(1, 3).TextEintraege.Add(New Common.TextEintrag(Me.ComboBoxFaktor.Text.Trim))


        ZifferwerkTable.Cells(1, 4).TextEintraege.Add(New Common.TextEintrag(Format(m_Betrag_Leichenschau, "c")))

        ZifferwerkTable.Cells(2, 1).TextEintraege.Add(New Common.TextEintrag("-"))

        ZifferwerkTable.Cells(2, 2).TextEintraege.Add(New Common.TextEintrag("Wegegeld " & Me.ComboBoxWegegeld.Text))
        ZifferwerkTable.Cells(2, 3).TextEintraege.Add(New Common.TextEintrag("-"))
        ZifferwerkTable.Cells(2, 4).TextEintraege.Add(New Common.TextEintrag(Format(m_BetragWegegeld, "c")))
        ZifferwerkTable.SetHorizontalLine(2, True, Common.TableCellBorderStyles.Thin)

        '----------------------------------------------------------------------------------------------------------

        Dim ZeileGesamt As Integer = 3

        If Me.CheckBoxMinusZehnProzent.Checked Then
            ZifferwerkTable.Cells(3, 0).TextEintraege.Add(New Common.TextEintrag("Zwischensumme", Common.TextFormats.Standard_Fett))

            ZifferwerkTable.Cells(3, 4).TextEintraege.Add(New Common.TextEintrag(Format(m_Betrag_Zwischensumme, "c"), Common.TextFormats.Standard_Fett))

            ZifferwerkTable.Cells(4, 0).TextEintraege.Add(New Common.TextEintrag("10% Ostabschlag"))

            ZifferwerkTable.Cells(4, 4).TextEintraege.Add(New Common.TextEintrag("-" & Format(m_Betrag_OstAbschlag, "c")))

            ZifferwerkTable.SetHorizontalLine(4, True, Common.TableCellBorderStyles.Thin)

            ' The total moves from row 3 to row 5 when the zwischensumme and deduction rows are
            ' inserted.
            ZeileGesamt = 5

        End If

        ZifferwerkTable.Cells(ZeileGesamt, 0).TextEintraege.Add(New Common.TextEintrag("Gesamt", Common.TextFormats.Standard_Fett))
        ZifferwerkTable.Cells(ZeileGesamt, 4).TextEintraege.Add(New Common.TextEintrag(Format(m_Summe, "c"), Common.TextFormats.Standard_Fett))
        ZifferwerkTable.Cells(ZeileGesamt, 4).Borders.BottomBorder = Common.TableCellBorderStyles.Solid

        ' Right-aligns and top-aligns column 4 in every row, the header included, so the amounts
        ' line up.
        For i As Integer = 0 To ZifferwerkTable.NumRows - 1
            ZifferwerkTable.Cells(i, 4).Paragraph.Alignment = Common.ParagraphAlignments.Right
            ZifferwerkTable.Cells(i, 4).VerticalAlignment = Common.TableCellVerticalAlignments.Top
  
        Next

        'Table Hinzufügen
        m_Result.Liste_Texte.Add(ZifferwerkTable)

        ' Gesamtsumme 
        m_Result.Geldbetrag = m_Summe * -1

        ' Adds the payment paragraph built by KontenAuswahl1 from the total, the invoice number
        ' and Spaetestdatum, followed by its account table.
        Me.m_Result.Liste_Texte.Add(KontenAuswahl1.ToRechnungsTextParagraph(m_Summe, Me.RechungNummerTextBox.Text, Spaetestdatum))

        m_Result.Liste_Texte.Add(Me.KontenAuswahl1.ToKontoTable)

    End Sub

#End Region

#Region "Betreff  Ermitteln"

    ''' <summary>
    ''' Name changes rebuild the subject and re-run the OK check, except during loading.
    ''' </summary>
    Private Sub AlphaNumericTextBoxNachname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NachnameAlphaNumericTextBox.TextChanged
        If m_Initialisierung Then

        Else
            Betreff_Ermitteln()
            MakeOKCheck()

        End If
    End Sub

    Private Sub VornameAlphaNumericTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VornameAlphaNumericTextBox.TextChanged
        If m_Initialisierung Then

        Else
            Betreff_Ermitteln()
            MakeOKCheck()
        End If
    End Sub

    ''' <summary>
    ''' Overwrites any manual subject text whenever either name changes.
    ''' </summary>
    Private Sub Betreff_Ermitteln()
        BetreffTextBox.Text = "Rechnung zur Leichenschau für " & Me.NachnameAlphaNumericTextBox.Text.Trim & ", " & Me.VornameAlphaNumericTextBox.Text.Trim
    End Sub

#End Region

#Region "Check Ok Events"
    ''' <summary>
    ''' These handlers re-run the OK check without testing m_Initialisierung; the check only toggles
    ''' the button.
    ''' </summary>
    Private Sub WohnhaftAlphaNumericTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WohnhaftAlphaNumericTextBox.TextChanged
        MakeOKCheck()
    End Sub

    Private Sub GeborenDateTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeborenDateTextBox.TextChanged
        MakeOKCheck()
    End Sub

    Private Sub VerstorbenDateTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerstorbenDateTextBox.TextChanged
        MakeOKCheck()
    End Sub
#End Region

End Class
