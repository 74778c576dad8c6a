Imports Briefdatenbank.Plugin.RechnungAllgemein

Public Class RechnungAllgemeinTests

    ''' <summary>
    ''' A new invoice 2026-001 of 01.03.2026 with two items of 100,00, VAT at 19 %, 30 days and the
    ''' second account; Ohne receives the total shown before VAT is ticked.
    ''' </summary>
    Private Function NeueRechnung(ByVal Vorlagen As String, Optional ByRef Ohne As String = Nothing, Optional ByRef Mit As String = Nothing) As PlugInResult
        ' Ohne and Mit are ByRef, which a lambda may not use, so the callback fills these locals
        ' and they are copied out after the dialog closes.
        Dim SummeOhne As String = Nothing, SummeMit As String = Nothing
        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_RechnungBase)(New RechnungAllgemein(), "", Sub(Dialog)
                Dialog.RechungNummerTextBox.Text = "2026-001"
                Dialog.BriefdatumDateTextBox.Text = "01.03.2026"
                Dialog.ComboBoxFrist.Text = "30"
                ' Chooses the account by name; the payment block of this letter and, as a later
                ' test shows, the next invoice in the same folder use it.
                Dialog.KontenAuswahl1.Konto_Von_Aussen_Einstellen("Privatkonto")
                Dim Grid As PostenDataGridView = Element(Of PostenDataGridView)(Dialog, "PostenDataGridView1")
                ZeileEingeben(Grid, "Reparatur", 100D)
                ZeileEingeben(Grid, "Ersatzteile", 100D)
                ' Read before VAT is ticked: 100,00 + 100,00 = 200,00 €.
                SummeOhne = Dialog.RechnungsbetragTextBox.Text
                ' Ticking VAT and then typing 19 recomputes the shown total: 200,00 × 19 % =
                ' 38,00, giving 238,00 €.
                Element(Of CheckBox)(Dialog, "MehrwertsteuerCheckBox").Checked = True
                Element(Of TextBox)(Dialog, "MWStAlphaNumericTextBox").Text = "19"
                SummeMit = Dialog.RechnungsbetragTextBox.Text
                Dialog.ButtonOK.PerformClick()
            End Sub, Vorlagen)
        Ohne = SummeOhne
        Mit = SummeMit
        Return Ergebnis
    End Function

    <Fact>
    Public Sub NeueRechnung_MitMWSt_GibtTabelleZahlungsaufforderungUndKonto()
        Dim Ohne As String = Nothing, Mit As String = Nothing
        ' Uses its own templates folder, because saving the invoice stores the chosen account
        ' there.
        Dim Ergebnis As PlugInResult = NeueRechnung(VorlagenKopieren(), Ohne, Mit)

        Assert.Equal("200,00 €", Ohne)
        Assert.Equal("238,00 €", Mit)
        Assert.Equal(-238D, Ergebnis.Geldbetrag)
        Assert.Equal("2026-001", Ergebnis.RechnungsNummer)
        ' The due date is the letter date plus 30 days: 01.03.2026 + 30 = 31.03.2026. The account
        ' lines are those of the chosen account.
        Assert.Equal({"die folgenden erbrachten Leistungen stelle ich Ihnen heute in Rechnung:",
                      "Reparatur | 100,00 €", "Ersatzteile | 100,00 €",
                      "Nettobetrag | 200,00 €", "zzgl. 19 % MWSt. | 38,00 €", "Gesamtbetrag | 238,00 €",
                      "Bitte überweisen Sie den Betrag von 238,00 € unter Angabe der Rechnungsnummer 2026-001 bis zum 31.03.2026 auf das folgende Konto:",
                      "Kontoinhaber | Erika Mustermann", "Bank | Deutsche Kreditbank Berlin",
                      "IBAN | DE02 1203 0000 0000 2020 51", "BIC | BYLADEM1001"}, Program.Brieftext(Ergebnis))
        ' The rate is stored as the bare number, without a percent sign.
        Assert.Contains("<MWST>19</MWST>", Ergebnis.PersistText)
    End Sub

    <Fact>
    Public Sub GespeicherteRechnung_WirdMitAllenWertenWiederGeoeffnet()
        Dim Vorlagen As String = VorlagenKopieren()
        Dim Gespeichert As PlugInResult = NeueRechnung(Vorlagen)
        Dim Werte As String() = Nothing

        ' Reopens in the same templates folder and reads every field back before confirming.
        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_RechnungBase)(New RechnungAllgemein(), Gespeichert.PersistText, Sub(Dialog)
                Werte = {Dialog.RechungNummerTextBox.Text, Dialog.BriefdatumDateTextBox.Text, Dialog.BetreffTextBox.Text,
                         Element(Of CheckBox)(Dialog, "MehrwertsteuerCheckBox").Checked.ToString(), Element(Of TextBox)(Dialog, "MWStAlphaNumericTextBox").Text,
                         Dialog.ComboBoxFrist.Text, Dialog.KontenAuswahl1.AktuellesKonto.Name, Dialog.RechnungsbetragTextBox.Text}
                Dialog.ButtonOK.PerformClick()
            End Sub, Vorlagen)

        ' NeueRechnung never sets the subject, so "Rechnung" is the one the dialog supplies.
        Assert.Equal({"2026-001", "01.03.2026", "Rechnung", "True", "19", "30", "Privatkonto", "238,00 €"}, Werte)
        Assert.Equal(-238D, Ergebnis.Geldbetrag)
        Assert.Equal(Program.Brieftext(Gespeichert), Program.Brieftext(Ergebnis))
    End Sub

    <Fact>
    Public Sub MWSt_UngueltigerSatzSperrtOK_AbgehaktZaehltKeinSatz()
        Dim Gesperrt As Boolean = True, OhneMWSt As String = Nothing, Frei As Boolean
        Ausfuehren(Of frm_Plugin_RechnungBase)(New RechnungAllgemein(), "", Sub(Dialog)
                ZeileEingeben(Element(Of PostenDataGridView)(Dialog, "PostenDataGridView1"), "Reparatur", 200D)
                Dim MWSt As CheckBox = Element(Of CheckBox)(Dialog, "MehrwertsteuerCheckBox")
                MWSt.Checked = True
                ' "1x" is not a valid rate, and the test expects OK to be disabled while VAT is
                ' ticked with it.
                Element(Of TextBox)(Dialog, "MWStAlphaNumericTextBox").Text = "1x"
                Gesperrt = Not Dialog.ButtonOK.Enabled
                Element(Of TextBox)(Dialog, "MWStAlphaNumericTextBox").Text = "19"
                ' The rate is made valid again before VAT is unticked. With VAT off, the total
                ' drops the 19 % and shows 200,00 €.
                MWSt.Checked = False
                OhneMWSt = Dialog.RechnungsbetragTextBox.Text
                Frei = Dialog.ButtonOK.Enabled
                Dialog.ButtonAbbrechen.PerformClick()
            End Sub)

        Assert.True(Gesperrt)
        Assert.Equal("200,00 €", OhneMWSt)
        Assert.True(Frei)
    End Sub

    <Fact>
    Public Sub GespeichertesKonto_IstDasDerNaechstenRechnung()
        Dim Vorlagen As String = VorlagenKopieren()
        ' Saves an invoice with the Privatkonto account into this folder; the next blank invoice
        ' in the same folder must preselect it.
        NeueRechnung(Vorlagen)
        Dim Konto As String = Nothing

        Ausfuehren(Of frm_Plugin_RechnungBase)(New RechnungAllgemein(), "", Sub(Dialog)
                Konto = Dialog.KontenAuswahl1.AktuellesKonto.Name
                Dialog.ButtonAbbrechen.PerformClick()
            End Sub, Vorlagen)

        Assert.Equal("Privatkonto", Konto)
    End Sub

    <Fact>
    Public Sub FristOhneZahl_WirdNichtAngenommen_ZahlungsaufforderungUndKontoBleiben()
        ' No templates folder is passed, so the account shown below is the preselected one rather
        ' than Privatkonto.
        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_RechnungBase)(New RechnungAllgemein(), "", Sub(Dialog)
                Dialog.BriefdatumDateTextBox.Text = "01.03.2026"
                ZeileEingeben(Element(Of PostenDataGridView)(Dialog, "PostenDataGridView1"), "Reparatur", 200D)
                ' "abc" is not a day count, so the period must not take it.
                Dialog.ComboBoxFrist.Text = "abc"
                Dialog.ButtonOK.PerformClick()
            End Sub)

        ' The due date 15.03.2026 is 14 days after 01.03.2026. The empty invoice number leaves two
        ' spaces in the sentence, and Skip(3) drops the three lines before the payment request.
        Assert.Equal({"Bitte überweisen Sie den Betrag von 200,00 € unter Angabe der Rechnungsnummer  bis zum 15.03.2026 auf das folgende Konto:",
                      "Kontoinhaber | Dr. med. Erika Mustermann", "Bank | Commerzbank Köln",
                      "IBAN | DE89 3704 0044 0532 0130 00", "BIC | COBADEFFXXX"}, Program.Brieftext(Ergebnis).Skip(3))
    End Sub

End Class
