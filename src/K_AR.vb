Option Compare Text

Public Class K_AR

    ''' <summary>Turns the index path in t_index into the selected entry's id from TreeViewEx2.</summary>
    Sub suche_index()
    End Sub

End Class
