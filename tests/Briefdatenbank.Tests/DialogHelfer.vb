Imports System.Globalization
Imports System.IO
Imports System.Threading

''' <summary>
''' Calls a plug-in as the host does, and drives its dialog once it is open, as a user would.
''' </summary>
Public Module DialogHelfer

    ''' <summary>
    ''' Runs Arbeiten with the XMLWert and a fresh copy of the templates; once the dialog shows,
    ''' Bedienen gets the form. Whatever Bedienen throws closes the dialog and is thrown here.
    ''' </summary>
    Public Function Ausfuehren(Of T As frm_Plugin_Base)(ByVal PlugIn As IPlugIn, ByVal XMLWert As String, ByVal Bedienen As Action(Of T), Optional ByVal Vorlagen As String = Nothing) As PlugInResult
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim Daten As New PlugInUebergabeDaten With {.XMLWert = XMLWert, .VorlagenPfad = If(Vorlagen, VorlagenKopieren())}
        Dim Fehler As Exception = Nothing
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler Uhr.Tick, Sub()
                                 Dim Dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                 If Dialog Is Nothing Then Return
                                 Uhr.Stop()
                                 Try
                                     Bedienen(Dialog)
                                 Catch ex As Exception
                                     Fehler = ex
                                 End Try
                                 If Dialog.Visible Then Dialog.Close()
                             End Sub
        Uhr.Start()
        Dim Ergebnis As PlugInResult = PlugIn.Arbeiten(Daten)
        Uhr.Dispose()
        If Fehler IsNot Nothing Then Throw New Exception("Beim Bedienen des Dialogs: " & Fehler.Message, Fehler)
        Return Ergebnis
    End Function

    ''' <summary>A fresh copy of stubs/Vorlagen, so that a test's saved lists stay its own.</summary>
    Public Function VorlagenKopieren() As String
        Dim Ziel As String = Path.Combine(Path.GetTempPath(), "Vorlagen-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Ziel)
        For Each Datei As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Vorlagen"))
            File.Copy(Datei, Path.Combine(Ziel, Path.GetFileName(Datei)))
        Next
        Return Ziel
    End Function

    Public Function Element(Of T As Control)(ByVal Dialog As Form, ByVal Name As String) As T
        Return CType(Dialog.Controls.Find(Name, True).Single(), T)
    End Function

    ''' <summary>Enters one item in a new row of the grid, cell by cell.</summary>
    Public Sub PostenEingeben(ByVal Grid As PostenDataGridView, ByVal Posten As String, ByVal Betrag As Decimal)
        Dim Zeile As Integer = Grid.Rows.Add()
        Grid.Rows(Zeile).Cells(0).Value = Posten
        Grid.Rows(Zeile).Cells(1).Value = Betrag
    End Sub

End Module
