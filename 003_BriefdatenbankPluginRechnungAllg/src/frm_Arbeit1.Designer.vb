<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Arbeit1
    Inherits Common.frm_Plugin_RechnungBase

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.MWStAlphaNumericTextBox = New Common.ValidatedControls.AlphaNumericTextBox
        Me.MehrwertsteuerCheckBox = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PostenDataGridView1 = New Common.PostenDataGridView
        Me.PanelAbRechnung.SuspendLayout()
        Me.PanelKonto.SuspendLayout()
        Me.PanelContent.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.PanelBriefdatum.SuspendLayout()
        Me.PanelFormButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelAbRechnung
        '
        Me.PanelAbRechnung.Controls.Add(Me.MWStAlphaNumericTextBox)
        Me.PanelAbRechnung.Controls.Add(Me.MehrwertsteuerCheckBox)
        Me.PanelAbRechnung.Location = New System.Drawing.Point(0, 131)
        Me.PanelAbRechnung.Size = New System.Drawing.Size(506, 142)
        Me.PanelAbRechnung.Controls.SetChildIndex(Me.PanelKonto, 0)
        Me.PanelAbRechnung.Controls.SetChildIndex(Me.MehrwertsteuerCheckBox, 0)
        Me.PanelAbRechnung.Controls.SetChildIndex(Me.MWStAlphaNumericTextBox, 0)
        '
        'PanelKonto
        '
        Me.PanelKonto.Location = New System.Drawing.Point(6, 43)
        '
        'KontenAuswahl1
        '
        Me.KontenAuswahl1.LabelsVisible = True
        '
        'PanelContent
        '
        Me.PanelContent.Controls.Add(Me.Label4)
        Me.PanelContent.Controls.Add(Me.PostenDataGridView1)
        Me.PanelContent.Size = New System.Drawing.Size(506, 131)
        '
        'PanelButtons
        '
        Me.PanelButtons.Location = New System.Drawing.Point(0, 464)
        '
        'PanelBottom
        '
        Me.PanelBottom.Size = New System.Drawing.Size(506, 273)
        '
        'MWStAlphaNumericTextBox
        '
        Me.MWStAlphaNumericTextBox.allowedChars = "1234567890,"
        Me.MWStAlphaNumericTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MWStAlphaNumericTextBox.ControlDescription = ""
        Me.MWStAlphaNumericTextBox.ErrorControlIndex = 0
        Me.MWStAlphaNumericTextBox.FilterChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MWStAlphaNumericTextBox.Location = New System.Drawing.Point(412, 6)
        Me.MWStAlphaNumericTextBox.Name = "MWStAlphaNumericTextBox"
        Me.MWStAlphaNumericTextBox.Size = New System.Drawing.Size(85, 20)
        Me.MWStAlphaNumericTextBox.Status = Common.ValidatedControls.TextBoxStaten._Initial
        Me.MWStAlphaNumericTextBox.SuppressEvents = False
        Me.MWStAlphaNumericTextBox.TabIndex = 21
        Me.MWStAlphaNumericTextBox.TextMaxLength = CType(1000, Long)
        Me.MWStAlphaNumericTextBox.TextMinLength = CType(1, Long)
        Me.MWStAlphaNumericTextBox.TextNullAllowed = False
        '
        'MehrwertsteuerCheckBox
        '
        Me.MehrwertsteuerCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MehrwertsteuerCheckBox.AutoSize = True
        Me.MehrwertsteuerCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MehrwertsteuerCheckBox.Location = New System.Drawing.Point(320, 6)
        Me.MehrwertsteuerCheckBox.Name = "MehrwertsteuerCheckBox"
        Me.MehrwertsteuerCheckBox.Size = New System.Drawing.Size(59, 17)
        Me.MehrwertsteuerCheckBox.TabIndex = 20
        Me.MehrwertsteuerCheckBox.Text = "MWSt."
        Me.MehrwertsteuerCheckBox.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Posten"
        '
        'PostenDataGridView1
        '
        Me.PostenDataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PostenDataGridView1.Location = New System.Drawing.Point(79, 6)
        Me.PostenDataGridView1.Name = "PostenDataGridView1"
        Me.PostenDataGridView1.Size = New System.Drawing.Size(418, 125)
        Me.PostenDataGridView1.TabIndex = 17
        '
        'frm_Arbeit1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(512, 519)
        Me.Name = "frm_Arbeit1"
        Me.PanelAbRechnung.ResumeLayout(False)
        Me.PanelAbRechnung.PerformLayout()
        Me.PanelKonto.ResumeLayout(False)
        Me.PanelContent.ResumeLayout(False)
        Me.PanelContent.PerformLayout()
        Me.PanelButtons.ResumeLayout(False)
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelBriefdatum.ResumeLayout(False)
        Me.PanelBriefdatum.PerformLayout()
        Me.PanelFormButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MWStAlphaNumericTextBox As Briefdatenbank.Plugin.Common.ValidatedControls.AlphaNumericTextBox
    Friend WithEvents MehrwertsteuerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PostenDataGridView1 As Briefdatenbank.Plugin.Common.PostenDataGridView
End Class
