Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Maps the letter before the cursor to the same vowel with a grave accent and keeps its case.
    ''' The first matching branch wins. The input is expected to be one character. An empty, longer
    ''' or Nothing string matches no branch, so it goes to the Else branch.
    ''' </summary>
    Public Function changeRussianVowelToGrave(selectedLetterBehindCursor As String) As String
        ' Starts as the input, so any letter no branch matches is handed back unchanged.
        Dim letterToModifySmallCaseString = selectedLetterBehindCursor
        ' Nothing is case folded here, so upper and lower case each need their own branches. Under
        ' Option Compare Text, "=" would ignore case and the lowercase branches would also catch
        ' capitals.
        Dim smallCaseString = selectedLetterBehindCursor
        If smallCaseString = "a" Then
            letterToModifySmallCaseString = "à"
        ElseIf smallCaseString = "à" Then
            ' A letter that already has a grave maps to itself. Pressing the shortcut again leaves
            ' it as it is and does not open the help box.
            letterToModifySmallCaseString = "à"
        ElseIf smallCaseString = "а" Then
            ' Cyrillic input also comes back as the Latin grave letter. For example, Cyrillic "а"
            ' becomes Latin "à", not a Cyrillic letter with a combining accent.
            letterToModifySmallCaseString = "à"
        ElseIf smallCaseString = "ä" Then
            letterToModifySmallCaseString = "à"
        ElseIf smallCaseString = "ă" Then
            letterToModifySmallCaseString = "à"
        ElseIf smallCaseString = "á" Then
            letterToModifySmallCaseString = "à"
        ElseIf smallCaseString = "â" Then
            letterToModifySmallCaseString = "à"
        ElseIf smallCaseString = "ā" Then
            letterToModifySmallCaseString = "à"

        ElseIf smallCaseString = "A" Then
            ' Capital forms give a capital grave so the user's case is kept.
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "À" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "А" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Ä" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Ă" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Á" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Â" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Ā" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Ä" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Ă" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Á" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Â" Then
            letterToModifySmallCaseString = "À"
        ElseIf smallCaseString = "Ā" Then
            letterToModifySmallCaseString = "À"

        ElseIf smallCaseString = "e" Then
            letterToModifySmallCaseString = "è"
        ElseIf smallCaseString = "è" Then
            letterToModifySmallCaseString = "è"
        ElseIf smallCaseString = "е" Then
            letterToModifySmallCaseString = "è"
        ElseIf smallCaseString = "ё" Then
            ' "ё" is treated as a form of "е" and also becomes "è".
            letterToModifySmallCaseString = "è"
        ElseIf smallCaseString = "ë" Then
            letterToModifySmallCaseString = "è"
        ElseIf smallCaseString = "ĕ" Then
            letterToModifySmallCaseString = "è"
        ElseIf smallCaseString = "é" Then
            letterToModifySmallCaseString = "è"
        ElseIf smallCaseString = "ê" Then
            letterToModifySmallCaseString = "è"
        ElseIf smallCaseString = "ē" Then
            letterToModifySmallCaseString = "è"

        ElseIf smallCaseString = "E" Then
            letterToModifySmallCaseString = "È"
        ElseIf smallCaseString = "È" Then
            letterToModifySmallCaseString = "È"
        ElseIf smallCaseString = "Е" Then
            letterToModifySmallCaseString = "È"
        ElseIf smallCaseString = "Ё" Then
            letterToModifySmallCaseString = "È"
        ElseIf smallCaseString = "Ë" Then
            letterToModifySmallCaseString = "È"
        ElseIf smallCaseString = "Ĕ" Then
            letterToModifySmallCaseString = "È"
        ElseIf smallCaseString = "É" Then
            letterToModifySmallCaseString = "È"
        ElseIf smallCaseString = "Ê" Then
            letterToModifySmallCaseString = "È"
        ElseIf smallCaseString = "Ē" Then
            letterToModifySmallCaseString = "È"

        ElseIf smallCaseString = "i" Then
            letterToModifySmallCaseString = "ì"
        ElseIf smallCaseString = "ì" Then
            letterToModifySmallCaseString = "ì"
        ElseIf smallCaseString = "ï" Then
            letterToModifySmallCaseString = "ì"
        ElseIf smallCaseString = "ĭ" Then
            letterToModifySmallCaseString = "ì"
        ElseIf smallCaseString = "í" Then
            letterToModifySmallCaseString = "ì"
        ElseIf smallCaseString = "î" Then
            letterToModifySmallCaseString = "ì"
        ElseIf smallCaseString = "ī" Then
            letterToModifySmallCaseString = "ì"

        ElseIf smallCaseString = "I" Then
            letterToModifySmallCaseString = "Ì"
        ElseIf smallCaseString = "Ì" Then
            letterToModifySmallCaseString = "Ì"
        ElseIf smallCaseString = "Ï" Then
            letterToModifySmallCaseString = "Ì"
        ElseIf smallCaseString = "Ĭ" Then
            letterToModifySmallCaseString = "Ì"
        ElseIf smallCaseString = "Í" Then
            letterToModifySmallCaseString = "Ì"
        ElseIf smallCaseString = "Î" Then
            letterToModifySmallCaseString = "Ì"
        ElseIf smallCaseString = "Ī" Then
            letterToModifySmallCaseString = "Ì"


        ElseIf smallCaseString = "o" Then
            letterToModifySmallCaseString = "ò"
        ElseIf smallCaseString = "ò" Then
            letterToModifySmallCaseString = "ò"
        ElseIf smallCaseString = "о" Then
            letterToModifySmallCaseString = "ò"
        ElseIf smallCaseString = "ö" Then
            letterToModifySmallCaseString = "ò"
        ElseIf smallCaseString = "ŏ" Then
            letterToModifySmallCaseString = "ò"
        ElseIf smallCaseString = "ó" Then
            letterToModifySmallCaseString = "ò"
        ElseIf smallCaseString = "ô" Then
            letterToModifySmallCaseString = "ò"
        ElseIf smallCaseString = "ō" Then
            letterToModifySmallCaseString = "ò"

        ElseIf smallCaseString = "O" Then
            letterToModifySmallCaseString = "Ò"
        ElseIf smallCaseString = "Ò" Then
            letterToModifySmallCaseString = "Ò"
        ElseIf smallCaseString = "О" Then
            letterToModifySmallCaseString = "Ò"
        ElseIf smallCaseString = "Ö" Then
            letterToModifySmallCaseString = "Ò"
        ElseIf smallCaseString = "Ŏ" Then
            letterToModifySmallCaseString = "Ò"
        ElseIf smallCaseString = "Ó" Then
            letterToModifySmallCaseString = "Ò"
        ElseIf smallCaseString = "Ô" Then
            letterToModifySmallCaseString = "Ò"
        ElseIf smallCaseString = "Ō" Then
            letterToModifySmallCaseString = "Ò"


        ElseIf smallCaseString = "u" Then
            letterToModifySmallCaseString = "ù"
        ElseIf smallCaseString = "ù" Then
            letterToModifySmallCaseString = "ù"
        ElseIf smallCaseString = "ü" Then
            letterToModifySmallCaseString = "ù"
        ElseIf smallCaseString = "ŭ" Then
            letterToModifySmallCaseString = "ù"
        ElseIf smallCaseString = "ú" Then
            letterToModifySmallCaseString = "ù"
        ElseIf smallCaseString = "û" Then
            letterToModifySmallCaseString = "ù"
        ElseIf smallCaseString = "ū" Then
            letterToModifySmallCaseString = "ù"

        ElseIf smallCaseString = "U" Then
            letterToModifySmallCaseString = "Ù"
        ElseIf smallCaseString = "Ù" Then
            letterToModifySmallCaseString = "Ù"
        ElseIf smallCaseString = "Ü" Then
            letterToModifySmallCaseString = "Ù"
        ElseIf smallCaseString = "Ŭ" Then
            letterToModifySmallCaseString = "Ù"
        ElseIf smallCaseString = "Ú" Then
            letterToModifySmallCaseString = "Ù"
        ElseIf smallCaseString = "Û" Then
            letterToModifySmallCaseString = "Ù"
        ElseIf smallCaseString = "Ū" Then
            letterToModifySmallCaseString = "Ù"
        Else
            ' Only letters outside every vowel group reach this branch. The help box is a side
            ' effect; the function still returns the original letter, so the caller can put the
            ' result back whether or not the box was shown.
            showRussianSpecialCharactersShortcutsBox()
        End If
        ' The result is always one of the listed grave letters or the input itself.
        Return letterToModifySmallCaseString
    End Function


End Class
