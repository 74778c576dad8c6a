Partial Class BasisDataSet
    Partial Class EinfachDataTable

        ''' <summary>
        ''' Handles this table's EinfachRowChanging event with an empty body, so rows change
        ''' unaltered.
        ''' </summary>
        Private Sub EinfachDataTable_EinfachRowChanging(ByVal sender As System.Object, ByVal e As EinfachRowChangeEvent) Handles Me.EinfachRowChanging

        End Sub

    End Class

End Class
