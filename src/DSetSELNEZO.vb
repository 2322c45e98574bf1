' Handles ColumnChanging of the U_DOGOVOR_IN_PART table with a handler that takes no action.
Partial Class DSetSELNEZO
    Partial Class U_DOGOVOR_IN_PARTDataTable

        Private Sub U_DOGOVOR_IN_PARTDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

        End Sub

    End Class

End Class
