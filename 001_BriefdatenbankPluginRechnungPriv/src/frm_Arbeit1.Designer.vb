<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Arbeit1
    Inherits Briefdatenbank.Plugin.Common.frm_Plugin_PrivatrechnungBase

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.DiagnosenDataGrid1 = New Briefdatenbank.Plugin.Common.DiagnosenDataGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.PkvLeistungsDataGrid1 = New Briefdatenbank.Plugin.Common.PKVLeistungsDataGrid
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonDiagnosen_Bearbeiten = New System.Windows.Forms.Button
        Me.ButtonLeistungen_Bearbeiten = New System.Windows.Forms.Button
        Me.SplitContainerExtraleisungen = New System.Windows.Forms.SplitContainer
        Me.PanelExtraLeistungen = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PostenDataGridView1 = New Briefdatenbank.Plugin.Common.PostenDataGridView
        Me.PanelAbRechnung.SuspendLayout()
        Me.PanelKonto.SuspendLayout()
        Me.PanelContent.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.PanelBriefdatum.SuspendLayout()
        Me.PanelFormButtons.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SplitContainerExtraleisungen.Panel1.SuspendLayout()
        Me.SplitContainerExtraleisungen.Panel2.SuspendLayout()
        Me.SplitContainerExtraleisungen.SuspendLayout()
        Me.PanelExtraLeistungen.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxWegegeld
        '
        Me.ComboBoxWegegeld.Visible = False
        '
        'ComboBoxFaktor
        '
        Me.ComboBoxFaktor.Location = New System.Drawing.Point(606, 0)
        '
        'LabelWegegeld
        '
        Me.LabelWegegeld.Visible = False
        '
        'PanelAbRechnung
        '
        Me.PanelAbRechnung.Location = New System.Drawing.Point(0, 368)
        Me.PanelAbRechnung.Size = New System.Drawing.Size(706, 162)
        '
        'PanelKonto
        '
        Me.PanelKonto.Size = New System.Drawing.Size(691, 96)
        '
        'ComboBoxFrist
        '
        Me.ComboBoxFrist.Location = New System.Drawing.Point(366, 0)
        '
        'RechnungsbetragTextBox
        '
        Me.RechnungsbetragTextBox.Location = New System.Drawing.Point(366, 0)
        '
        'KontenAuswahl1
        '
        Me.KontenAuswahl1.LabelsVisible = True
        '
        'PanelContent
        '
        Me.PanelContent.Controls.Add(Me.SplitContainerExtraleisungen)
        Me.PanelContent.Padding = New System.Windows.Forms.Padding(9, 6, 9, 6)
        Me.PanelContent.Size = New System.Drawing.Size(706, 368)
        '
        'BriefdatumLabel
        '
        Me.BriefdatumLabel.Location = New System.Drawing.Point(508, 0)
        '
        'PanelButtons
        '
        Me.PanelButtons.Controls.Add(Me.ButtonLeistungen_Bearbeiten)
        Me.PanelButtons.Controls.Add(Me.ButtonDiagnosen_Bearbeiten)
        Me.PanelButtons.Location = New System.Drawing.Point(0, 721)
        Me.PanelButtons.Size = New System.Drawing.Size(712, 33)
        Me.PanelButtons.Controls.SetChildIndex(Me.ButtonDiagnosen_Bearbeiten, 0)
        Me.PanelButtons.Controls.SetChildIndex(Me.PanelFormButtons, 0)
        Me.PanelButtons.Controls.SetChildIndex(Me.ButtonKonten_Bearbeiten, 0)
        Me.PanelButtons.Controls.SetChildIndex(Me.ButtonLeistungen_Bearbeiten, 0)
        '
        'PanelBottom
        '
        Me.PanelBottom.Size = New System.Drawing.Size(706, 530)
        '
        'PanelBriefdatum
        '
        Me.PanelBriefdatum.Size = New System.Drawing.Size(688, 20)
        '
        'PanelFormButtons
        '
        Me.PanelFormButtons.Location = New System.Drawing.Point(553, 0)
        '
        'BetreffTextBox
        '
        Me.BetreffTextBox.Size = New System.Drawing.Size(618, 44)
        '
        'BriefdatumDateTextBox
        '
        Me.BriefdatumDateTextBox.Location = New System.Drawing.Point(603, 0)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DiagnosenDataGrid1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PkvLeistungsDataGrid1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(688, 252)
        Me.SplitContainer1.SplitterDistance = 83
        Me.SplitContainer1.TabIndex = 4
        '
        'DiagnosenDataGrid1
        '
        Me.DiagnosenDataGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DiagnosenDataGrid1.Location = New System.Drawing.Point(70, 0)
        Me.DiagnosenDataGrid1.Name = "DiagnosenDataGrid1"
        Me.DiagnosenDataGrid1.Size = New System.Drawing.Size(618, 83)
        Me.DiagnosenDataGrid1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(70, 83)
        Me.Panel1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(0, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Diagnosen"
        '
        'PkvLeistungsDataGrid1
        '
        Me.PkvLeistungsDataGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PkvLeistungsDataGrid1.Location = New System.Drawing.Point(70, 0)
        Me.PkvLeistungsDataGrid1.Name = "PkvLeistungsDataGrid1"
        Me.PkvLeistungsDataGrid1.Size = New System.Drawing.Size(618, 165)
        Me.PkvLeistungsDataGrid1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(70, 165)
        Me.Panel2.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(0, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Leistungen"
        '
        'ButtonDiagnosen_Bearbeiten
        '
        Me.ButtonDiagnosen_Bearbeiten.Location = New System.Drawing.Point(122, 5)
        Me.ButtonDiagnosen_Bearbeiten.Name = "ButtonDiagnosen_Bearbeiten"
        Me.ButtonDiagnosen_Bearbeiten.Size = New System.Drawing.Size(127, 23)
        Me.ButtonDiagnosen_Bearbeiten.TabIndex = 6
        Me.ButtonDiagnosen_Bearbeiten.Text = "Diagnosen bearbeiten"
        Me.ButtonDiagnosen_Bearbeiten.UseVisualStyleBackColor = True
        '
        'ButtonLeistungen_Bearbeiten
        '
        Me.ButtonLeistungen_Bearbeiten.Location = New System.Drawing.Point(255, 5)
        Me.ButtonLeistungen_Bearbeiten.Name = "ButtonLeistungen_Bearbeiten"
        Me.ButtonLeistungen_Bearbeiten.Size = New System.Drawing.Size(127, 23)
        Me.ButtonLeistungen_Bearbeiten.TabIndex = 7
        Me.ButtonLeistungen_Bearbeiten.Text = "Leistungen bearbeiten"
        Me.ButtonLeistungen_Bearbeiten.UseVisualStyleBackColor = True
        '
        'SplitContainerExtraleisungen
        '
        Me.SplitContainerExtraleisungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerExtraleisungen.Location = New System.Drawing.Point(9, 6)
        Me.SplitContainerExtraleisungen.Name = "SplitContainerExtraleisungen"
        Me.SplitContainerExtraleisungen.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerExtraleisungen.Panel1
        '
        Me.SplitContainerExtraleisungen.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainerExtraleisungen.Panel2
        '
        Me.SplitContainerExtraleisungen.Panel2.Controls.Add(Me.PostenDataGridView1)
        Me.SplitContainerExtraleisungen.Panel2.Controls.Add(Me.PanelExtraLeistungen)
        Me.SplitContainerExtraleisungen.Size = New System.Drawing.Size(688, 356)
        Me.SplitContainerExtraleisungen.SplitterDistance = 252
        Me.SplitContainerExtraleisungen.TabIndex = 5
        '
        'PanelExtraLeistungen
        '
        Me.PanelExtraLeistungen.Controls.Add(Me.Label1)
        Me.PanelExtraLeistungen.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelExtraLeistungen.Location = New System.Drawing.Point(0, 0)
        Me.PanelExtraLeistungen.Name = "PanelExtraLeistungen"
        Me.PanelExtraLeistungen.Size = New System.Drawing.Size(70, 100)
        Me.PanelExtraLeistungen.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 31)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Extra- Leistungen"
        '
        'PostenDataGridView1
        '
        Me.PostenDataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PostenDataGridView1.Location = New System.Drawing.Point(70, 0)
        Me.PostenDataGridView1.Name = "PostenDataGridView1"
        Me.PostenDataGridView1.Size = New System.Drawing.Size(618, 100)
        Me.PostenDataGridView1.TabIndex = 18
        '
        'frm_Arbeit1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(712, 776)
        Me.Name = "frm_Arbeit1"
        Me.PanelAbRechnung.ResumeLayout(False)
        Me.PanelKonto.ResumeLayout(False)
        Me.PanelContent.ResumeLayout(False)
        Me.PanelButtons.ResumeLayout(False)
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelBriefdatum.ResumeLayout(False)
        Me.PanelBriefdatum.PerformLayout()
        Me.PanelFormButtons.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainerExtraleisungen.Panel1.ResumeLayout(False)
        Me.SplitContainerExtraleisungen.Panel2.ResumeLayout(False)
        Me.SplitContainerExtraleisungen.ResumeLayout(False)
        Me.PanelExtraLeistungen.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DiagnosenDataGrid1 As Briefdatenbank.Plugin.Common.DiagnosenDataGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PkvLeistungsDataGrid1 As Briefdatenbank.Plugin.Common.PKVLeistungsDataGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonDiagnosen_Bearbeiten As System.Windows.Forms.Button
    Friend WithEvents ButtonLeistungen_Bearbeiten As System.Windows.Forms.Button
    Friend WithEvents SplitContainerExtraleisungen As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelExtraLeistungen As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PostenDataGridView1 As Briefdatenbank.Plugin.Common.PostenDataGridView

End Class
