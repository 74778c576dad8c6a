' Stand-in for the Briefdatenbank host program: it does the host's part and no more.
' Usage: BriefdatenbankHost <plug-in dll> <letter file>

Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Briefdatenbank.Plugin.Common

Public Module Program

    Function Main(ByVal Args As String()) As Integer
        If Args.Length <> 2 Then
            Console.Error.WriteLine("Aufruf: BriefdatenbankHost <Plug-in-DLL> <Briefdatei>")
            Return 2
        End If
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Thread.CurrentThread.CurrentUICulture = Thread.CurrentThread.CurrentCulture
        Application.EnableVisualStyles()

        Dim PlugInTyp As Type = Assembly.LoadFrom(Path.GetFullPath(Args(0))).GetExportedTypes().First(Function(t) GetType(IPlugIn).IsAssignableFrom(t) AndAlso Not t.IsAbstract)
        Dim PlugIn As IPlugIn = CType(Activator.CreateInstance(PlugInTyp), IPlugIn)
        Console.WriteLine(PlugIn.Description.Text & ": " & PlugIn.Description.Beschreibung)

        Dim Briefdatei As String = Args(1)
        Dim Daten As New PlugInUebergabeDaten
        Daten.XMLWert = If(File.Exists(Briefdatei), File.ReadAllText(Briefdatei), "")
        Daten.VorlagenPfad = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Vorlagen")

        Dim Ergebnis As PlugInResult = PlugIn.Arbeiten(Daten)
        If Ergebnis Is Nothing Then
            Console.WriteLine("Abgebrochen: nichts gespeichert.")
            Return 1
        End If

        Console.WriteLine("Datum: " & Ergebnis.Datum.ToShortDateString())
        Console.WriteLine("Betreff: " & Ergebnis.BetreffText)
        Console.WriteLine("Rechnungsnummer: " & Ergebnis.RechnungsNummer)
        Console.WriteLine("Geldbetrag: " & Ergebnis.Geldbetrag.ToString("c"))
        For Each Zeile As String In Brieftext(Ergebnis)
            Console.WriteLine(Zeile)
        Next
        File.WriteAllText(Briefdatei, Ergebnis.PersistText)
        Console.WriteLine("Gespeichert in " & Briefdatei)
        Return 0
    End Function

    ''' <summary>
    ''' The letter's entries as lines: a paragraph's texts, or a table's rows with " | " between
    ''' the cells.
    ''' </summary>
    Public Function Brieftext(ByVal Ergebnis As PlugInResult) As List(Of String)
        Dim Zeilen As New List(Of String)
        For Each Eintrag As Object In Ergebnis.Liste_Texte
            If TypeOf Eintrag Is Table Then
                Dim Tabelle As Table = CType(Eintrag, Table)
                For r As Integer = 0 To Tabelle.NumRows - 1
                    Dim Zellen As New List(Of String)
                    For c As Integer = 0 To Tabelle.NumColumns - 1
                        Zellen.Add(Zeile(Tabelle.Cells(r, c).TextEintraege))
                    Next
                    Zeilen.Add(String.Join(" | ", Zellen))
                Next
            Else
                Zeilen.Add(Zeile(CType(Eintrag, TextParagraph).TextEintraege))
            End If
        Next
        Return Zeilen
    End Function

    Private Function Zeile(ByVal Eintraege As List(Of TextEintrag)) As String
        Return String.Join(" ", Eintraege.Select(Function(e) e.Text))
    End Function

End Module
