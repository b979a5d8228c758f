' Adds a handler to the project table that runs as column values change and checks whether the
' changed column is FNAME, ignoring case under Option Compare Text.
Option Compare Text

Partial Class PROJDATADataSet
    Partial Class ProjekteDataTable

        ''' <summary>
        ''' Raised before the proposed value in e is stored in the row.
        ''' </summary>
        Private Sub ProjekteDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

            If (e.Column.ColumnName = Me.FNAMEColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
