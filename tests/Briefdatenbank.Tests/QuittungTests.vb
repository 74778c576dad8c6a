Imports Briefdatenbank.Plugin.Quittung

Public Class QuittungTests

    ''' <summary>A new receipt dated 01.03.2026 with two items, confirmed with OK.</summary>
    Private Function NeueQuittung(ByRef OKFrei As Boolean) As PlugInResult
        Dim Frei As Boolean
        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_Base)(New Quittung(), "", Sub(Dialog)
                                                                          Dim Grid As PostenDataGridView = Element(Of PostenDataGridView)(Dialog, "PostenDataGridView1")
                                                                          Dialog.BriefdatumDateTextBox.Text = "01.03.2026"
                                                                          ZeileEingeben(Grid, "Beratung", 50D)
                                                                          ZeileEingeben(Grid, "Material", 25.5D)
                                                                          Frei = Dialog.ButtonOK.Enabled
                                                                          Dialog.ButtonOK.PerformClick()
                                                                      End Sub)
        OKFrei = Frei
        Return Ergebnis
    End Function

    <Fact>
    Public Sub NeueQuittung_ZweiPosten_GibtTextTabelleUndPersistText()
        Dim OKFrei As Boolean
        Dim Ergebnis As PlugInResult = NeueQuittung(OKFrei)

        Assert.True(OKFrei)
        Assert.Equal(New Date(2026, 3, 1), Ergebnis.Datum)
        Assert.Equal("Quittung", Ergebnis.BetreffText)
        Assert.Equal({"hiermit wird bestätigt, daß ich am heutigen Tage von Ihnen 75,50 € erhalten habe.",
                      "Auflistung der einzelnen Rechnungsposten",
                      "Beratung | 50,00 €", "Material | 25,50 €", "Summe | 75,50 €"}, Program.Brieftext(Ergebnis))
        Assert.Contains("<Posten>Beratung</Posten>", Ergebnis.PersistText)
        Assert.Contains("<Posten>Material</Posten>", Ergebnis.PersistText)
    End Sub

    <Fact>
    Public Sub GespeicherteQuittung_WirdWiederGeoeffnet()
        Dim Gespeichert As PlugInResult = NeueQuittung(Nothing)
        Dim Datum As String = Nothing, Betreff As String = Nothing, Summe As String = Nothing

        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_Base)(New Quittung(), Gespeichert.PersistText, Sub(Dialog)
                                                                                              Datum = Dialog.BriefdatumDateTextBox.Text
                                                                                              Betreff = Dialog.BetreffTextBox.Text
                                                                                              Summe = Element(Of TextBox)(Dialog, "RechnungsbetragTextBox").Text
                                                                                              Dialog.ButtonOK.PerformClick()
                                                                                          End Sub)

        Assert.Equal("01.03.2026", Datum)
        Assert.Equal("Quittung", Betreff)
        Assert.Equal("75,50 €", Summe)
        Assert.Equal(Program.Brieftext(Gespeichert), Program.Brieftext(Ergebnis))
    End Sub

    <Fact>
    Public Sub OhnePosten_BleibtOKGesperrt_UndAbbrechenGibtNothing()
        Dim OKFrei As Boolean = True
        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_Base)(New Quittung(), "", Sub(Dialog)
                                                                          OKFrei = Dialog.ButtonOK.Enabled
                                                                          Dialog.ButtonAbbrechen.PerformClick()
                                                                      End Sub)

        Assert.False(OKFrei)
        Assert.Null(Ergebnis)
    End Sub

End Class
