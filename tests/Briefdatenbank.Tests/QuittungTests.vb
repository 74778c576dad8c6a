Imports Briefdatenbank.Plugin.Quittung

Public Class QuittungTests

    ''' <summary>A new receipt dated 01.03.2026 with two items, confirmed with OK.</summary>
    Private Function NeueQuittung(ByRef OKFrei As Boolean) As PlugInResult
        Dim Frei As Boolean
        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_Base)(New Quittung(), "", Sub(Dialog)
                                                                          Dim Grid As PostenDataGridView = Element(Of PostenDataGridView)(Dialog, "PostenDataGridView1")
                                                                          ' The letter date is typed as text and comes back as
                                                                          ' Ergebnis.Datum.
                                                                          Dialog.BriefdatumDateTextBox.Text = "01.03.2026"
                                                                          ZeileEingeben(Grid, "Beratung", 50D)
                                                                          ZeileEingeben(Grid, "Material", 25.5D)
                                                                          ' Read just before OK is pressed, with both items
                                                                          ' entered.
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
        ' 50,00 + 25,50 = 75,50 €. The first line is the confirming sentence, followed by a
        ' heading, one line per item, and the sum.
        Assert.Equal({"hiermit wird bestätigt, daß ich am heutigen Tage von Ihnen 75,50 € erhalten habe.",
                      "Auflistung der einzelnen Rechnungsposten",
                      "Beratung | 50,00 €", "Material | 25,50 €", "Summe | 75,50 €"}, Program.Brieftext(Ergebnis))
        Assert.Contains("<Posten>Beratung</Posten>", Ergebnis.PersistText)
        Assert.Contains("<Posten>Material</Posten>", Ergebnis.PersistText)
    End Sub

    <Fact>
    Public Sub GespeicherteQuittung_WirdWiederGeoeffnet()
        ' Passing Nothing to the ByRef Boolean hands over a temporary, so the OK state is
        ' discarded here.
        Dim Gespeichert As PlugInResult = NeueQuittung(Nothing)
        Dim Datum As String = Nothing, Betreff As String = Nothing, Summe As String = Nothing

        ' Reopens from the saved text and reads the fields before confirming again.
        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_Base)(New Quittung(), Gespeichert.PersistText, Sub(Dialog)
                                                                                              Datum = Dialog.BriefdatumDateTextBox.Text
                                                                                              Betreff = Dialog.BetreffTextBox.Text
                                                                                              Summe = Element(Of TextBox)(Dialog, "RechnungsbetragTextBox").Text
                                                                                              Dialog.ButtonOK.PerformClick()
                                                                                          End Sub)

        Assert.Equal("01.03.2026", Datum)
        Assert.Equal("Quittung", Betreff)
        Assert.Equal("75,50 €", Summe)
        ' Confirming the reopened receipt unchanged must produce the same letter lines.
        Assert.Equal(Program.Brieftext(Gespeichert), Program.Brieftext(Ergebnis))
    End Sub

    <Fact>
    Public Sub OhnePosten_BleibtOKGesperrt_UndAbbrechenGibtNothing()
        ' Starts as True, so the assertion fails unless the callback reads a disabled OK button.
        Dim OKFrei As Boolean = True
        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_Base)(New Quittung(), "", Sub(Dialog)
                                                                          OKFrei = Dialog.ButtonOK.Enabled
                                                                          Dialog.ButtonAbbrechen.PerformClick()
                                                                      End Sub)

        Assert.False(OKFrei)
        ' The test expects Abbrechen to leave Ausfuehren without a result.
        Assert.Null(Ergebnis)
    End Sub

    ''' <summary>
    ''' A new receipt: each text is typed into its cell and ended with Enter, as a user does, then OK
    ''' is pressed. Abgelehnt gets the texts that the grid refused.
    ''' </summary>
    Private Function Eingetippt(ByVal Abgelehnt As List(Of String), ByVal ParamArray Eingaben As (Zeile As Integer, Spalte As Integer, Text As String)()) As PlugInResult
        Return Ausfuehren(Of frm_Plugin_Base)(New Quittung(), "", Sub(Dialog)
                                                                  Dim Grid As PostenDataGridView = Element(Of PostenDataGridView)(Dialog, "PostenDataGridView1")
                                                                  Grid.Focus()
                                                                  For Each Eingabe In Eingaben
                                                                      ' Each tuple names a row, a column (0 for the item
                                                                      ' text, 1 for the amount) and the typed text.
                                                                      Grid.CurrentCell = Grid.Rows(Eingabe.Zeile).Cells(Eingabe.Spalte)
                                                                      ' BeginEdit(True) selects the cell's current
                                                                      ' content. EditingControl is the control the grid
                                                                      ' shows for the cell, so setting its Text leaves
                                                                      ' what a user's typing would leave.
                                                                      Grid.BeginEdit(True)
                                                                      Grid.EditingControl.Text = Eingabe.Text
                                                                      ' EndEdit returns False when the grid cannot commit
                                                                      ' the value, for example when cell validation
                                                                      ' cancels it.
                                                                      If Not Grid.EndEdit() Then Abgelehnt.Add(Eingabe.Text)
                                                                  Next
                                                                  Dialog.ButtonOK.PerformClick()
                                                              End Sub)
    End Function

    <Fact>
    Public Sub BetragOhneZahl_WirdAbgelehnt_PostenUndSummeBleiben()
        Dim Abgelehnt As New List(Of String)
        ' The last tuple overwrites row 0's amount with "abc" after both rows are filled.
        Dim Ergebnis As PlugInResult = Eingetippt(Abgelehnt, (0, 0, "Attest"), (0, 1, "15,00"), (1, 0, "Kopien"), (1, 1, "7,50"), (0, 1, "abc"))

        Assert.Equal({"abc"}, Abgelehnt)
        ' The refused "abc" leaves 15,00 € in place, so the sum stays 15,00 + 7,50 = 22,50 €.
        ' Skip(2) drops the sentence and the heading.
        Assert.Equal({"Attest | 15,00 €", "Kopien | 7,50 €", "Summe | 22,50 €"}, Program.Brieftext(Ergebnis).Skip(2))
    End Sub

    <Fact>
    Public Sub BetragGeleert_ZaehltAlsNull_SpaetererPostenZaehlt()
        ' Clearing an amount is not refused the way text is; the refused list is not checked here.
        Dim Ergebnis As PlugInResult = Eingetippt(New List(Of String), (0, 0, "Attest"), (0, 1, "15,00"), (0, 1, ""), (1, 0, "Porto"), (1, 1, "2,00"))

        ' The cleared amount shows as 0,00 €, and the later 2,00 € is still added, giving a sum of
        ' 2,00 €.
        Assert.Equal({"Attest | 0,00 €", "Porto | 2,00 €", "Summe | 2,00 €"}, Program.Brieftext(Ergebnis).Skip(2))
    End Sub

End Class
