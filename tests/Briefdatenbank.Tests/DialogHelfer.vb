Imports System.Globalization
Imports System.IO
Imports System.Threading

''' <summary>
''' Calls a plug-in as the host does, and drives its dialog once it is open, as a user would.
''' </summary>
Public Module DialogHelfer

    ''' <summary>
    ''' Runs Arbeiten with the XMLWert and a fresh copy of the templates; once the dialog shows,
    ''' Bedienen gets the form.
    ''' </summary>
    Public Function Ausfuehren(Of T As frm_Plugin_Base)(ByVal PlugIn As IPlugIn, ByVal XMLWert As String, ByVal Bedienen As Action(Of T), Optional ByVal Vorlagen As String = Nothing) As PlugInResult
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim Daten As New PlugInUebergabeDaten With {.XMLWert = XMLWert, .VorlagenPfad = If(Vorlagen, VorlagenKopieren())}
        Dim Ergebnis As PlugInResult = Nothing
        DialogBedienen(Sub() Ergebnis = PlugIn.Arbeiten(Daten), Bedienen)
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Runs Oeffnen, which shows a dialog of type T; once it shows, Bedienen gets it. Whatever
    ''' Bedienen throws closes the dialog and is thrown here.
    ''' </summary>
    Public Sub DialogBedienen(Of T As Form)(ByVal Oeffnen As Action, ByVal Bedienen As Action(Of T))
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
        Oeffnen()
        Uhr.Dispose()
        If Fehler IsNot Nothing Then Throw New Exception("Beim Bedienen des Dialogs: " & Fehler.Message, Fehler)
    End Sub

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

    ''' <summary>
    ''' Enters a new row in a grid, or in the grid inside a control, cell by cell: each value that
    ''' is not Nothing goes into the cell of its column.
    ''' </summary>
    Public Sub ZeileEingeben(ByVal Steuerelement As Control, ByVal ParamArray Werte As Object())
        Dim Grid As DataGridView = If(TryCast(Steuerelement, DataGridView), Steuerelement.Controls.OfType(Of DataGridView)().Single())
        Dim Zeile As Integer = Grid.Rows.Add()
        For Spalte As Integer = 0 To Werte.Length - 1
            If Werte(Spalte) IsNot Nothing Then Grid.Rows(Zeile).Cells(Spalte).Value = Werte(Spalte)
        Next
    End Sub

End Module
