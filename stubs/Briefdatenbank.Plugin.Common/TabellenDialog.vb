' Stand-in for the host program's plug-in library: a small dialog in which the user edits a list.

''' <summary>
''' Shows the rows of a table in a grid; on OK the table holds what the grid holds.
''' </summary>
Public Class TabellenDialog
    Inherits Form

    Public ReadOnly Grid As New DataGridView
    Public ReadOnly ButtonOK As New Button
    Public ReadOnly ButtonAbbrechen As New Button

    Private Sub New(ByVal Tabelle As DataTable, ByVal Titel As String)
        Text = Titel
        ClientSize = New Size(620, 320)
        StartPosition = FormStartPosition.CenterParent
        Dim PanelButtons As New Panel With {.Dock = DockStyle.Bottom, .Height = 33}
        ButtonOK.Text = "OK"
        ButtonOK.DialogResult = DialogResult.OK
        ButtonOK.Location = New Point(455, 5)
        ButtonAbbrechen.Text = "Abbrechen"
        ButtonAbbrechen.DialogResult = DialogResult.Cancel
        ButtonAbbrechen.Location = New Point(536, 5)
        PanelButtons.Controls.Add(ButtonOK)
        PanelButtons.Controls.Add(ButtonAbbrechen)
        Grid.Dock = DockStyle.Fill
        Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        For Each Spalte As DataColumn In Tabelle.Columns
            Grid.Columns.Add(Spalte.ColumnName, Spalte.ColumnName)
        Next
        For Each Zeile As DataRow In Tabelle.Rows
            Grid.Rows.Add(Zeile.ItemArray)
        Next
        Controls.Add(Grid)
        Controls.Add(PanelButtons)
        CancelButton = ButtonAbbrechen
    End Sub

    ''' <summary>Opens the dialog; True when the user confirmed and the table was rewritten.</summary>
    Public Shared Function Bearbeiten(ByVal Tabelle As DataTable, ByVal Titel As String) As Boolean
        Using Dialog As New TabellenDialog(Tabelle, Titel)
            If Dialog.ShowDialog() <> DialogResult.OK Then Return False
            Tabelle.Rows.Clear()
            For Each Zeile As DataGridViewRow In Dialog.Grid.Rows
                If Not Zeile.IsNewRow Then Tabelle.Rows.Add(Zeile.Cells.Cast(Of DataGridViewCell).Select(Function(Zelle) If(Zelle.Value, DBNull.Value)).ToArray())
            Next
            Return True
        End Using
    End Function
End Class
