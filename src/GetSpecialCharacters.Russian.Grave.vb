' Maps one vowel, passed as a string, to the grave-accented Latin vowel of the same case. The
' single function checks its input against an ElseIf chain of plain Latin vowels, Cyrillic
' lookalikes and vowels with other diacritics. Each match yields one of the ten grave vowels à À è
' È ì Ì ò Ò ù Ù. Input the chain does not recognise is returned unchanged, after a call to
' showRussianSpecialCharactersShortcutsBox.
Partial Public Class GetSpecialCharacters

    Public Function changeRussianVowelToGrave(selectedLetterBehindCursor As String) As String
        ' The result starts as the input itself, so the value comes back untouched whenever no
        ' branch replaces it, including the Else path.
        Dim graveLetter = selectedLetterBehindCursor
        ' Branches are tested top to bottom and the first equal string wins. Each letter group
        ' lists the plain vowel, the grave form itself (so applying the function again keeps the
        ' same result), and then variants carrying diaeresis, breve, acute, circumflex or macron.
        If selectedLetterBehindCursor = "a" Then
            graveLetter = "à"
        ElseIf selectedLetterBehindCursor = "à" Then
            graveLetter = "à"
        ElseIf selectedLetterBehindCursor = "а" Then
            graveLetter = "à"
        ElseIf selectedLetterBehindCursor = "ä" Then
            graveLetter = "à"
        ElseIf selectedLetterBehindCursor = "ă" Then
            graveLetter = "à"
        ElseIf selectedLetterBehindCursor = "á" Then
            graveLetter = "à"
        ElseIf selectedLetterBehindCursor = "â" Then
            graveLetter = "à"
        ElseIf selectedLetterBehindCursor = "ā" Then
            graveLetter = "à"

        ElseIf selectedLetterBehindCursor = "A" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "À" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "А" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Ä" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Ă" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Á" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Â" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Ā" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Ä" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Ă" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Á" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Â" Then
            graveLetter = "À"
        ElseIf selectedLetterBehindCursor = "Ā" Then
            graveLetter = "À"

        ElseIf selectedLetterBehindCursor = "e" Then
            graveLetter = "è"
        ElseIf selectedLetterBehindCursor = "è" Then
            graveLetter = "è"
        ElseIf selectedLetterBehindCursor = "е" Then
            graveLetter = "è"
        ElseIf selectedLetterBehindCursor = "ё" Then
            graveLetter = "è"
        ElseIf selectedLetterBehindCursor = "ë" Then
            graveLetter = "è"
        ElseIf selectedLetterBehindCursor = "ĕ" Then
            graveLetter = "è"
        ElseIf selectedLetterBehindCursor = "é" Then
            graveLetter = "è"
        ElseIf selectedLetterBehindCursor = "ê" Then
            graveLetter = "è"
        ElseIf selectedLetterBehindCursor = "ē" Then
            graveLetter = "è"

        ElseIf selectedLetterBehindCursor = "E" Then
            graveLetter = "È"
        ElseIf selectedLetterBehindCursor = "È" Then
            graveLetter = "È"
        ElseIf selectedLetterBehindCursor = "Е" Then
            graveLetter = "È"
        ElseIf selectedLetterBehindCursor = "Ё" Then
            graveLetter = "È"
        ElseIf selectedLetterBehindCursor = "Ë" Then
            graveLetter = "È"
        ElseIf selectedLetterBehindCursor = "Ĕ" Then
            graveLetter = "È"
        ElseIf selectedLetterBehindCursor = "É" Then
            graveLetter = "È"
        ElseIf selectedLetterBehindCursor = "Ê" Then
            graveLetter = "È"
        ElseIf selectedLetterBehindCursor = "Ē" Then
            graveLetter = "È"

        ElseIf selectedLetterBehindCursor = "i" Then
            graveLetter = "ì"
        ElseIf selectedLetterBehindCursor = "ì" Then
            graveLetter = "ì"
        ElseIf selectedLetterBehindCursor = "ï" Then
            graveLetter = "ì"
        ElseIf selectedLetterBehindCursor = "ĭ" Then
            graveLetter = "ì"
        ElseIf selectedLetterBehindCursor = "í" Then
            graveLetter = "ì"
        ElseIf selectedLetterBehindCursor = "î" Then
            graveLetter = "ì"
        ElseIf selectedLetterBehindCursor = "ī" Then
            graveLetter = "ì"

        ElseIf selectedLetterBehindCursor = "I" Then
            graveLetter = "Ì"
        ElseIf selectedLetterBehindCursor = "Ì" Then
            graveLetter = "Ì"
        ElseIf selectedLetterBehindCursor = "Ï" Then
            graveLetter = "Ì"
        ElseIf selectedLetterBehindCursor = "Ĭ" Then
            graveLetter = "Ì"
        ElseIf selectedLetterBehindCursor = "Í" Then
            graveLetter = "Ì"
        ElseIf selectedLetterBehindCursor = "Î" Then
            graveLetter = "Ì"
        ElseIf selectedLetterBehindCursor = "Ī" Then
            graveLetter = "Ì"


        ElseIf selectedLetterBehindCursor = "o" Then
            graveLetter = "ò"
        ElseIf selectedLetterBehindCursor = "ò" Then
            graveLetter = "ò"
        ElseIf selectedLetterBehindCursor = "о" Then
            graveLetter = "ò"
        ElseIf selectedLetterBehindCursor = "ö" Then
            graveLetter = "ò"
        ElseIf selectedLetterBehindCursor = "ŏ" Then
            graveLetter = "ò"
        ElseIf selectedLetterBehindCursor = "ó" Then
            graveLetter = "ò"
        ElseIf selectedLetterBehindCursor = "ô" Then
            graveLetter = "ò"
        ElseIf selectedLetterBehindCursor = "ō" Then
            graveLetter = "ò"

        ElseIf selectedLetterBehindCursor = "O" Then
            graveLetter = "Ò"
        ElseIf selectedLetterBehindCursor = "Ò" Then
            graveLetter = "Ò"
        ElseIf selectedLetterBehindCursor = "О" Then
            graveLetter = "Ò"
        ElseIf selectedLetterBehindCursor = "Ö" Then
            graveLetter = "Ò"
        ElseIf selectedLetterBehindCursor = "Ŏ" Then
            graveLetter = "Ò"
        ElseIf selectedLetterBehindCursor = "Ó" Then
            graveLetter = "Ò"
        ElseIf selectedLetterBehindCursor = "Ô" Then
            graveLetter = "Ò"
        ElseIf selectedLetterBehindCursor = "Ō" Then
            graveLetter = "Ò"


        ElseIf selectedLetterBehindCursor = "u" Then
            graveLetter = "ù"
        ElseIf selectedLetterBehindCursor = "ù" Then
            graveLetter = "ù"
        ElseIf selectedLetterBehindCursor = "ü" Then
            graveLetter = "ù"
        ElseIf selectedLetterBehindCursor = "ŭ" Then
            graveLetter = "ù"
        ElseIf selectedLetterBehindCursor = "ú" Then
            graveLetter = "ù"
        ElseIf selectedLetterBehindCursor = "û" Then
            graveLetter = "ù"
        ElseIf selectedLetterBehindCursor = "ū" Then
            graveLetter = "ù"

        ElseIf selectedLetterBehindCursor = "U" Then
            graveLetter = "Ù"
        ElseIf selectedLetterBehindCursor = "Ù" Then
            graveLetter = "Ù"
        ElseIf selectedLetterBehindCursor = "Ü" Then
            graveLetter = "Ù"
        ElseIf selectedLetterBehindCursor = "Ŭ" Then
            graveLetter = "Ù"
        ElseIf selectedLetterBehindCursor = "Ú" Then
            graveLetter = "Ù"
        ElseIf selectedLetterBehindCursor = "Û" Then
            graveLetter = "Ù"
        ElseIf selectedLetterBehindCursor = "Ū" Then
            graveLetter = "Ù"
        Else
            showRussianSpecialCharactersShortcutsBox()
        End If
        ' The caller always gets a string back. It is the replacement vowel for a match and the
        ' original input otherwise.
        Return graveLetter
    End Function


End Class
