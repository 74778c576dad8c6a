' Provides the receipt input form. It restores the date, the subject and the item rows from XML
' saved earlier, keeps the total display and the OK button in step with the item grid, and on OK
' builds the letter text and writes the entries back to XML in the result. The m_Initialisierung
' flag blocks the grid's sum events until DatenUebernahme has finished loading.
Imports Briefdatenbank.Plugin.Common
Imports System.Text
Imports System.IO


Public Class frm_Arbeit
    Implements Briefdatenbank.Plugin.Common.IPlugInForm

#Region " Methoden "
    Public Sub New()
        ' Aufruf für Windows Form Designer benötigt '
        InitializeComponent()
    End Sub

    Public Sub New(ByVal Daten As PlugInUebergabeDaten)
        ' Aufruf für Windows Form Designer benötigt '
        InitializeComponent()
        DatenUebernahme(Daten)
    End Sub

    Public Overrides Sub DatenUebernahme(ByVal Daten As PlugInUebergabeDaten)
        MyBase.DatenUebernahme(Daten)
        ReadDataFromDataSetString(Daten)
        Werte_OhneEventsLesen()
        MakeOKCheck()
        m_Initialisierung = False
        Summe_Berechnen()
    End Sub

    Public Overrides Sub Werte_OhneEventsLesen()
        MyBase.Werte_OhneEventsLesen()
    End Sub

    Public ReadOnly Property Result() As Briefdatenbank.Plugin.Common.PlugInResult Implements Briefdatenbank.Plugin.Common.IPlugInForm.Result
        Get
            Result = m_Result
        End Get
    End Property

    ''' <summary>
    ''' Any nonzero total passes, including a negative one such as -5; a total of exactly 0 keeps OK
    ''' disabled.
    ''' </summary>
    Public Overrides Function CheckOK() As Boolean
        If MyBase.CheckOK Then
            If PostenDataGridView1.Summe <> 0 Then
                Return True
            End If
        End If
        Return False
    End Function

    Public Overrides Sub MakeOKCheck()
        Me.ButtonOK.Enabled = Me.CheckOK
    End Sub

    Public Sub ReadDataFromDataSetString(ByVal Daten As PlugInUebergabeDaten)
        ' An empty string means a new receipt, so nothing is restored.
        If Daten.XMLWert <> "" Then
            Dim DS As New BasisDataSet
            Dim DSReader As New StringReader(Daten.XMLWert)
            DS.ReadXml(DSReader)
            ' Only the first Einfach row is read; the XML must hold at least one.
            Dim DSData As BasisDataSet.EinfachRow = CType(DS.Einfach.Rows(0), BasisDataSet.EinfachRow)
            Me.BriefdatumDateTextBox.Text = DSData.Briefdatum
            Me.BetreffTextBox.Text = DSData.Betreff

            Dim PosRow As Briefdatenbank.Plugin.Common.PostenDataset.PostenlisteRow
            Dim PosTable As Briefdatenbank.Plugin.Common.PostenDataset.PostenlisteDataTable = Me.PostenDataGridView1.PostenlisteDataTable
            PosRow = Nothing
            ' Saved rows are appended after any rows the grid already holds.
            For Each BRow As BasisDataSet.PostenRow In DS.Posten.Rows
                PosRow = PosTable.NewRow
                PosRow.Betrag = BRow.Betrag
                PosRow.Posten = BRow.Posten
                PosTable.Rows.Add(PosRow)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ReadDataFromDataSetString: one Einfach row plus one Posten row for each grid row, so
    ''' the text stored in PersistText can be read back in the same layout.
    ''' </summary>
    Public Sub WriteDataToDataSetString()
        ' Datensatzfür  String erstellen
        Dim DS As New BasisDataSet
        Dim DSData As BasisDataSet.EinfachRow = CType(DS.Einfach.NewRow, BasisDataSet.EinfachRow)
        ' CDate throws if the text box does not hold a valid date.
        DSData.Briefdatum = CDate(Me.BriefdatumDateTextBox.Text)
        DSData.Betreff = Me.BetreffTextBox.Text
        DS.Einfach.Rows.Add(DSData)
        Dim DSPosten As BasisDataSet.PostenRow = Nothing
        Dim PosTable As Briefdatenbank.Plugin.Common.PostenDataset.PostenlisteDataTable = Me.PostenDataGridView1.PostenlisteDataTable
        For Each PosRow As Briefdatenbank.Plugin.Common.PostenDataset.PostenlisteRow In PosTable
            DSPosten = CType(DS.Posten.NewRow, BasisDataSet.PostenRow)
            DSPosten.Betrag = PosRow.Betrag
            DSPosten.Posten = PosRow.Posten
            DS.Posten.Rows.Add(DSPosten)
        Next
        ' Jetzt in String wandeln '
        Dim StringBuilder As New StringBuilder
        Dim Writer As New StringWriter(StringBuilder)
        DS.WriteXml(Writer)
        m_Result.PersistText = StringBuilder.ToString
    End Sub

    Private Sub PostenDataGridView1_Summe_Geaendert() Handles PostenDataGridView1.Summe_Geaendert
        If m_Initialisierung Then Return
        Summe_Berechnen()
        MakeOKCheck()
    End Sub

    Private Sub Summe_Berechnen()
        If m_Initialisierung Then Return
        ' The "c" format uses the current culture, e.g. 12.5 becomes "12,50 €" under German
        ' settings.
        Me.RechnungsbetragTextBox.Text = Me.PostenDataGridView1.Summe.ToString("c")
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Both steps parse the date text, so an invalid date stops before any result is written.
        WriteResultText()
        WriteDataToDataSetString()
    End Sub
    ''' <summary>
    ''' Builds the letter body: a justified sentence with the total in bold, then a justified bold
    ''' heading, then the item table.
    ''' </summary>
    Private Sub WriteResultText()
        ' Ergebnisse speichern
        m_Result.Datum = CDate(Me.BriefdatumDateTextBox.Text)
        m_Result.BetreffText = Me.BetreffTextBox.Text.Trim

        ' Eigentlicher Briefteil '
        Dim Paragraph As New TextParagraph
        Paragraph.Alignment = ParagraphAlignments.Justified
        Paragraph.TextEintraege.Add(New TextEintrag("hiermit wird bestätigt, daß ich am heutigen Tage von Ihnen"))
        Paragraph.TextEintraege.Add(New TextEintrag(Format(PostenDataGridView1.Summe, "c"), TextFormats.bold))
        Paragraph.TextEintraege.Add(New TextEintrag("erhalten habe."))
        ' Each call appends to Liste_Texte and does not clear what is already there.
        m_Result.Liste_Texte.Add(Paragraph)
        Paragraph = New TextParagraph
        Paragraph.Alignment = ParagraphAlignments.Justified
        m_Result.Liste_Texte.Add(Paragraph)
        Paragraph.TextEintraege.Add(New TextEintrag("Auflistung der einzelnen Rechnungsposten", TextFormats.bold))

        m_Result.Liste_Texte.Add(PostenDataGridView1.ToTable(0D))
    End Sub
#End Region

End Class
