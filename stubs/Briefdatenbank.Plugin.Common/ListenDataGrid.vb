' Stand-in for the host program's plug-in library: the part that the grids of dated diagnoses and services share.

Imports System.ComponentModel
Imports System.IO

''' <summary>A dated row of a ListenDataGrid; it tells the grid when one of its values changes.</summary>
Public MustInherit Class ListenEintrag
    Implements INotifyPropertyChanged

    Private m_Datum As Date = Date.Today
    Protected m_Text As String = ""

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

    Public Property Datum() As Date
        Get
            Return m_Datum
        End Get
        Set(ByVal value As Date)
            m_Datum = value
            Geaendert()
        End Set
    End Property

    Public Property Text() As String
        Get
            Return m_Text
        End Get
        Set(ByVal value As String)
            m_Text = value
            Geaendert()
        End Set
    End Property

    Protected Sub Geaendert()
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(""))
    End Sub
End Class

''' <summary>
''' A grid that shows the rows of a list and writes what the user enters into them: the date, the
''' entry of a catalog read from a file in the templates folder, and the text, then the columns
''' that a grid adds. Zeilen_geaendert is raised on every change of the rows.
''' </summary>
Public MustInherit Class ListenDataGrid(Of TEintrag As ListenEintrag)
    Inherits UserControl

    Private ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None}
    Private ReadOnly KatalogSpalte As New DataGridViewComboBoxColumn With {.DropDownWidth = 450, .Width = 90}
    Protected Katalog As DataTable
    Private m_Liste As BindingList(Of TEintrag)
    Private m_Datei As String
    Private ReadOnly m_Lesen As New List(Of Func(Of TEintrag, Object))
    Private ReadOnly m_Schreiben As New List(Of Action(Of TEintrag, Object))
    ''' <summary>Set while the grid and the list are brought in line, in either direction.</summary>
    Private m_Abgleich As Boolean

    Public Event Zeilen_geaendert()

    Protected Sub New(ByVal Liste As BindingList(Of TEintrag), ByVal KatalogTitel As String, ByVal TextTitel As String)
        m_Liste = Liste
        Dim SpalteDatum As New DataGridViewTextBoxColumn With {.HeaderText = "Datum", .Width = 80, .ValueType = GetType(Date)}
        SpalteDatum.DefaultCellStyle.Format = "d"
        SpalteHinzufuegen(SpalteDatum, Function(Eintrag) Eintrag.Datum, Sub(Eintrag, Wert) Eintrag.Datum = CDate(Wert))
        KatalogSpalte.HeaderText = KatalogTitel
        SpalteHinzufuegen(KatalogSpalte, Function(Eintrag) If(Katalogeintrag(Eintrag) Is Nothing, Nothing, Katalogeintrag(Eintrag).ToString()),
                          Sub(Eintrag, Wert) KatalogeintragWaehlen(Eintrag, CStr(Wert)))
        SpalteHinzufuegen(New DataGridViewTextBoxColumn With {.HeaderText = TextTitel, .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill},
                          Function(Eintrag) Eintrag.Text, Sub(Eintrag, Wert) Eintrag.Text = CStr(Wert))
        AddHandler m_Liste.ListChanged, AddressOf Liste_ListChanged
        AddHandler Grid.CellValueChanged, AddressOf Grid_CellValueChanged
        AddHandler Grid.UserDeletingRow, AddressOf Grid_UserDeletingRow
        AddHandler Grid.DataError, Sub(sender, e) e.Cancel = True
        Controls.Add(Grid)
    End Sub

    ''' <summary>A column showing what Lesen gives; what the user enters goes through Schreiben, or nowhere for a read-only column.</summary>
    Protected Sub SpalteHinzufuegen(ByVal Spalte As DataGridViewColumn, ByVal Lesen As Func(Of TEintrag, Object), Optional ByVal Schreiben As Action(Of TEintrag, Object) = Nothing)
        Spalte.ReadOnly = Schreiben Is Nothing
        Grid.Columns.Add(Spalte)
        m_Lesen.Add(Lesen)
        m_Schreiben.Add(Schreiben)
    End Sub

    ''' <summary>Reads the catalog from the file of that name in the templates folder.</summary>
    Protected Sub KatalogLesen(ByVal VorlagenPfad As String, ByVal Dateiname As String)
        m_Datei = Path.Combine(VorlagenPfad, Dateiname)
        Dim Daten As New DataSet
        Daten.ReadXml(m_Datei)
        Katalog = Daten.Tables(0)
        KatalogAnzeigen()
    End Sub

    ''' <summary>Opens the catalog for editing in a table dialog and saves it back to its file.</summary>
    Protected Sub KatalogBearbeiten(ByVal Titel As String)
        If Not TabellenDialog.Bearbeiten(Katalog, Titel) Then Return
        Katalog.DataSet.WriteXml(m_Datei)
        KatalogAnzeigen()
    End Sub

    ''' <summary>Builds the catalog's entries from Katalog and returns them, to be offered in the grid.</summary>
    Protected MustOverride Function KatalogUebernehmen() As IEnumerable(Of Object)

    ''' <summary>The catalog entry that the row names, or Nothing.</summary>
    Protected MustOverride Function Katalogeintrag(ByVal Eintrag As TEintrag) As Object

    ''' <summary>Gives the row the catalog entry shown as Anzeige.</summary>
    Protected MustOverride Sub KatalogeintragWaehlen(ByVal Eintrag As TEintrag, ByVal Anzeige As String)

    Private Sub KatalogAnzeigen()
        KatalogSpalte.Items.Clear()
        KatalogSpalte.Items.AddRange(KatalogUebernehmen().Select(Function(k) k.ToString()).ToArray())
    End Sub

    Private Sub Liste_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
        If Not m_Abgleich Then
            m_Abgleich = True
            If e.ListChangedType = ListChangedType.ItemChanged AndAlso e.NewIndex < Grid.Rows.Count AndAlso Not Grid.Rows(e.NewIndex).IsNewRow Then
                ZeileAnzeigen(e.NewIndex)
            Else
                Grid.Rows.Clear()
                For i As Integer = 0 To m_Liste.Count - 1
                    Grid.Rows.Add()
                    ZeileAnzeigen(i)
                Next
            End If
            m_Abgleich = False
        End If
        ListeGeaendert()
    End Sub

    ''' <summary>Raises the grid's events after a change of the rows.</summary>
    Protected Overridable Sub ListeGeaendert()
        RaiseEvent Zeilen_geaendert()
    End Sub

    Private Sub ZeileAnzeigen(ByVal Index As Integer)
        For c As Integer = 0 To m_Lesen.Count - 1
            Grid.Rows(Index).Cells(c).Value = m_Lesen(c)(m_Liste(Index))
        Next
    End Sub

    Private Sub Grid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        If m_Abgleich OrElse e.RowIndex < 0 OrElse m_Schreiben(e.ColumnIndex) Is Nothing Then Return
        m_Abgleich = True
        If e.RowIndex >= m_Liste.Count Then m_Liste.AddNew()
        Dim Zelle As DataGridViewCell = Grid.Rows(e.RowIndex).Cells(e.ColumnIndex)
        ' While the cell is still being edited, its Value may not hold the entry yet.
        Try
            m_Schreiben(e.ColumnIndex)(m_Liste(e.RowIndex), If(Zelle.IsInEditMode, Zelle.EditedFormattedValue, Zelle.Value))
        Catch ex As InvalidCastException
            ' An entry that doesn't parse leaves the row as it was.
        End Try
        ZeileAnzeigen(e.RowIndex)
        m_Abgleich = False
    End Sub

    Private Sub Grid_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs)
        If e.Row.Index >= m_Liste.Count Then Return
        m_Abgleich = True
        m_Liste.RemoveAt(e.Row.Index)
        m_Abgleich = False
    End Sub
End Class
