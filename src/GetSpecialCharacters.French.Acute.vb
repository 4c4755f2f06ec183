' Turns a single vowel behind the cursor into its acute-accented form for French typing. The one
' function compares the given text with each supported vowel in turn. It covers the plain, grave,
' diaeresis, breve, acute, circumflex and macron forms of a, e, i, o and u in both cases, and
' returns the matching acute letter with its case kept. Anything it does not recognise is returned
' as it came in, after the shortcuts box for French special characters is shown.
Partial Public Class GetSpecialCharacters


    '''''''''''''''''''''''''''''''''''''''''frenchAcute

    Public Function changeFrenchVowelToAcute(ByVal selectedLetterBehindCursor As String) As String

        ' The result starts as the input itself, so every path that assigns no new letter,
        ' including the Else branch, hands back exactly what was passed. For example "b" matches
        ' nothing and comes back as "b". Nothing also matches no branch, because VB compares it as
        ' an empty string, so Nothing is returned.
        Dim selectedVowelToBeReplaced As String = selectedLetterBehindCursor
        ' Tests are made on this copy, so the result variable can be overwritten without changing
        ' the value being compared.
        Dim selectedLetter As String = selectedLetterBehindCursor
        ' Matching is on the whole string, not its first character, so "ab" or an empty string
        ' matches nothing and falls through to the Else branch.
        If selectedLetter = "a" Then
            selectedVowelToBeReplaced = "á"

        ElseIf selectedLetter = "á" Then
            ' A letter that already carries the acute maps to itself. Applying the shortcut again
            ' to "á" therefore leaves it as "á" and does not open the shortcuts box.
            selectedVowelToBeReplaced = "á"
        ElseIf selectedLetter = "à" Then
            selectedVowelToBeReplaced = "á"
        ElseIf selectedLetter = "ä" Then
            selectedVowelToBeReplaced = "á"
        ElseIf selectedLetter = "ă" Then
            selectedVowelToBeReplaced = "á"
        ElseIf selectedLetter = "á" Then
            selectedVowelToBeReplaced = "á"
        ElseIf selectedLetter = "â" Then
            selectedVowelToBeReplaced = "á"
        ElseIf selectedLetter = "ā" Then
            selectedVowelToBeReplaced = "á"

        ElseIf selectedLetter = "A" Then
            ' Upper-case vowels have their own branches and map to upper-case acute letters, so
            ' "À" becomes "Á", not "á".
            selectedVowelToBeReplaced = "Á"
        ElseIf selectedLetter = "Á" Then
            selectedVowelToBeReplaced = "Á"
        ElseIf selectedLetter = "À" Then
            selectedVowelToBeReplaced = "Á"
        ElseIf selectedLetter = "Ä" Then
            selectedVowelToBeReplaced = "Á"
        ElseIf selectedLetter = "Ă" Then
            selectedVowelToBeReplaced = "Á"
        ElseIf selectedLetter = "Á" Then
            selectedVowelToBeReplaced = "Á"
        ElseIf selectedLetter = "Â" Then
            selectedVowelToBeReplaced = "Á"
        ElseIf selectedLetter = "Ā" Then
            selectedVowelToBeReplaced = "Á"

        ElseIf selectedLetter = "e" Then
            ' Each vowel group follows the same pattern: the plain letter, then its accented
            ' variants, all sent to one acute form. For instance "è", "ê" and "ë" all yield "é".
            selectedVowelToBeReplaced = "é"
        ElseIf selectedLetter = "é" Then
            selectedVowelToBeReplaced = "é"
        ElseIf selectedLetter = "è" Then
            selectedVowelToBeReplaced = "é"
        ElseIf selectedLetter = "ë" Then
            selectedVowelToBeReplaced = "é"
        ElseIf selectedLetter = "ĕ" Then
            selectedVowelToBeReplaced = "é"
        ElseIf selectedLetter = "é" Then
            selectedVowelToBeReplaced = "é"
        ElseIf selectedLetter = "ê" Then
            selectedVowelToBeReplaced = "é"
        ElseIf selectedLetter = "ē" Then
            selectedVowelToBeReplaced = "é"

        ElseIf selectedLetter = "E" Then
            selectedVowelToBeReplaced = "É"
        ElseIf selectedLetter = "É" Then
            selectedVowelToBeReplaced = "É"
        ElseIf selectedLetter = "È" Then
            selectedVowelToBeReplaced = "É"
        ElseIf selectedLetter = "Ë" Then
            selectedVowelToBeReplaced = "É"
        ElseIf selectedLetter = "Ĕ" Then
            selectedVowelToBeReplaced = "É"
        ElseIf selectedLetter = "É" Then
            selectedVowelToBeReplaced = "É"
        ElseIf selectedLetter = "Ê" Then
            selectedVowelToBeReplaced = "É"
        ElseIf selectedLetter = "Ē" Then
            selectedVowelToBeReplaced = "É"

        ElseIf selectedLetter = "i" Then
            ' The French "ï" and "î" are replaced as well, so an existing accent is swapped for
            ' the acute rather than added to.
            selectedVowelToBeReplaced = "í"
        ElseIf selectedLetter = "í" Then
            selectedVowelToBeReplaced = "í"
        ElseIf selectedLetter = "ì" Then
            selectedVowelToBeReplaced = "í"
        ElseIf selectedLetter = "ï" Then
            selectedVowelToBeReplaced = "í"
        ElseIf selectedLetter = "ĭ" Then
            selectedVowelToBeReplaced = "í"
        ElseIf selectedLetter = "í" Then
            selectedVowelToBeReplaced = "í"
        ElseIf selectedLetter = "î" Then
            selectedVowelToBeReplaced = "í"
        ElseIf selectedLetter = "ī" Then
            selectedVowelToBeReplaced = "í"

        ElseIf selectedLetter = "I" Then
            selectedVowelToBeReplaced = "Í"
        ElseIf selectedLetter = "Í" Then
            selectedVowelToBeReplaced = "Í"
        ElseIf selectedLetter = "Ì" Then
            selectedVowelToBeReplaced = "Í"
        ElseIf selectedLetter = "Ï" Then
            selectedVowelToBeReplaced = "Í"
        ElseIf selectedLetter = "Ĭ" Then
            selectedVowelToBeReplaced = "Í"
        ElseIf selectedLetter = "Í" Then
            selectedVowelToBeReplaced = "Í"
        ElseIf selectedLetter = "Î" Then
            selectedVowelToBeReplaced = "Í"
        ElseIf selectedLetter = "Ī" Then
            selectedVowelToBeReplaced = "Í"

        ElseIf selectedLetter = "o" Then
            selectedVowelToBeReplaced = "ó"
        ElseIf selectedLetter = "ó" Then
            selectedVowelToBeReplaced = "ó"
        ElseIf selectedLetter = "ò" Then
            selectedVowelToBeReplaced = "ó"
        ElseIf selectedLetter = "ö" Then
            selectedVowelToBeReplaced = "ó"
        ElseIf selectedLetter = "ŏ" Then
            selectedVowelToBeReplaced = "ó"
        ElseIf selectedLetter = "ó" Then
            selectedVowelToBeReplaced = "ó"
        ElseIf selectedLetter = "ô" Then
            selectedVowelToBeReplaced = "ó"
        ElseIf selectedLetter = "ō" Then
            selectedVowelToBeReplaced = "ó"

        ElseIf selectedLetter = "O" Then
            selectedVowelToBeReplaced = "Ó"
        ElseIf selectedLetter = "Ó" Then
            selectedVowelToBeReplaced = "Ó"
        ElseIf selectedLetter = "Ò" Then
            selectedVowelToBeReplaced = "Ó"
        ElseIf selectedLetter = "Ö" Then
            selectedVowelToBeReplaced = "Ó"
        ElseIf selectedLetter = "Ŏ" Then
            selectedVowelToBeReplaced = "Ó"
        ElseIf selectedLetter = "Ó" Then
            selectedVowelToBeReplaced = "Ó"
        ElseIf selectedLetter = "Ô" Then
            selectedVowelToBeReplaced = "Ó"
        ElseIf selectedLetter = "Ō" Then
            selectedVowelToBeReplaced = "Ó"

        ElseIf selectedLetter = "u" Then
            ' Whenever any branch matches, the result is one of the ten acute vowels; here "ü" and
            ' "û" both become "ú".
            selectedVowelToBeReplaced = "ú"
        ElseIf selectedLetter = "ú" Then
            selectedVowelToBeReplaced = "ú"
        ElseIf selectedLetter = "ù" Then
            selectedVowelToBeReplaced = "ú"
        ElseIf selectedLetter = "ü" Then
            selectedVowelToBeReplaced = "ú"
        ElseIf selectedLetter = "ŭ" Then
            selectedVowelToBeReplaced = "ú"
        ElseIf selectedLetter = "ú" Then
            selectedVowelToBeReplaced = "ú"
        ElseIf selectedLetter = "û" Then
            selectedVowelToBeReplaced = "ú"
        ElseIf selectedLetter = "ū" Then
            selectedVowelToBeReplaced = "ú"

        ElseIf selectedLetter = "U" Then
            selectedVowelToBeReplaced = "Ú"
        ElseIf selectedLetter = "Ú" Then
            selectedVowelToBeReplaced = "Ú"
        ElseIf selectedLetter = "Ù" Then
            selectedVowelToBeReplaced = "Ú"
        ElseIf selectedLetter = "Ü" Then
            selectedVowelToBeReplaced = "Ú"
        ElseIf selectedLetter = "Ŭ" Then
            selectedVowelToBeReplaced = "Ú"
        ElseIf selectedLetter = "Ú" Then
            selectedVowelToBeReplaced = "Ú"
        ElseIf selectedLetter = "Û" Then
            selectedVowelToBeReplaced = "Ú"
        ElseIf selectedLetter = "Ū" Then
            selectedVowelToBeReplaced = "Ú"
        Else
            ' Reached for consonants, digits, punctuation and any other input with no acute form.
            ' The box is shown as a side effect before the unchanged input is returned. A caller
            ' that puts the result back behind the cursor therefore leaves the text as it was.
            showFrenchSpecialCharactersShortcutsBox()
        End If

        ' Returns the acute vowel for a matched letter, otherwise the original input.
        Return selectedVowelToBeReplaced
    End Function

End Class
