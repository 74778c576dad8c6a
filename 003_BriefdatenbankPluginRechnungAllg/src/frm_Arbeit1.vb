''' <summary>
''' Shows an invoice form that is filled from the XML passed in by the plug-in host and writes its
''' result back on OK. DatenUebernahme loads the fields and the item rows from that XML, then clears
''' m_Initialisierung. After that, edits to the VAT box, the VAT rate or the item grid update the
''' VAT rate field, the gross total and the OK button. On OK, the chosen account is saved, m_Result
''' is filled with the letter paragraphs, amount and date, and the form state is serialized into
''' PersistText in the same XML shape that ReadDataFromDataSetString reads.
''' </summary>
Public Class frm_Arbeit1
    Inherits Common.frm_Plugin_RechnungBase
    Implements Common.IPlugInForm

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Public Sub New(ByVal Daten As Common.PlugInUebergabeDaten)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        DatenUebernahme(Daten)

    End Sub

    ''' <summary>
    ''' Order matters here. Fields are loaded while m_Initialisierung is still set, so their change
    ''' handlers return at once. The flag is cleared before Summe_Berechnen, which would otherwise
    ''' reset the total to 0 and leave the amount box unchanged.
    ''' </summary>
    Overrides Sub DatenUebernahme(ByVal Daten As Common.PlugInUebergabeDaten)
        MyBase.DatenUebernahme(Daten)

        ReadDataFromDataSetString(Daten)

        Werte_OhneEventsLesen()

        MakeOKCheck()
        m_Initialisierung = False
        Summe_Berechnen()

    End Sub

    Public Overrides Sub Werte_OhneEventsLesen()
        MyBase.Werte_OhneEventsLesen()
        Dim copy As String
        ' Setting a different text and then the original makes the box see a real change, so its
        ' validation runs on the loaded rate before ErrorMessage is checked.
        copy = MWStAlphaNumericTextBox.Text
        MWStAlphaNumericTextBox.Text = "y"
        MWStAlphaNumericTextBox.Text = copy
        ' Its Changed handler returns while loading, so the stored rate is read here.
        If MehrwertsteuerCheckBox.Checked AndAlso MWStAlphaNumericTextBox.ErrorMessage = "" Then m_Mehrwertsteuersatz = CDec(copy)
    End Sub

    Public Shadows ReadOnly Property Result() As Common.PlugInResult
        Get
            Return m_Result
        End Get
    End Property

#Region "PlugIn_Funktionen"

    ''' <summary>
    ''' Accepts a negative item total as well as a positive one, since only zero is rejected. An
    ''' invalid rate blocks OK only while the VAT box is ticked.
    ''' </summary>
    Public Overrides Function CheckOK() As Boolean
        If MyBase.CheckOK Then
            If PostenDataGridView1.Summe <> 0 Then
                If MehrwertsteuerCheckBox.Checked Then
                    If MWStAlphaNumericTextBox.ErrorMessage = "" Then
                        Return True
                    End If
                Else
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    Overrides Sub MakeOKCheck()
        ButtonOK.Enabled = CheckOK()
    End Sub

#End Region

#Region "Table Serialisierung"
    Public Sub ReadDataFromDataSetString(ByVal Daten As Common.PlugInUebergabeDaten)
        ' An empty string leaves every control as it is. Otherwise the XML must hold at least one
        ' Einfach row, and only the first is used.
        If Daten.XMLWert <> "" Then
            Dim ds As New BasisDataSet
            Dim sr As New System.IO.StringReader(Daten.XMLWert)
            Dim XmlEinstellungen As New System.Xml.XmlReaderSettings
            ' DTDs are prohibited and there is no resolver, so the XML cannot pull in external
            ' entities.
            XmlEinstellungen.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            XmlEinstellungen.XmlResolver = Nothing
            ds.ReadXml(System.Xml.XmlReader.Create(sr, XmlEinstellungen))

            Dim row As BasisDataSet.EinfachRow
            row = ds.Einfach.Rows(0)

            RechungNummerTextBox.Text = row.RechnungsNummer
            BriefdatumDateTextBox.Text = row.Briefdatum
            BetreffTextBox.Text = row.Betreff
            MehrwertsteuerCheckBox.Checked = row.MWSTErforderlich
            MWStAlphaNumericTextBox.Text = row.MWST
            ComboBoxFrist.Text = row.Frist
            KontenAuswahl1.Konto_Von_Aussen_Einstellen(row.Konto)

            Dim PostenTable As Briefdatenbank.Plugin.Common.PostenDataset.PostenlisteDataTable = PostenDataGridView1.PostenlisteDataTable
            Dim PostenRow As Common.PostenDataset.PostenlisteRow = Nothing
            ' Rows are appended to the grid's table, so items already in it stay.
            For Each Zeile As BasisDataSet.PostenRow In ds.Posten.Rows
                PostenRow = PostenTable.NewRow
                PostenRow.Betrag = Zeile.Betrag
                PostenRow.Posten = Zeile.Posten
                PostenTable.Rows.Add(PostenRow)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Produces one Einfach row plus one Posten row per grid row, matching what
    ''' ReadDataFromDataSetString expects.
    ''' </summary>
    Public Sub WriteDataToDataSetString()
        Dim DS As New BasisDataSet
        Dim row As BasisDataSet.EinfachRow
        row = DS.Einfach.NewRow

        row.RechnungsNummer = RechungNummerTextBox.Text
        row.Briefdatum = BriefdatumDateTextBox.Text
        row.Betreff = BetreffTextBox.Text
        row.MWSTErforderlich = MehrwertsteuerCheckBox.Checked
        row.MWST = MWStAlphaNumericTextBox.Text
        row.Frist = ComboBoxFrist.Text
        row.Konto = KontenAuswahl1.AktuellesKonto.Name
        DS.Einfach.Rows.Add(row)

        Dim PostenRow As BasisDataSet.PostenRow = Nothing
        Dim PostenTable As Briefdatenbank.Plugin.Common.PostenDataset.PostenlisteDataTable = PostenDataGridView1.PostenlisteDataTable
        For Each Zeile As Common.PostenDataset.PostenlisteRow In PostenTable
            PostenRow = DS.Posten.NewRow
            PostenRow.Betrag = Zeile.Betrag
            PostenRow.Posten = Zeile.Posten
            DS.Posten.Rows.Add(PostenRow)
        Next

        Dim SB As New System.Text.StringBuilder
        Dim sw As New System.IO.StringWriter(SB)
        DS.WriteXml(sw)
        Me.m_Result.PersistText = SB.ToString

    End Sub

#End Region

#Region "Rechnung_Funktionen"

    ''' <summary>
    ''' m_Summe is the gross total shown in the amount box. m_Mehrwertsteuersatz is a percentage
    ''' that stays 0 whenever VAT is off or the rate is invalid.
    ''' </summary>
    Dim m_Summe As Decimal = 0.0D
    Dim m_Mehrwertsteuersatz As Decimal = 0.0D

    Private Sub CheckBoxMehrwertsteuer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MehrwertsteuerCheckBox.CheckedChanged
        ' Events raised while the form is loading are ignored. The rate counts only while the
        ' box is ticked, so it is taken anew from the rate box.
        If m_Initialisierung Then Exit Sub
        AlphaNumericTextBoxMWSt_Changed(MWStAlphaNumericTextBox, 0, MWStAlphaNumericTextBox.ErrorMessage, MWStAlphaNumericTextBox.Text)
    End Sub

    Private Sub AlphaNumericTextBoxMWSt_Changed(ByVal Sender As Common.ValidatedControls.IValidatedControl, ByVal ErrorControlIndex As Integer, ByVal ErrorMessage As String, ByVal ValidatedValue As String) Handles MWStAlphaNumericTextBox.Changed

        If m_Initialisierung Then Exit Sub

        ' A zero rate makes Summe_Berechnen add no VAT.
        If MehrwertsteuerCheckBox.Checked Then
            If ErrorMessage = "" Then
                m_Mehrwertsteuersatz = CDec(ValidatedValue)
            Else
                m_Mehrwertsteuersatz = 0.0D
            End If
        Else
            m_Mehrwertsteuersatz = 0.0D
        End If

        Summe_Berechnen()
        MakeOKCheck()

    End Sub

    Private Sub PostenDataGridView1_Summe_Geaendert() Handles PostenDataGridView1.Summe_Geaendert
        If m_Initialisierung Then Exit Sub
        Summe_Berechnen()
        MakeOKCheck()
    End Sub

    ''' <summary>
    ''' The total is reset first, so it reads 0 while loading. For example, items summing to 200 at
    ''' a rate of 19 give 200 / 100 * 19 = 38 VAT and a total of 238, shown as currency in the
    ''' current culture.
    ''' </summary>
    Private Sub Summe_Berechnen()
        m_Summe = 0
        If m_Initialisierung Then Exit Sub

        Dim Betrag As Decimal
        Dim Mehrwertsteuer As Decimal
        Betrag = PostenDataGridView1.Summe
        Mehrwertsteuer = 0
        If m_Mehrwertsteuersatz <> 0 Then
            Mehrwertsteuer = Betrag / 100 * m_Mehrwertsteuersatz
        End If

        m_Summe = Betrag + Mehrwertsteuer
        RechnungsbetragTextBox.Text = m_Summe.ToString("c")

    End Sub

    ''' <summary>
    ''' The account is saved before its data goes into the result text, and PersistText is written
    ''' last.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        KontenAuswahl1.Speichern()
        WriteResultText()
        WriteDataToDataSetString()
    End Sub

    Private Sub WriteResultText()
        ' CDate throws if the date box text is not a valid date.
        m_Result.Datum = CDate(BriefdatumDateTextBox.Text)
        m_Result.BetreffText = BetreffTextBox.Text.Trim
        m_Result.RechnungsNummer = RechungNummerTextBox.Text.Trim
        Dim Paragraph As New Common.TextParagraph
        Paragraph.Alignment = Common.ParagraphAlignments.absatzblock
        Paragraph.TextEintraege.Add(New Common.TextEintrag("die folgenden erbrachten Leistungen stelle ich Ihnen heute in Rechnung:"))
        Me.m_Result.Liste_Texte.Add(Paragraph)

        Me.m_Result.Liste_Texte.Add(PostenDataGridView1.ToTable(m_Mehrwertsteuersatz))
        ' The amount is stored negated, so a total of 238 becomes -238.
        m_Result.Geldbetrag = m_Summe * -1D
        m_Result.Liste_Texte.Add(KontenAuswahl1.ToRechnungsTextParagraph(m_Summe, RechungNummerTextBox.Text, Spaetestdatum))
        m_Result.Liste_Texte.Add(KontenAuswahl1.ToKontoTable)
    End Sub

#End Region

    Private Sub ButtonOK_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOK.Click

    End Sub

End Class
