Imports Briefdatenbank.Plugin.Totenscheinrechnung

Public Class TotenscheinrechnungTests

    ''' <summary>Fills every field for Anna Mueller, female, with the travel band "2 bis 5 km" (6,65 €).</summary>
    Private Sub Ausfuellen(ByVal Dialog As frm_Plugin_PrivatrechnungBase)
        Element(Of TextBox)(Dialog, "NachnameAlphaNumericTextBox").Text = "Mueller"
        Element(Of TextBox)(Dialog, "VornameAlphaNumericTextBox").Text = "Anna"
        Element(Of TextBox)(Dialog, "WohnhaftAlphaNumericTextBox").Text = "Hauptstraße 5, 12345 Berlin"
        Element(Of TextBox)(Dialog, "GeborenDateTextBox").Text = "01.02.1930"
        Element(Of TextBox)(Dialog, "VerstorbenDateTextBox").Text = "10.12.2026"
        Element(Of CheckBox)(Dialog, "weiblichCheckBox").Checked = True
        ' Index 3 of the travel list is the band "2 bis 5 km" at 6,65 €, the amount the totals
        ' below add.
        Dialog.ComboBoxWegegeld.SelectedIndex = 3
    End Sub

    Private Function NeueRechnung(ByVal Faktor As String, ByVal Abschlag As Boolean, Optional ByVal Vorlagen As String = Nothing) As PlugInResult
        Return Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New Totenscheinrechnung(), "", Sub(Dialog)
                ' The letter date becomes the date of the item row in the letter's table.
                Dialog.BriefdatumDateTextBox.Text = "15.12.2026"
                Ausfuellen(Dialog)
                Dialog.ComboBoxFaktor.SelectedItem = Faktor
                Dialog.CheckBoxMinusZehnProzent.Checked = Abschlag
                Dialog.ButtonOK.PerformClick()
            End Sub, Vorlagen)
    End Function

    <Fact>
    Public Sub NeueRechnung_SummeBetreffTextUndTabelle_MitUndOhneOstabschlag()
        Dim Ohne As PlugInResult = NeueRechnung("2,3", False)
        Dim Mit As PlugInResult = NeueRechnung("2,3", True)

        ' 14,57 € × 2,3 = 33,511 €, plus 6,65 € travel, gives 40,161 €; the test expects
        ' Geldbetrag to carry this sum unrounded.
        Dim Zwischensumme As Decimal = 14.57D * 2.3D + 6.65D
        Assert.Equal("Rechnung zur Leichenschau für Mueller, Anna", Ohne.BetreffText)
        Assert.Equal(-Zwischensumme, Ohne.Geldbetrag)
        ' The reduction rounds a tenth of the subtotal to cents: 4,0161 becomes 4,02, so the
        ' amount is 40,161 − 4,02 = 36,141 €.
        Assert.Equal(-(Zwischensumme - Math.Round(Zwischensumme / 10, 2)), Mit.Geldbetrag)
        Dim Text As String = Program.Brieftext(Ohne)(0)
        ' The spaces before the commas are part of the letter text as produced.
        Assert.Contains("für Frau Mueller , Anna , geboren am 01.02.1930 , verstorben am 10.12.2026 , zuletzt wohnhaft Hauptstraße 5, 12345 Berlin", Text)
        ' The "c" format turns 40,161 into 40,16 €, the form the letter shows.
        Assert.Contains(Zwischensumme.ToString("c"), Text)
        Dim TabelleOhne As Table = Ohne.Liste_Texte.OfType(Of Table)().First()
        ' Without the reduction the table has four rows: row 1 is the item row with the letter
        ' date, and row 2, column 4 holds the travel amount. With the reduction it has two more
        ' rows.
        Assert.Equal(4, TabelleOhne.NumRows)
        Assert.Equal("15.12.2026", TabelleOhne.Cells(1, 0).TextEintraege(0).Text)
        Assert.Equal("6,65 €", TabelleOhne.Cells(2, 4).TextEintraege(0).Text)
        Assert.Equal(6, Mit.Liste_Texte.OfType(Of Table)().First().NumRows)
        ' The persist text stores dates as year-month-day and the sex flag as lowercase true,
        ' while the dialog shows German dates.
        For Each Feld As String In {"Mueller", "Anna", "Hauptstraße 5, 12345 Berlin", "1930-02-01", "2026-12-10", "<weiblich>true", "2 bis 5 km", "2,3"}
            Assert.Contains(Feld, Ohne.PersistText)
        Next
    End Sub

    <Fact>
    Public Sub GespeicherteRechnung_WirdMitAllenFeldernWiederGeoeffnet()
        Dim Vorlagen As String = VorlagenKopieren()
        ' Saved with factor 3,5 and the reduction, in a folder that is reused when reopening.
        Dim Gespeichert As PlugInResult = NeueRechnung("3,5", True, Vorlagen)
        Dim Werte As String() = Nothing

        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New Totenscheinrechnung(), Gespeichert.PersistText, Sub(Dialog)
                Werte = {Element(Of TextBox)(Dialog, "NachnameAlphaNumericTextBox").Text, Element(Of TextBox)(Dialog, "VornameAlphaNumericTextBox").Text,
                         Element(Of TextBox)(Dialog, "WohnhaftAlphaNumericTextBox").Text, Element(Of TextBox)(Dialog, "GeborenDateTextBox").Text,
                         Element(Of TextBox)(Dialog, "VerstorbenDateTextBox").Text, Element(Of CheckBox)(Dialog, "weiblichCheckBox").Checked.ToString(),
                         Dialog.BriefdatumDateTextBox.Text, Dialog.ComboBoxWegegeld.Text, Dialog.ComboBoxFaktor.Text,
                         Dialog.CheckBoxMinusZehnProzent.Checked.ToString(), Dialog.RechnungsbetragTextBox.Text}
                Dialog.ButtonOK.PerformClick()
            End Sub, Vorlagen)

        ' 14,57 × 3,5 = 50,995, plus 6,65 = 57,645. A tenth of that, 5,7645, rounds to 5,76, so
        ' the sum is 51,885, compared here both as a currency string and as an exact negative
        ' amount.
        Dim Zwischensumme As Decimal = 14.57D * 3.5D + 6.65D
        Dim Summe As Decimal = Zwischensumme - Math.Round(Zwischensumme / 10, 2)
        Assert.Equal({"Mueller", "Anna", "Hauptstraße 5, 12345 Berlin", "01.02.1930", "10.12.2026", "True",
                      "15.12.2026", "2 bis 5 km", "3,5", "True", Summe.ToString("c")}, Werte)
        Assert.Equal(-Summe, Ergebnis.Geldbetrag)
        Assert.Equal(Program.Brieftext(Gespeichert), Program.Brieftext(Ergebnis))
    End Sub

    <Fact>
    Public Sub LeererNameLeereAdresseUngueltigesDatum_SperrenOK()
        Dim Frei As New List(Of Boolean)
        Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New Totenscheinrechnung(), "", Sub(Dialog)
                Ausfuellen(Dialog)
                Frei.Add(Dialog.ButtonOK.Enabled)
                ' Each field is broken in turn and restored before the next, so every step has
                ' exactly one invalid field.
                For Each Feld As String In {"NachnameAlphaNumericTextBox", "VornameAlphaNumericTextBox", "WohnhaftAlphaNumericTextBox", "GeborenDateTextBox", "VerstorbenDateTextBox"}
                    Dim Box As TextBox = Element(Of TextBox)(Dialog, Feld)
                    Dim Vorher As String = Box.Text
                    ' Date fields get 31.02.1930, a day that does not exist, and text fields get a
                    ' single space, which must count as empty.
                    Box.Text = If(Feld.Contains("Date"), "31.02.1930", " ")
                    Frei.Add(Dialog.ButtonOK.Enabled)
                    Box.Text = Vorher
                Next
                Dialog.ButtonAbbrechen.PerformClick()
            End Sub)

        ' With all fields valid, OK is enabled; each of the five broken fields must disable it.
        Assert.Equal({True, False, False, False, False, False}, Frei)
    End Sub

    ''' <summary>The factor and the amount of the letter's item row.</summary>
    Private Function FaktorUndBetrag(ByVal Ergebnis As PlugInResult) As String
        ' Row 1 is the item row, with the factor in column 3 and the amount in column 4.
        Dim Tabelle As Table = Ergebnis.Liste_Texte.OfType(Of Table)().First()
        Return Tabelle.Cells(1, 3).TextEintraege(0).Text & " | " & Tabelle.Cells(1, 4).TextEintraege(0).Text
    End Function

    <Fact>
    Public Sub FaktorNichtInDerListe_GezeigterFaktorWirdBerechnetUndGespeichert_GespeicherterTextOeffnetWieder()
        Dim Eingetippt As PlugInResult = Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New Totenscheinrechnung(), "", Sub(Dialog)
                Ausfuellen(Dialog)
                ' 3,0 is not one of the listed factors; the assertions below expect the letter to
                ' keep the factor 2,3 and to price with it.
                Dialog.ComboBoxFaktor.Text = "3,0"
                Dialog.ButtonOK.PerformClick()
            End Sub)
        ' The Contains assertion shows that the saved text held 2,3 rather than 3,0. Replacing it
        ' with "abc" checks that reopening with an unreadable factor still yields 2,3.
        Dim Alt As String = Eingetippt.PersistText.Replace(">2,3</MaxFaktorText>", ">abc</MaxFaktorText>")
        Dim WiederGeoeffnet As PlugInResult = Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New Totenscheinrechnung(), Alt, Sub(Dialog) Dialog.ButtonOK.PerformClick())

        ' 14,57 × 2,3 = 33,511, shown as 33,51 €.
        Assert.Equal("2,3 | 33,51 €", FaktorUndBetrag(Eingetippt))
        Assert.Contains(">abc</MaxFaktorText>", Alt)
        Assert.Equal("2,3 | 33,51 €", FaktorUndBetrag(WiederGeoeffnet))
    End Sub

End Class
