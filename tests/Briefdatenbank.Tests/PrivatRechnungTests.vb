Imports System.IO
Imports Briefdatenbank.Plugin.RechnungPrivatkrankenkasse

Public Class PrivatRechnungTests

    ''' <summary>
    ''' Looks up the diagnoses grid by its control name; the grid's Liste yields the entered rows,
    ''' and Liste.Diagnosen holds the catalog.
    ''' </summary>
    Private Shared Function Diagnosen(ByVal Dialog As Form) As DiagnosenDataGrid
        Return Element(Of DiagnosenDataGrid)(Dialog, "DiagnosenDataGrid1")
    End Function

    Private Shared Function Leistungen(ByVal Dialog As Form) As PKVLeistungsDataGrid
        Return Element(Of PKVLeistungsDataGrid)(Dialog, "PkvLeistungsDataGrid1")
    End Function

    ''' <summary>Picks the catalog entry of that ICD in a new row of the diagnoses.</summary>
    Private Shared Sub DiagnoseEingeben(ByVal Dialog As Form, ByVal Datum As Date, ByVal ICD As String)
        ' The row text is the catalog entry's ToString, the same text the row's picker shows.
        ' First throws InvalidOperationException when the ICD is not in the catalog, so a test can
        ' only enter codes that the templates hold.
        ZeileEingeben(Diagnosen(Dialog), Datum, Diagnosen(Dialog).Liste.Diagnosen.First(Function(d) d.ICD = ICD).ToString())
    End Sub

    ''' <summary>Picks the catalog entry of that item number in a new row of the services.</summary>
    Private Shared Sub LeistungEingeben(ByVal Dialog As Form, ByVal Datum As Date, ByVal Ziffer As String)
        ' Works the same way for services: Liste.ZiffernListe is the catalog of item numbers, and
        ' First fails on a number that is not in it.
        ZeileEingeben(Leistungen(Dialog), Datum, Leistungen(Dialog).Liste.ZiffernListe.First(Function(l) l.Ziffer = Ziffer).ToString())
    End Sub

    ''' <summary>
    ''' A new invoice: diagnoses J06.9 and R51, services 1 (80 points) and 250 (40 points) on the
    ''' first day and on 16.12.2026, postage of 1,45 €.
    ''' </summary>
    Private Function NeueRechnung(ByVal ErsterTag As Date, ByVal Faktor As String, ByVal Abschlag As Boolean, Optional ByVal Vorlagen As String = Nothing) As PlugInResult
        ' An empty persist text opens a blank invoice. Every step runs inside the dialog, and
        ' pressing OK at the end is what yields the returned result. Vorlagen, when given, is the
        ' templates folder that the plugin uses.
        Return Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New PrivatRechnung(), "", Sub(Dialog)
                ' The factor is typed before any service is entered, so both service rows are
                ' priced at it.
                Dialog.ComboBoxFaktor.Text = Faktor
                DiagnoseEingeben(Dialog, ErsterTag, "J06.9")
                ' The second date is fixed. With ErsterTag 14.12 the letter names a period; with
                ' ErsterTag 16.12 both dates coincide, and it says "am".
                DiagnoseEingeben(Dialog, New Date(2026, 12, 16), "R51")
                LeistungEingeben(Dialog, ErsterTag, "1")
                LeistungEingeben(Dialog, New Date(2026, 12, 16), "250")
                ' Postage goes into the separate items grid rather than the services, which is why
                ' the 10 % reduction in the second test leaves it untouched.
                ZeileEingeben(Element(Of PostenDataGridView)(Dialog, "PostenDataGridView1"), "Porto", 1.45D)
                Dialog.CheckBoxMinusZehnProzent.Checked = Abschlag
                Dialog.ButtonOK.PerformClick()
            End Sub, Vorlagen)
    End Function

    <Fact>
    Public Sub NeueRechnung_ZweiTage_BetraegeZeitraumUndTabellen()
        Dim Ergebnis As PlugInResult = NeueRechnung(New Date(2026, 12, 14), "2,3", False)

        ' 80 and 40 points at 0,0582873 € times 2,3: 10,72 € and 5,36 €; with the postage 17,53 €.
        Assert.Equal(-17.53D, Ergebnis.Geldbetrag)
        ' Zeilen(0) is the opening sentence, indexes 1 to 10 hold the two tables, and Zeilen(11)
        ' repeats the total.
        Dim Zeilen As List(Of String) = Program.Brieftext(Ergebnis)
        Assert.StartsWith("für die Behandlung im Zeitraum vom 14.12.2026 bis zum 16.12.2026 stelle ich Ihnen einen Betrag in Höhe von 17,53 € in Rechnung.", Zeilen(0))
        Assert.Equal({"Diagnosen", "Datum | ICD | Diagnose",
                      "14.12.2026 | J06.9 | Akute Infektion der oberen Atemwege, nicht näher bezeichnet", "16.12.2026 | R51 | Kopfschmerz",
                      "Leistungen", "Datum | Ziffer | Text | Faktor | Betrag",
                      "14.12.2026 | 1 | Beratung - auch mittels Fernsprecher | 2,3 | 10,72 €",
                      "16.12.2026 | 250 | Blutentnahme mittels Spritze, Kanüle oder Katheter aus der Vene | 2,3 | 5,36 €",
                      " | - | Porto | - | 1,45 €", "Gesamt |  |  |  | 17,53 €"}, Zeilen.Skip(1).Take(10))
        Assert.Contains("17,53 €", Zeilen(11))
    End Sub

    <Fact>
    Public Sub Ostabschlag_NurAufLeistungen_EinTagHeisstAm()
        ' Starting on 16.12 puts both diagnoses and both services on one day.
        Dim Ergebnis As PlugInResult = NeueRechnung(New Date(2026, 12, 16), "2,3", True)

        ' Services of 16,08 € less 1,61 €, and the postage without reduction.
        Assert.Equal(-15.92D, Ergebnis.Geldbetrag)
        Dim Zeilen As List(Of String) = Program.Brieftext(Ergebnis)
        Assert.StartsWith("für die Behandlung am 16.12.2026 stelle ich Ihnen einen Betrag in Höhe von 15,92 €", Zeilen(0))
        ' The subtotal row holds only the services. 16,08 × 10 % = 1,608 rounds to the 1,61 €
        ' reduction, and 14,47 € plus the 1,45 € postage gives the total of 15,92 €.
        Assert.Contains("Zwischensumme |  |  |  | 16,08 €", Zeilen)
        Assert.Contains("10% Ostabschlag |  |  |  | -1,61 €", Zeilen)
        Assert.Contains("Gesamt |  |  |  | 15,92 €", Zeilen)
    End Sub

    <Fact>
    Public Sub GespeicherteRechnung_WirdMitKatalogeintraegenUndSummeWiederGeoeffnet()
        ' Saves and reopens once without and once with the reduction, each time in a fresh
        ' templates folder from VorlagenKopieren.
        For Each Abschlag As Boolean In {False, True}
            Dim Vorlagen As String = VorlagenKopieren()
            ' At factor 3,5, the 80 points give 4,662984 € × 3,5 = 16,32 € and the 40 points give
            ' 2,331492 € × 3,5 = 8,16 €. That is 24,48 € plus 1,45 € = 25,93 €, and with the
            ' reduction 24,48 − 2,45 + 1,45 = 23,48 €.
            Dim Gespeichert As PlugInResult = NeueRechnung(New Date(2026, 12, 14), "3,5", Abschlag, Vorlagen)
            Dim Werte As New List(Of String)
            Dim NeuerFaktor As Decimal

            ' Reopens from the saved persist text and reads back what the dialog shows. The
            ' callback ends with Abbrechen, so this run's result is not used.
            Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New PrivatRechnung(), Gespeichert.PersistText, Sub(Dialog)
                    ' ToShortDateString, the decimal commas and the "c" format below all follow
                    ' the current culture, and the expected strings assume German conventions.
                    Werte.AddRange(Diagnosen(Dialog).Liste.Select(Function(d) d.Datum.ToShortDateString & " " & d.Diagnose.ICD))
                    Werte.AddRange(Leistungen(Dialog).Liste.Select(Function(l) l.Datum.ToShortDateString & " " & l.Leistung.Ziffer & " " & l.Betrag))
                    Werte.Add(Element(Of PostenDataGridView)(Dialog, "PostenDataGridView1").Summe.ToString())
                    Werte.Add(Dialog.RechnungsbetragTextBox.Text)
                    ' Adding a service after reopening shows which factor a new row takes; the
                    ' test expects the saved 3,5.
                    LeistungEingeben(Dialog, New Date(2026, 12, 16), "5")
                    NeuerFaktor = Leistungen(Dialog).Liste.Last().Faktor
                    Dialog.ButtonAbbrechen.PerformClick()
                End Sub, Vorlagen)

            ' The reopened total must equal the saved amount, with the sign flipped because
            ' Geldbetrag holds it as a negative number.
            Assert.Equal({"14.12.2026 J06.9", "16.12.2026 R51", "14.12.2026 1 16,32", "16.12.2026 250 8,16", "1,45",
                          (-Gespeichert.Geldbetrag).ToString("c")}, Werte)
            Assert.Equal(If(Abschlag, -23.48D, -25.93D), Gespeichert.Geldbetrag)
            Assert.Equal(3.5D, NeuerFaktor)
        Next
    End Sub

    <Fact>
    Public Sub GespeicherteRechnung_DiagnoseUndLeistungNichtMehrImKatalog_WirdWiederGespeichert()
        Dim Gespeichert As PlugInResult = NeueRechnung(New Date(2026, 12, 14), "2,3", False)
        ' Swaps the codes of the first diagnosis and the first service for ones the catalog lacks.
        ' Only the code tags change, so the stored texts and amounts stay in the persist text.
        Dim Alt As String = Gespeichert.PersistText.Replace("<ICDNr>J06.9</ICDNr>", "<ICDNr>J99.9</ICDNr>").Replace("<LeistungsNr>1</LeistungsNr>", "<LeistungsNr>9999</LeistungsNr>")

        Dim Ergebnis As PlugInResult = Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New PrivatRechnung(), Alt, Sub(Dialog) Dialog.ButtonOK.PerformClick())

        ' The amount stays at 17,53 €, so the reopened rows keep their stored amounts instead of
        ' being repriced from the catalog.
        Assert.Equal(-17.53D, Ergebnis.Geldbetrag)
        Dim Zeilen As List(Of String) = Program.Brieftext(Ergebnis)
        ' Such rows show an empty code column but keep their text, and saving again writes that
        ' text back into the persist text.
        Assert.Contains("14.12.2026 |  | Akute Infektion der oberen Atemwege, nicht näher bezeichnet", Zeilen)
        Assert.Contains("14.12.2026 |  | Beratung - auch mittels Fernsprecher | 2,3 | 10,72 €", Zeilen)
        Assert.Contains("<ICDText>Akute Infektion der oberen Atemwege, nicht näher bezeichnet</ICDText>", Ergebnis.PersistText)
    End Sub

    <Fact>
    Public Sub OhneDiagnoseOhneLeistungUngueltigerFaktor_SperrenOK()
        Dim Frei As New List(Of Boolean)
        Dim FaktorRot As Boolean
        Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New PrivatRechnung(), "", Sub(Dialog)
                ' Frei is expected to record: a diagnosis alone gives False, adding a service
                ' gives True, a bad factor gives False, and a fixed factor with no diagnosis gives
                ' False.
                DiagnoseEingeben(Dialog, Date.Today, "R51")
                Frei.Add(Dialog.ButtonOK.Enabled)
                LeistungEingeben(Dialog, Date.Today, "1")
                Frei.Add(Dialog.ButtonOK.Enabled)
                ' "2,x" is not a number, so the combo box must turn red and OK must be disabled.
                Dialog.ComboBoxFaktor.Text = "2,x"
                FaktorRot = Dialog.ComboBoxFaktor.ForeColor = Color.Red
                Frei.Add(Dialog.ButtonOK.Enabled)
                Dialog.ComboBoxFaktor.Text = "2,3"
                ' The test expects that removing the only diagnosis straight from the row list
                ' disables OK again.
                Diagnosen(Dialog).Liste.RemoveAt(0)
                Frei.Add(Dialog.ButtonOK.Enabled)
                Dialog.ButtonAbbrechen.PerformClick()
            End Sub)

        Assert.Equal({False, True, False, False}, Frei)
        Assert.True(FaktorRot)
    End Sub

    <Fact>
    Public Sub DiagnoseImKatalogErgaenzt_WirdAngebotenUndGespeichert()
        Dim Vorlagen As String = VorlagenKopieren()
        Dim Text As String = Nothing
        Ausfuehren(Of frm_Plugin_PrivatrechnungBase)(New PrivatRechnung(), "", Sub(Dialog)
                ' Clicking the edit button opens a TabellenDialog. DialogBedienen passes it to the
                ' second callback, which adds the new code and confirms.
                DialogBedienen(Of TabellenDialog)(Sub() Element(Of Button)(Dialog, "ButtonDiagnosen_Bearbeiten").PerformClick(), Sub(Editor)
                        ZeileEingeben(Editor.Grid, "J20.9", "Akute Bronchitis")
                        Editor.ButtonOK.PerformClick()
                    End Sub)
                ' This works only if the open dialog's catalog now holds J20.9, since
                ' DiagnoseEingeben fails on unknown codes.
                DiagnoseEingeben(Dialog, Date.Today, "J20.9")
                Text = Diagnosen(Dialog).Liste.Last().Text
                Dialog.ButtonAbbrechen.PerformClick()
            End Sub, Vorlagen)

        Assert.Equal("Akute Bronchitis", Text)
        ' The catalog edit must be written to Diagnosen.xml in the templates folder that was
        ' passed to the plugin.
        Assert.Contains("<ICD>J20.9</ICD>", File.ReadAllText(Path.Combine(Vorlagen, "Diagnosen.xml")))
    End Sub

End Class
