' Stand-in for the host program's plug-in library: the letter model that the plug-ins fill.

Public Enum TextFormats
    Standard
    bold
    Fett = bold
    Standard_Fett = bold
End Enum

Public Enum ParagraphAlignments
    Left
    Right
    Justified
    Justify = Justified
    absatzblock = Justified
End Enum

Public Enum TableCellBorderStyles
    None
    Thin
    Solid
End Enum

Public Enum TableCellVerticalAlignments
    Top
End Enum

<Serializable()> _
Public Class TextEintrag
    Public Text As String
    Public Format As TextFormats

    Public Sub New(ByVal Text As String, Optional ByVal Format As TextFormats = TextFormats.Standard)
        Me.Text = Text
        Me.Format = Format
    End Sub
End Class

<Serializable()> _
Public Class TextParagraph
    Public Alignment As ParagraphAlignments = ParagraphAlignments.Left
    Public TextEintraege As New List(Of TextEintrag)
End Class

<Serializable()> _
Public Class TableCellBorders
    Public BottomBorder As TableCellBorderStyles = TableCellBorderStyles.None
End Class

<Serializable()> _
Public Class TableCell
    Public Paragraph As New TextParagraph
    Public Borders As New TableCellBorders
    Public VerticalAlignment As TableCellVerticalAlignments = TableCellVerticalAlignments.Top

    Public ReadOnly Property TextEintraege() As List(Of TextEintrag)
        Get
            Return Paragraph.TextEintraege
        End Get
    End Property
End Class

<Serializable()> _
Public Class Table
    Private m_Cells(,) As TableCell

    Public Sub New(ByVal Rows As Integer, ByVal Columns As Integer)
        ReDim m_Cells(Rows - 1, Columns - 1)
        For r As Integer = 0 To Rows - 1
            For c As Integer = 0 To Columns - 1
                m_Cells(r, c) = New TableCell
            Next
        Next
    End Sub

    Public ReadOnly Property NumRows() As Integer
        Get
            Return m_Cells.GetLength(0)
        End Get
    End Property

    Public ReadOnly Property NumColumns() As Integer
        Get
            Return m_Cells.GetLength(1)
        End Get
    End Property

    Public ReadOnly Property Cells(ByVal Row As Integer, ByVal Column As Integer) As TableCell
        Get
            Return m_Cells(Row, Column)
        End Get
    End Property

    ''' <summary>
    ''' Draws a line across the whole table below the row, or above it when Below is False.
    ''' </summary>
    Public Sub SetHorizontalLine(ByVal Row As Integer, ByVal Below As Boolean, ByVal Style As TableCellBorderStyles)
        If Not Below Then Row -= 1
        If Row < 0 Then Return
        For c As Integer = 0 To NumColumns - 1
            m_Cells(Row, c).Borders.BottomBorder = Style
        Next
    End Sub
End Class
