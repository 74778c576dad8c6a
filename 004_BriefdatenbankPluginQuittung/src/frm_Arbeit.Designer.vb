<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Arbeit
    Inherits Briefdatenbank.Plugin.Common.frm_Plugin_Base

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
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.LabelRechnungsbetrag = New System.Windows.Forms.Label
    Me.RechnungsbetragTextBox = New System.Windows.Forms.TextBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.PostenDataGridView1 = New Briefdatenbank.Plugin.Common.PostenDataGridView
    Me.PanelButtons.SuspendLayout()
    Me.PanelBottom.SuspendLayout()
    Me.PanelBriefdatum.SuspendLayout()
    Me.PanelFormButtons.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'BriefdatumLabel
    '
    Me.BriefdatumLabel.Text = "Datum"
    '
    'PanelBottom
    '
    Me.PanelBottom.Controls.Add(Me.Label4)
    Me.PanelBottom.Controls.Add(Me.PostenDataGridView1)
    Me.PanelBottom.Controls.Add(Me.Panel1)
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.LabelRechnungsbetrag)
    Me.Panel1.Controls.Add(Me.RechnungsbetragTextBox)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(0, 193)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Padding = New System.Windows.Forms.Padding(9)
    Me.Panel1.Size = New System.Drawing.Size(506, 38)
    Me.Panel1.TabIndex = 15
    '
    'LabelRechnungsbetrag
    '
    Me.LabelRechnungsbetrag.Dock = System.Windows.Forms.DockStyle.Right
    Me.LabelRechnungsbetrag.Location = New System.Drawing.Point(317, 9)
    Me.LabelRechnungsbetrag.Name = "LabelRechnungsbetrag"
    Me.LabelRechnungsbetrag.Size = New System.Drawing.Size(95, 20)
    Me.LabelRechnungsbetrag.TabIndex = 16
    Me.LabelRechnungsbetrag.Text = "Rechnungsbetrag"
    Me.LabelRechnungsbetrag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'RechnungsbetragTextBox
    '
    Me.RechnungsbetragTextBox.Dock = System.Windows.Forms.DockStyle.Right
    Me.RechnungsbetragTextBox.Location = New System.Drawing.Point(412, 9)
    Me.RechnungsbetragTextBox.Name = "RechnungsbetragTextBox"
    Me.RechnungsbetragTextBox.ReadOnly = True
    Me.RechnungsbetragTextBox.Size = New System.Drawing.Size(85, 20)
    Me.RechnungsbetragTextBox.TabIndex = 15
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(9, 9)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(40, 13)
    Me.Label4.TabIndex = 20
    Me.Label4.Text = "Posten"
    '
    'PostenDataGridView1
    '
    Me.PostenDataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PostenDataGridView1.Location = New System.Drawing.Point(79, 6)
    Me.PostenDataGridView1.Name = "PostenDataGridView1"
    Me.PostenDataGridView1.Size = New System.Drawing.Size(418, 181)
    Me.PostenDataGridView1.TabIndex = 19
    '
    'frm_Arbeit
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(512, 477)
    Me.Name = "frm_Arbeit"
    Me.PanelButtons.ResumeLayout(False)
    Me.PanelBottom.ResumeLayout(False)
    Me.PanelBottom.PerformLayout()
    Me.PanelBriefdatum.ResumeLayout(False)
    Me.PanelBriefdatum.PerformLayout()
    Me.PanelFormButtons.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents LabelRechnungsbetrag As System.Windows.Forms.Label
    Public WithEvents RechnungsbetragTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PostenDataGridView1 As Briefdatenbank.Plugin.Common.PostenDataGridView
End Class
