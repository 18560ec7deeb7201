Module Protection
    Public Function fichier_present(ByVal chemin As String, ByVal nom_de_fichier As String) As Boolean

        ' Adds a backslash only when it is missing, so both "C:\dir" and "C:\dir\" become
        ' "C:\dir\name".
        If Microsoft.VisualBasic.Right$(chemin, 1) <> "\" Then
            chemin = chemin & "\"
        End If

        Dim resultat As String = ""

        resultat = Microsoft.VisualBasic.Dir(chemin & nom_de_fichier)

        ' Dir returns the matched name or an empty string, and the comparison ignores case.
        If UCase(resultat) = UCase(nom_de_fichier) Then
            fichier_present = True
        Else
            fichier_present = False
        End If

    End Function
End Module
