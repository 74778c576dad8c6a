' Stand-in for the host program's plug-in library: the typed data set of free invoice items.

Public Class PostenDataset
    Inherits DataSet

    Private m_Postenliste As New PostenlisteDataTable

    Public Sub New()
        Tables.Add(m_Postenliste)
    End Sub

    Public ReadOnly Property Postenliste() As PostenlisteDataTable
        Get
            Return m_Postenliste
        End Get
    End Property

    Public Class PostenlisteDataTable
        Inherits DataTable
        Implements IEnumerable

        Public Sub New()
            MyBase.New("Postenliste")
            Columns.Add("Posten", GetType(String)).DefaultValue = ""
            Columns.Add("Betrag", GetType(Decimal)).DefaultValue = 0D
        End Sub

        ''' <summary>The items' total.</summary>
        Public Function Summe() As Decimal
            Dim Ergebnis As Decimal = 0D
            For Each Zeile As PostenlisteRow In Me
                Ergebnis += Zeile.Betrag
            Next
            Return Ergebnis
        End Function

        ''' <summary>The rows that are not deleted.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Rows.Cast(Of PostenlisteRow).Where(Function(Zeile) Zeile.RowState <> DataRowState.Deleted).GetEnumerator()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PostenlisteRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PostenlisteRow)
        End Function
    End Class

    Public Class PostenlisteRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Posten() As String
            Get
                Return If(IsNull("Posten"), "", CStr(Me("Posten")))
            End Get
            Set(ByVal value As String)
                Me("Posten") = value
            End Set
        End Property

        Public Property Betrag() As Decimal
            Get
                Return If(IsNull("Betrag"), 0D, CDec(Me("Betrag")))
            End Get
            Set(ByVal value As Decimal)
                Me("Betrag") = value
            End Set
        End Property
    End Class
End Class
