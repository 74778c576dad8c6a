' Extends the generated dataset's nested table by handling its own row-changing event.
Partial Class BasisDataSet


    Partial Class EinfachDataTable


        Private Sub EinfachDataTable_EinfachRowChanging(ByVal sender As Object, ByVal e As EinfachRowChangeEvent) Handles Me.EinfachRowChanging

        End Sub

    End Class

End Class
