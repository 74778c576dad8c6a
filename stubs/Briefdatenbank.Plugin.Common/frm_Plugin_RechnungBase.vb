' Stand-in for the host program's plug-in library: the dialog that the invoice plug-ins inherit.

''' <summary>
''' The invoice number beside the date, the plug-in's content in PanelContent, and in
''' PanelAbRechnung the total, the payment period and the bank account.
''' </summary>
Public Class frm_Plugin_RechnungBase
    Inherits frm_Plugin_Base

    Public WithEvents LabelRechnungsnummer As New Label
    Public WithEvents RechungNummerTextBox As New TextBox
    Public WithEvents PanelContent As New Panel
    Public WithEvents PanelAbRechnung As New Panel
    Public WithEvents PanelKonto As New Panel
    Public WithEvents KontenAuswahl1 As New KontenAuswahl
    Public WithEvents PanelSumme As New Panel
    Public WithEvents LabelFrist As New Label
    Public WithEvents ComboBoxFrist As New ComboBox
    Public WithEvents LabelRechnungsbetrag As New Label
    Public WithEvents RechnungsbetragTextBox As New TextBox
    Public WithEvents ButtonKonten_Bearbeiten As New Button

    Public Sub New()
        SuspendLayout()
        LabelRechnungsnummer.Text = "Rechnungsnummer"
        LabelRechnungsnummer.AutoSize = True
        LabelRechnungsnummer.Location = New Point(9, 6)
        RechungNummerTextBox.Location = New Point(120, 3)
        RechungNummerTextBox.Size = New Size(120, 20)
        PanelBriefdatum.Controls.Add(LabelRechnungsnummer)
        PanelBriefdatum.Controls.Add(RechungNummerTextBox)

        PanelContent.Dock = DockStyle.Fill
        PanelContent.Size = New Size(506, 200)
        PanelAbRechnung.Dock = DockStyle.Bottom
        PanelAbRechnung.Size = New Size(506, 142)
        PanelKonto.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        PanelKonto.Location = New Point(6, 35)
        PanelKonto.Size = New Size(494, 75)
        KontenAuswahl1.Dock = DockStyle.Fill
        PanelKonto.Controls.Add(KontenAuswahl1)

        PanelSumme.Dock = DockStyle.Bottom
        PanelSumme.Size = New Size(506, 28)
        LabelFrist.Text = "Zahlungsfrist (Tage)"
        LabelFrist.AutoSize = True
        LabelFrist.Location = New Point(6, 6)
        ComboBoxFrist.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxFrist.Items.AddRange(New Object() {"7", "14", "30"})
        ComboBoxFrist.SelectedItem = "14"
        ComboBoxFrist.Location = New Point(120, 3)
        ComboBoxFrist.Size = New Size(60, 21)
        LabelRechnungsbetrag.Text = "Rechnungsbetrag"
        LabelRechnungsbetrag.AutoSize = True
        LinksDavor(LabelRechnungsbetrag, RechnungsbetragTextBox)
        RechnungsbetragTextBox.ReadOnly = True
        RechnungsbetragTextBox.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        RechnungsbetragTextBox.Location = New Point(412, 3)
        RechnungsbetragTextBox.Size = New Size(85, 20)
        PanelSumme.Controls.AddRange(New Control() {LabelFrist, ComboBoxFrist, LabelRechnungsbetrag, RechnungsbetragTextBox})
        PanelAbRechnung.Controls.Add(PanelKonto)
        PanelAbRechnung.Controls.Add(PanelSumme)
        PanelBottom.Controls.Add(PanelContent)
        PanelBottom.Controls.Add(PanelAbRechnung)

        ButtonKonten_Bearbeiten.Text = "Konten bearbeiten"
        ButtonKonten_Bearbeiten.Location = New Point(6, 5)
        ButtonKonten_Bearbeiten.Size = New Size(125, 23)
        PanelButtons.Controls.Add(ButtonKonten_Bearbeiten)
        ResumeLayout(True)
    End Sub

    ''' <summary>Keeps the label just left of the control, wherever a plug-in's designer puts it.</summary>
    Protected Shared Sub LinksDavor(ByVal Beschriftung As Label, ByVal Ziel As Control)
        AddHandler Ziel.LocationChanged, Sub() Beschriftung.Location = New Point(Ziel.Left - Beschriftung.Width - 3, Ziel.Top + 3)
    End Sub

    Public Overrides Sub DatenUebernahme(ByVal Daten As PlugInUebergabeDaten)
        MyBase.DatenUebernahme(Daten)
        KontenAuswahl1.Initialisieren(Daten.VorlagenPfad)
    End Sub

    ''' <summary>The letter date plus the payment period in days.</summary>
    Public ReadOnly Property Spaetestdatum() As Date
        Get
            Return CDate(BriefdatumDateTextBox.Text).AddDays(CInt(ComboBoxFrist.Text))
        End Get
    End Property

    Private Sub ButtonKonten_Bearbeiten_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonKonten_Bearbeiten.Click
        KontenAuswahl1.Konten_Bearbeiten()
    End Sub
End Class
