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
        Me.VerstorbenDateTextBox = New Briefdatenbank.Plugin.Common.ValidatedControls.DateTextBox()
        Me.LabelVerstorben = New System.Windows.Forms.Label()
        Me.GeborenDateTextBox = New Briefdatenbank.Plugin.Common.ValidatedControls.DateTextBox()
        Me.LabelGeboren = New System.Windows.Forms.Label()
        Me.weiblichCheckBox = New System.Windows.Forms.CheckBox()
        Me.LabelWohnhaft = New System.Windows.Forms.Label()
        Me.WohnhaftAlphaNumericTextBox = New Briefdatenbank.Plugin.Common.ValidatedControls.AlphaNumericTextBox()
        Me.LabelVorname = New System.Windows.Forms.Label()
        Me.VornameAlphaNumericTextBox = New Briefdatenbank.Plugin.Common.ValidatedControls.AlphaNumericTextBox()
        Me.LabelNachname = New System.Windows.Forms.Label()
        Me.NachnameAlphaNumericTextBox = New Briefdatenbank.Plugin.Common.ValidatedControls.AlphaNumericTextBox()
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
        Me.PanelAbRechnung.Location = New System.Drawing.Point(0, 101)
        '
        'KontenAuswahl1
        '
        Me.KontenAuswahl1.LabelsVisible = True
        '
        'ComboBoxFaktor
        '
        Me.ComboBoxFaktor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'PanelContent
        '
        Me.PanelContent.Controls.Add(Me.VerstorbenDateTextBox)
        Me.PanelContent.Controls.Add(Me.LabelVerstorben)
        Me.PanelContent.Controls.Add(Me.GeborenDateTextBox)
        Me.PanelContent.Controls.Add(Me.LabelGeboren)
        Me.PanelContent.Controls.Add(Me.weiblichCheckBox)
        Me.PanelContent.Controls.Add(Me.LabelWohnhaft)
        Me.PanelContent.Controls.Add(Me.WohnhaftAlphaNumericTextBox)
        Me.PanelContent.Controls.Add(Me.LabelVorname)
        Me.PanelContent.Controls.Add(Me.VornameAlphaNumericTextBox)
        Me.PanelContent.Controls.Add(Me.LabelNachname)
        Me.PanelContent.Controls.Add(Me.NachnameAlphaNumericTextBox)
        Me.PanelContent.Size = New System.Drawing.Size(506, 101)
        '
        'PanelButtons
        '
        Me.PanelButtons.Location = New System.Drawing.Point(0, 454)
        '
        'PanelBottom
        '
        Me.PanelBottom.Size = New System.Drawing.Size(506, 263)
        '
        'VerstorbenDateTextBox
        '
        Me.VerstorbenDateTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerstorbenDateTextBox.ControlDescription = ""
        Me.VerstorbenDateTextBox.DateMaximum = New Date(2100, 1, 1, 0, 0, 0, 0)
        Me.VerstorbenDateTextBox.DateMinimum = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.VerstorbenDateTextBox.DateSpecialNullErlaubt = False
        Me.VerstorbenDateTextBox.ErrorControlIndex = 0
        Me.VerstorbenDateTextBox.Location = New System.Drawing.Point(412, 29)
        Me.VerstorbenDateTextBox.Name = "VerstorbenDateTextBox"
        Me.VerstorbenDateTextBox.Size = New System.Drawing.Size(85, 20)
        Me.VerstorbenDateTextBox.Status = Briefdatenbank.Plugin.Common.ValidatedControls.TextBoxStaten.is_Null
        Me.VerstorbenDateTextBox.SuppressEvents = False
        Me.VerstorbenDateTextBox.TabIndex = 54
        Me.VerstorbenDateTextBox.TextNullAllowed = False
        '
        'LabelVerstorben
        '
        Me.LabelVerstorben.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelVerstorben.AutoSize = True
        Me.LabelVerstorben.Location = New System.Drawing.Point(349, 32)
        Me.LabelVerstorben.Name = "LabelVerstorben"
        Me.LabelVerstorben.Size = New System.Drawing.Size(57, 13)
        Me.LabelVerstorben.TabIndex = 53
        Me.LabelVerstorben.Text = "verstorben"
        '
        'GeborenDateTextBox
        '
        Me.GeborenDateTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeborenDateTextBox.ControlDescription = ""
        Me.GeborenDateTextBox.DateMaximum = New Date(2100, 1, 1, 0, 0, 0, 0)
        Me.GeborenDateTextBox.DateMinimum = New Date(1800, 1, 1, 0, 0, 0, 0)
        Me.GeborenDateTextBox.DateSpecialNullErlaubt = False
        Me.GeborenDateTextBox.ErrorControlIndex = 0
        Me.GeborenDateTextBox.Location = New System.Drawing.Point(412, 6)
        Me.GeborenDateTextBox.Name = "GeborenDateTextBox"
        Me.GeborenDateTextBox.Size = New System.Drawing.Size(85, 20)
        Me.GeborenDateTextBox.Status = Briefdatenbank.Plugin.Common.ValidatedControls.TextBoxStaten.is_Null
        Me.GeborenDateTextBox.SuppressEvents = False
        Me.GeborenDateTextBox.TabIndex = 52
        Me.GeborenDateTextBox.TextNullAllowed = False
        '
        'LabelGeboren
        '
        Me.LabelGeboren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelGeboren.AutoSize = True
        Me.LabelGeboren.Location = New System.Drawing.Point(349, 9)
        Me.LabelGeboren.Name = "LabelGeboren"
        Me.LabelGeboren.Size = New System.Drawing.Size(46, 13)
        Me.LabelGeboren.TabIndex = 51
        Me.LabelGeboren.Text = "geboren"
        '
        'weiblichCheckBox
        '
        Me.weiblichCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.weiblichCheckBox.AutoSize = True
        Me.weiblichCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.weiblichCheckBox.Location = New System.Drawing.Point(274, 9)
        Me.weiblichCheckBox.Name = "weiblichCheckBox"
        Me.weiblichCheckBox.Size = New System.Drawing.Size(64, 17)
        Me.weiblichCheckBox.TabIndex = 50
        Me.weiblichCheckBox.Text = "weiblich"
        Me.weiblichCheckBox.UseVisualStyleBackColor = True
        '
        'LabelWohnhaft
        '
        Me.LabelWohnhaft.AutoSize = True
        Me.LabelWohnhaft.Location = New System.Drawing.Point(9, 55)
        Me.LabelWohnhaft.Name = "LabelWohnhaft"
        Me.LabelWohnhaft.Size = New System.Drawing.Size(51, 13)
        Me.LabelWohnhaft.TabIndex = 49
        Me.LabelWohnhaft.Text = "wohnhaft"
        '
        'WohnhaftAlphaNumericTextBox
        '
        Me.WohnhaftAlphaNumericTextBox.allowedChars = "ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÜabcdefghijklmnopqrstuvwxyzäöüß1234567890 '()-/&+._,"
        Me.WohnhaftAlphaNumericTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WohnhaftAlphaNumericTextBox.ControlDescription = ""
        Me.WohnhaftAlphaNumericTextBox.ErrorControlIndex = 0
        Me.WohnhaftAlphaNumericTextBox.FilterChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.WohnhaftAlphaNumericTextBox.Location = New System.Drawing.Point(79, 52)
        Me.WohnhaftAlphaNumericTextBox.Multiline = True
        Me.WohnhaftAlphaNumericTextBox.Name = "WohnhaftAlphaNumericTextBox"
        Me.WohnhaftAlphaNumericTextBox.Size = New System.Drawing.Size(418, 44)
        Me.WohnhaftAlphaNumericTextBox.Status = Briefdatenbank.Plugin.Common.ValidatedControls.TextBoxStaten.is_Null
        Me.WohnhaftAlphaNumericTextBox.SuppressEvents = False
        Me.WohnhaftAlphaNumericTextBox.TabIndex = 48
        Me.WohnhaftAlphaNumericTextBox.TextMaxLength = CType(1000, Long)
        Me.WohnhaftAlphaNumericTextBox.TextMinLength = CType(1, Long)
        Me.WohnhaftAlphaNumericTextBox.TextNullAllowed = False
        '
        'LabelVorname
        '
        Me.LabelVorname.AutoSize = True
        Me.LabelVorname.Location = New System.Drawing.Point(9, 32)
        Me.LabelVorname.Name = "LabelVorname"
        Me.LabelVorname.Size = New System.Drawing.Size(49, 13)
        Me.LabelVorname.TabIndex = 47
        Me.LabelVorname.Text = "Vorname"
        '
        'VornameAlphaNumericTextBox
        '
        Me.VornameAlphaNumericTextBox.allowedChars = "ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÜabcdefghijklmnopqrstuvwxyzäöüß1234567890 '()-/&+._"
        Me.VornameAlphaNumericTextBox.ControlDescription = ""
        Me.VornameAlphaNumericTextBox.ErrorControlIndex = 0
        Me.VornameAlphaNumericTextBox.FilterChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VornameAlphaNumericTextBox.Location = New System.Drawing.Point(79, 29)
        Me.VornameAlphaNumericTextBox.Name = "VornameAlphaNumericTextBox"
        Me.VornameAlphaNumericTextBox.Size = New System.Drawing.Size(170, 20)
        Me.VornameAlphaNumericTextBox.Status = Briefdatenbank.Plugin.Common.ValidatedControls.TextBoxStaten.is_Null
        Me.VornameAlphaNumericTextBox.SuppressEvents = False
        Me.VornameAlphaNumericTextBox.TabIndex = 46
        Me.VornameAlphaNumericTextBox.TextMaxLength = CType(1000, Long)
        Me.VornameAlphaNumericTextBox.TextMinLength = CType(1, Long)
        Me.VornameAlphaNumericTextBox.TextNullAllowed = False
        '
        'LabelNachname
        '
        Me.LabelNachname.AutoSize = True
        Me.LabelNachname.Location = New System.Drawing.Point(9, 9)
        Me.LabelNachname.Name = "LabelNachname"
        Me.LabelNachname.Size = New System.Drawing.Size(59, 13)
        Me.LabelNachname.TabIndex = 45
        Me.LabelNachname.Text = "Nachname"
        '
        'NachnameAlphaNumericTextBox
        '
        Me.NachnameAlphaNumericTextBox.allowedChars = "ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÜabcdefghijklmnopqrstuvwxyzäöüß1234567890 '()-/&+._"
        Me.NachnameAlphaNumericTextBox.ControlDescription = ""
        Me.NachnameAlphaNumericTextBox.ErrorControlIndex = 0
        Me.NachnameAlphaNumericTextBox.FilterChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NachnameAlphaNumericTextBox.Location = New System.Drawing.Point(79, 6)
        Me.NachnameAlphaNumericTextBox.Name = "NachnameAlphaNumericTextBox"
        Me.NachnameAlphaNumericTextBox.Size = New System.Drawing.Size(170, 20)
        Me.NachnameAlphaNumericTextBox.Status = Briefdatenbank.Plugin.Common.ValidatedControls.TextBoxStaten.is_Null
        Me.NachnameAlphaNumericTextBox.SuppressEvents = False
        Me.NachnameAlphaNumericTextBox.TabIndex = 44
        Me.NachnameAlphaNumericTextBox.TextMaxLength = CType(1000, Long)
        Me.NachnameAlphaNumericTextBox.TextMinLength = CType(1, Long)
        Me.NachnameAlphaNumericTextBox.TextNullAllowed = False
        '
        'frm_Arbeit1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(512, 509)
        Me.Name = "frm_Arbeit1"
        Me.PanelAbRechnung.ResumeLayout(False)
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

    Protected Friend WithEvents VerstorbenDateTextBox As Common.ValidatedControls.DateTextBox
    Protected Friend WithEvents LabelVerstorben As System.Windows.Forms.Label
    Protected Friend WithEvents GeborenDateTextBox As Common.ValidatedControls.DateTextBox
    Protected Friend WithEvents LabelGeboren As System.Windows.Forms.Label
    Friend WithEvents weiblichCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LabelWohnhaft As System.Windows.Forms.Label
    Friend WithEvents WohnhaftAlphaNumericTextBox As Common.ValidatedControls.AlphaNumericTextBox
    Friend WithEvents LabelVorname As System.Windows.Forms.Label
    Friend WithEvents VornameAlphaNumericTextBox As Common.ValidatedControls.AlphaNumericTextBox
    Friend WithEvents LabelNachname As System.Windows.Forms.Label
    Friend WithEvents NachnameAlphaNumericTextBox As Common.ValidatedControls.AlphaNumericTextBox


End Class
