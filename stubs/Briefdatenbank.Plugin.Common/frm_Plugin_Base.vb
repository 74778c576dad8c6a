' Stand-in for the host program's plug-in library: the dialog that every plug-in form inherits.

''' <summary>
''' The letter date and subject on top, the plug-in's content in PanelBottom, OK and cancel below.
''' OK closes the dialog after the plug-in's own OK handlers have run; cancel, or closing the
''' window, leaves Result Nothing.
''' </summary>
Public Class frm_Plugin_Base
    Inherits Form
    Implements IPlugInForm

    Protected m_Result As PlugInResult
    ''' <summary>True until the plug-in's DatenUebernahme has loaded its values.</summary>
    Protected m_Initialisierung As Boolean = True

    Public WithEvents LabelBeschreibung As New Label
    Public WithEvents PanelBriefdatum As New Panel
    Public WithEvents BriefdatumLabel As New Label
    Public WithEvents BriefdatumDateTextBox As New ValidatedControls.DateTextBox
    Public WithEvents PanelBetreff As New Panel
    Public WithEvents BetreffLabel As New Label
    Public WithEvents BetreffTextBox As New TextBox
    Public WithEvents PanelBottom As New Panel
    Public WithEvents PanelButtons As New Panel
    Public WithEvents PanelFormButtons As New Panel
    Public WithEvents ButtonOK As New Button
    Public WithEvents ButtonAbbrechen As New Button

    Public Sub New()
        SuspendLayout()
        ' The panels get their sizes before their controls, so that anchored controls keep their
        ' distance to the right edge as the plug-ins' designers placed them.
        Padding = New Padding(3)
        ClientSize = New Size(512, 477)
        LabelBeschreibung.Dock = DockStyle.Top
        LabelBeschreibung.Size = New Size(506, 26)
        LabelBeschreibung.Padding = New Padding(6, 6, 6, 0)

        PanelBriefdatum.Dock = DockStyle.Top
        PanelBriefdatum.Size = New Size(506, 26)
        PanelBriefdatum.Padding = New Padding(9, 3, 9, 3)
        BriefdatumLabel.Text = "Briefdatum"
        BriefdatumLabel.AutoSize = True
        BriefdatumLabel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        BriefdatumLabel.Location = New Point(330, 6)
        BriefdatumDateTextBox.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        BriefdatumDateTextBox.Location = New Point(412, 3)
        BriefdatumDateTextBox.Size = New Size(85, 20)
        BriefdatumDateTextBox.DateMinimum = New Date(1900, 1, 1)
        BriefdatumDateTextBox.DateMaximum = New Date(2100, 1, 1)
        PanelBriefdatum.Controls.Add(BriefdatumLabel)
        PanelBriefdatum.Controls.Add(BriefdatumDateTextBox)

        PanelBetreff.Dock = DockStyle.Top
        PanelBetreff.Size = New Size(506, 50)
        BetreffLabel.Text = "Betreff"
        BetreffLabel.AutoSize = True
        BetreffLabel.Location = New Point(9, 6)
        BetreffTextBox.Multiline = True
        BetreffTextBox.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        BetreffTextBox.Location = New Point(79, 3)
        BetreffTextBox.Size = New Size(418, 44)
        PanelBetreff.Controls.Add(BetreffLabel)
        PanelBetreff.Controls.Add(BetreffTextBox)

        PanelBottom.Dock = DockStyle.Fill
        PanelBottom.Size = New Size(506, 342)
        PanelButtons.Dock = DockStyle.Bottom
        PanelButtons.Size = New Size(506, 33)
        PanelFormButtons.Dock = DockStyle.Right
        PanelFormButtons.Size = New Size(165, 33)
        ButtonOK.Text = "OK"
        ButtonOK.Location = New Point(3, 5)
        ButtonOK.DialogResult = DialogResult.OK
        ButtonAbbrechen.Text = "Abbrechen"
        ButtonAbbrechen.Location = New Point(84, 5)
        ButtonAbbrechen.DialogResult = DialogResult.Cancel
        PanelFormButtons.Controls.Add(ButtonOK)
        PanelFormButtons.Controls.Add(ButtonAbbrechen)
        PanelButtons.Controls.Add(PanelFormButtons)

        Controls.Add(PanelBottom)
        Controls.Add(PanelButtons)
        Controls.Add(PanelBetreff)
        Controls.Add(PanelBriefdatum)
        Controls.Add(LabelBeschreibung)
        CancelButton = ButtonAbbrechen
        StartPosition = FormStartPosition.CenterScreen
        ResumeLayout(True)
    End Sub

    Public Overridable Sub DatenUebernahme(ByVal Daten As PlugInUebergabeDaten)
        Text = Daten.FormText
        LabelBeschreibung.Text = Daten.FormBeschreibung
        BetreffTextBox.Text = Daten.Betreff
        BriefdatumDateTextBox.Text = Date.Today.ToShortDateString
        m_Result = New PlugInResult
    End Sub

    ''' <summary>Reads into the form's members what its controls hold, without raising events.</summary>
    Public Overridable Sub Werte_OhneEventsLesen()
    End Sub

    Public Overridable Function CheckOK() As Boolean
        Return BriefdatumDateTextBox.ErrorMessage = ""
    End Function

    Public Overridable Sub MakeOKCheck()
        ButtonOK.Enabled = CheckOK()
    End Sub

    Private ReadOnly Property PlugInForm_Result() As PlugInResult Implements IPlugInForm.Result
        Get
            Return m_Result
        End Get
    End Property

    Private Sub Eingabe_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BriefdatumDateTextBox.TextChanged, BetreffTextBox.TextChanged
        If Not m_Initialisierung Then MakeOKCheck()
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        If DialogResult <> DialogResult.OK Then m_Result = Nothing
        MyBase.OnFormClosed(e)
    End Sub
End Class
