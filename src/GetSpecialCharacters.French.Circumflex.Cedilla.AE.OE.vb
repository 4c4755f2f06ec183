' Four functions that each take the text behind the cursor and return a French special-character
' form of it: a circumflex vowel, a c with cedilla, or the æ or œ ligature. Each one starts with
' the input as its result and uses a Select Case on exact string values to swap in the new
' character. When nothing matches, the input comes back unchanged and
' showFrenchSpecialCharactersShortcutsBox is called. The functions share no state, so they can be
' called in any order, and the caller decides where the returned text goes.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Changes a vowel to a circumflex of the selected special characters language
    ''' </summary>
    ''' <param name="selectedLetterBehindCursor">the selected text behind the cursor</param>
    ''' <returns>the same letter with the specified diacritical mark</returns>
    Public Function changeFrenchVowelToCircumflex(ByVal selectedLetterBehindCursor As String) As String
        ' Seeding the result with the input means any unmatched value, including a multi-character
        ' selection, is returned as it was.
        Dim newText As String = selectedLetterBehindCursor

        ' Plain, grave, diaeresis, breve, acute, macron and circumflex forms of a, e, i, o and u
        ' all map to the circumflex form of the same case. For example, "è" becomes "ê" and "Ü"
        ' becomes "Û". Because circumflex letters map to themselves, applying this twice gives the
        ' same result as applying it once.
        Select Case selectedLetterBehindCursor
            Case "a"
                newText = "â"
            Case "â"
                newText = "â"
            Case "à"
                newText = "â"
            Case "ä"
                newText = "â"
            Case "ă"
                newText = "â"
            Case "á"
                newText = "â"
            Case "â"
                newText = "â"
            Case "ā"
                newText = "â"
            Case "A"
                newText = "Â"
            Case "Â"
                newText = "Â"
            Case "À"
                newText = "Â"
            Case "Ä"
                newText = "Â"
            Case "Ă"
                newText = "Â"
            Case "Á"
                newText = "Â"
            Case "Â"
                newText = "Â"
            Case "Ā"
                newText = "Â"
            Case "e"
                newText = "ê"
            Case "ê"
                newText = "ê"
            Case "è"
                newText = "ê"
            Case "ë"
                newText = "ê"
            Case "ĕ"
                newText = "ê"
            Case "é"
                newText = "ê"
            Case "ê"
                newText = "ê"
            Case "ē"
                newText = "ê"
            Case "E"
                newText = "Ê"
            Case "Ê"
                newText = "Ê"
            Case "È"
                newText = "Ê"
            Case "Ë"
                newText = "Ê"
            Case "Ĕ"
                newText = "Ê"
            Case "É"
                newText = "Ê"
            Case "Ê"
                newText = "Ê"
            Case "Ē"
                newText = "Ê"
            Case "i"
                newText = "î"
            Case "î"
                newText = "î"
            Case "ì"
                newText = "î"
            Case "ï"
                newText = "î"
            Case "ĭ"
                newText = "î"
            Case "í"
                newText = "î"
            Case "î"
                newText = "î"
            Case "ī"
                newText = "î"
            Case "I"
                newText = "Î"
            Case "Î"
                newText = "Î"
            Case "Ì"
                newText = "Î"
            Case "Ï"
                newText = "Î"
            Case "Ĭ"
                newText = "Î"
            Case "Í"
                newText = "Î"
            Case "Î"
                newText = "Î"
            Case "Ī"
                newText = "Î"
            Case "o"
                newText = "ô"
            Case "ô"
                newText = "ô"
            Case "ò"
                newText = "ô"
            Case "ö"
                newText = "ô"
            Case "ŏ"
                newText = "ô"
            Case "ó"
                newText = "ô"
            Case "ô"
                newText = "ô"
            Case "ō"
                newText = "ô"
            Case "O"
                newText = "Ô"
            Case "Ô"
                newText = "Ô"
            Case "Ò"
                newText = "Ô"
            Case "Ö"
                newText = "Ô"
            Case "Ŏ"
                newText = "Ô"
            Case "Ó"
                newText = "Ô"
            Case "Ô"
                newText = "Ô"
            Case "Ō"
                newText = "Ô"
            Case "u"
                newText = "û"
            Case "û"
                newText = "û"
            Case "ù"
                newText = "û"
            Case "ü"
                newText = "û"
            Case "ŭ"
                newText = "û"
            Case "ú"
                newText = "û"
            Case "û"
                newText = "û"
            Case "ū"
                newText = "û"
            Case "U"
                newText = "Û"
            Case "Û"
                newText = "Û"
            Case "Ù"
                newText = "Û"
            Case "Ü"
                newText = "Û"
            Case "Ŭ"
                newText = "Û"
            Case "Ú"
                newText = "Û"
            Case "Û"
                newText = "Û"
            Case "Ū"
                newText = "Û"
            ' Anything outside the vowel lists, such as "y" or "b", reaches this branch. The
            ' shortcuts box is shown, and newText still holds the input, so "y" comes back as "y".
            Case Else
                showFrenchSpecialCharactersShortcutsBox()
        End Select

        ' The result is the mapped circumflex letter or the untouched input; this function never
        ' returns an empty string for a non-empty input.
        Return newText
    End Function

    ''' <summary>
    ''' Changes a c to a c with cedilla of the selected special characters language
    ''' </summary>
    ''' <param name="selectedLetterBehindCursor">the selected text behind the cursor</param>
    ''' <returns>the same letter with the specified diacritical mark</returns>
    Public Function changeFrenchLetterToCedilla(ByVal selectedLetterBehindCursor As String) As String
        Dim newText As String = selectedLetterBehindCursor

        ' Only c and C are handled, in either their plain or cedilla form, so "C" becomes "Ç" and
        ' "ç" stays "ç".
        Select Case selectedLetterBehindCursor
            Case "c"
                newText = "ç"
            Case "ç"
                newText = "ç"
            Case "C"
                newText = "Ç"
            Case "Ç"
                newText = "Ç"
            ' Any other letter, for example "s", is returned unchanged after the shortcuts box is
            ' shown.
            Case Else
                showFrenchSpecialCharactersShortcutsBox()
        End Select

        Return newText
    End Function

    ''' <summary>
    ''' Changes a vowel to ae of the selected special characters language
    ''' </summary>
    ''' <param name="selectedLetterBehindCursor">the selected text behind the cursor</param>
    ''' <returns>the same letter with the specified diacritical mark</returns>
    Public Function changeFrenchVowelToAE(ByVal selectedLetterBehindCursor As String) As String
        ' As in the other functions, the input is the fallback result.
        Dim newText As String = selectedLetterBehindCursor

        ' Only plain "a" and "A" are accepted here. Unlike the circumflex mapping, an accented
        ' form such as "â" goes to Case Else and is not turned into "æ".
        Select Case selectedLetterBehindCursor
            Case "a"
                newText = "æ"
            Case "A"
                newText = "Æ"
            ' Reached for every value other than "a" and "A", including "æ" itself, which is
            ' returned as-is with the shortcuts box shown.
            Case Else
                showFrenchSpecialCharactersShortcutsBox()
        End Select

        Return newText
    End Function

    ''' <summary>
    ''' Changes a vowel to oe of the selected special characters language
    ''' </summary>
    ''' <param name="selectedLetterBehindCursor">the selected text behind the cursor</param>
    ''' <returns>the same letter with the specified diacritical mark</returns>
    Public Function changeFrenchVowelToOE(ByVal selectedLetterBehindCursor As String) As String
        Dim newText As String = selectedLetterBehindCursor

        ' Only plain "o" and "O" become "œ" and "Œ". An "ô" or "ö" falls through to Case Else
        ' rather than being converted.
        Select Case selectedLetterBehindCursor
            Case "o"
                newText = "œ"
            Case "O"
                newText = "Œ"
            ' The shortcuts box is shown for every other value, and the input is returned
            ' unchanged.
            Case Else
                showFrenchSpecialCharactersShortcutsBox()
        End Select

        ' The result is either the ligature or the original selection, so the caller can replace
        ' the text without checking whether a mapping happened.
        Return newText
    End Function

End Class
