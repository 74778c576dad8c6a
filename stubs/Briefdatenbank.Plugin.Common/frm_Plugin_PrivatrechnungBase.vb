' Stand-in for the host program's plug-in library: the dialog that the doctors' invoice plug-ins inherit.

''' <summary>
''' A travel allowance band of the German fee schedule for doctors: its text, and its amount.
''' </summary>
Public Class Wegegeldeintrag
    Public ReadOnly Text As String
    Public ReadOnly Summe As Decimal

    Public Sub New(ByVal Text As String, ByVal Summe As Decimal)
        Me.Text = Text
        Me.Summe = Summe
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

''' <summary>
''' The invoice dialog with the factor for the fee schedule's items, the 10 % reduction and the
''' travel allowance.
''' </summary>
Public Class frm_Plugin_PrivatrechnungBase
    Inherits frm_Plugin_RechnungBase

    Public WithEvents LabelWegegeld As New Label
    Public WithEvents ComboBoxWegegeld As New ComboBox
    Public WithEvents CheckBoxMinusZehnProzent As New CheckBox
    Public WithEvents LabelFaktor As New Label
    Public WithEvents ComboBoxFaktor As New ComboBox
    ''' <summary>The chosen travel allowance band.</summary>
    Protected m_Wegegeldeintrag As Wegegeldeintrag

    Public Sub New()
        SuspendLayout()
        LabelWegegeld.Text = "Wegegeld"
        LabelWegegeld.AutoSize = True
        LabelWegegeld.Location = New Point(6, 9)
        ComboBoxWegegeld.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxWegegeld.Location = New Point(70, 6)
        ComboBoxWegegeld.Size = New Size(170, 21)
        ComboBoxWegegeld.Items.AddRange(New Object() {
            New Wegegeldeintrag("keines", 0D),
            New Wegegeldeintrag("bis 2 km", 3.58D), New Wegegeldeintrag("bis 2 km, nachts", 7.16D),
            New Wegegeldeintrag("2 bis 5 km", 6.65D), New Wegegeldeintrag("2 bis 5 km, nachts", 10.23D),
            New Wegegeldeintrag("5 bis 10 km", 10.23D), New Wegegeldeintrag("5 bis 10 km, nachts", 15.34D),
            New Wegegeldeintrag("10 bis 25 km", 15.34D), New Wegegeldeintrag("10 bis 25 km, nachts", 25.56D)})
        ComboBoxWegegeld.SelectedIndex = 0
        CheckBoxMinusZehnProzent.Text = "10 % Ostabschlag"
        CheckBoxMinusZehnProzent.AutoSize = True
        CheckBoxMinusZehnProzent.Location = New Point(250, 8)
        LabelFaktor.Text = "Faktor"
        LabelFaktor.AutoSize = True
        LinksDavor(LabelFaktor, ComboBoxFaktor)
        ComboBoxFaktor.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        ComboBoxFaktor.Location = New Point(442, 6)
        ComboBoxFaktor.Size = New Size(55, 21)
        For Each Faktor As Decimal In {1D, 1.8D, 2.3D, 3.5D}
            ComboBoxFaktor.Items.Add(Faktor.ToString("0.0"))
        Next
        ComboBoxFaktor.SelectedIndex = 2
        PanelAbRechnung.Controls.AddRange(New Control() {LabelWegegeld, ComboBoxWegegeld, CheckBoxMinusZehnProzent, LabelFaktor, ComboBoxFaktor})
        ResumeLayout(True)
    End Sub

    Public Overrides Sub Werte_OhneEventsLesen()
        MyBase.Werte_OhneEventsLesen()
        m_Wegegeldeintrag = CType(ComboBoxWegegeld.SelectedItem, Wegegeldeintrag)
    End Sub

    ''' <summary>Runs before the plug-in's own handlers, so they see the new choice.</summary>
    Private Sub ComboBoxWegegeld_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxWegegeld.SelectedIndexChanged
        m_Wegegeldeintrag = CType(ComboBoxWegegeld.SelectedItem, Wegegeldeintrag)
    End Sub
End Class
