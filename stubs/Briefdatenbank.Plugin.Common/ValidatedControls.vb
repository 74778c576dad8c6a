' Stand-in for the host program's plug-in library: text boxes that check their own text.

Namespace ValidatedControls

    Public Interface IValidatedControl
        ReadOnly Property ErrorMessage() As String
    End Interface

    Public Enum TextBoxStaten
        _Initial
        is_Null
    End Enum

    ''' <summary>
    ''' ErrorMessage is "" exactly when the text passes the box's rules, else it says what is
    ''' wrong; a box whose text fails is tinted.
    ''' </summary>
    Public MustInherit Class ValidatedTextBox
        Inherits TextBox
        Implements IValidatedControl

        Public Property ControlDescription As String = ""
        Public Property ErrorControlIndex As Integer
        Public Property Status As TextBoxStaten = TextBoxStaten._Initial
        Public Property SuppressEvents As Boolean
        Public Property TextNullAllowed As Boolean

        Public ReadOnly Property ErrorMessage() As String Implements IValidatedControl.ErrorMessage
            Get
                If Text = "" Then Return If(TextNullAllowed, "", "Eine Eingabe ist erforderlich.")
                Return TextFehler()
            End Get
        End Property

        Protected MustOverride Function TextFehler() As String

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            BackColor = If(ErrorMessage = "", SystemColors.Window, Color.MistyRose)
            MyBase.OnTextChanged(e)
        End Sub
    End Class

    Public Class AlphaNumericTextBox
        Inherits ValidatedTextBox

        Public Property allowedChars As String = ""
        Public Property FilterChar As Char
        Public Property TextMinLength As Long
        Public Property TextMaxLength As Long = 1000

        Public Event Changed(ByVal Sender As IValidatedControl, ByVal ErrorControlIndex As Integer, ByVal ErrorMessage As String, ByVal ValidatedValue As String)

        Protected Overrides Function TextFehler() As String
            If Text.Length < TextMinLength Then Return "Mindestens " & TextMinLength & " Zeichen sind erforderlich."
            If Text.Length > TextMaxLength Then Return "Höchstens " & TextMaxLength & " Zeichen sind erlaubt."
            If allowedChars <> "" Then
                For Each c As Char In Text
                    If allowedChars.IndexOf(c) < 0 AndAlso Not Char.IsControl(c) Then Return "Das Zeichen '" & c & "' ist nicht erlaubt."
                Next
            End If
            Return ""
        End Function

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not SuppressEvents Then RaiseEvent Changed(Me, ErrorControlIndex, ErrorMessage, Text)
        End Sub
    End Class

    Public Class DateTextBox
        Inherits ValidatedTextBox

        Public Property DateMinimum As Date = Date.MinValue
        Public Property DateMaximum As Date = Date.MaxValue
        Public Property DateSpecialNullErlaubt As Boolean

        Protected Overrides Function TextFehler() As String
            Dim Datum As Date
            If Not Date.TryParse(Text, Datum) Then Return "'" & Text & "' ist kein Datum."
            If Datum < DateMinimum OrElse Datum > DateMaximum Then Return "Das Datum liegt nicht zwischen " & DateMinimum.ToShortDateString & " und " & DateMaximum.ToShortDateString & "."
            Return ""
        End Function
    End Class

End Namespace
