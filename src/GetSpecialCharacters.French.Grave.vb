' Turns one vowel into the same vowel with a grave accent, keeping its case. It handles a, e, i, o
' and u, whether plain or carrying a diaeresis, breve, acute, circumflex, macron or grave. A vowel
' that already has a grave maps to itself, so calling it twice gives the same result. Any other
' input comes back unchanged, but first showFrenchSpecialCharactersShortcutsBox is called.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Each case is an exact match against one single-character string, so an empty string or a
    ''' longer one like "ab" never matches a case and goes to Case Else.
    ''' </summary>
    Function changeFrenchVowelToGrave(selectedLetterBehindCursor As String) As String

        '==========================================================================================
        'This code changes non-French vowels to A French vowel with a grave accent.  
        '==========================================================================================

        Dim newSymbol As String = selectedLetterBehindCursor

        Select Case selectedLetterBehindCursor
            ' Lowercase a family: for example "â" or "ä" gives "à", and plain "a" gives "à" too.
            Case "a"
                newSymbol = "à"
            ' Listing the grave form itself keeps it out of Case Else, so an already accented
            ' letter is returned without showing the shortcuts box.
            Case "à"
                newSymbol = "à"
            Case "ä"
                newSymbol = "à"
            Case "ă"
                newSymbol = "à"
            Case "á"
                newSymbol = "à"
            Case "â"
                newSymbol = "à"
            Case "ā"
                newSymbol = "à"
            ' Uppercase forms map to the uppercase grave, so "Á" gives "À" and case is kept.
            Case "A"
                newSymbol = "À"
            Case "À"
                newSymbol = "À"
            Case "Ä"
                newSymbol = "À"
            Case "Ă"
                newSymbol = "À"
            Case "Á"
                newSymbol = "À"
            Case "Â"
                newSymbol = "À"
            Case "Ā"
                newSymbol = "À"


            ' The e family follows the same pattern, so "é" gives "è" and "Ê" gives "È".
            Case "e"
                newSymbol = "è"
            Case "è"
                newSymbol = "è"
            Case "ë"
                newSymbol = "è"
            Case "ĕ"
                newSymbol = "è"
            Case "é"
                newSymbol = "è"
            Case "ê"
                newSymbol = "è"
            Case "ē"
                newSymbol = "è"
            Case "E"
                newSymbol = "È"
            Case "È"
                newSymbol = "È"
            Case "Ë"
                newSymbol = "È"
            Case "Ĕ"
                newSymbol = "È"
            Case "É"
                newSymbol = "È"
            Case "Ê"
                newSymbol = "È"
            Case "Ē"
                newSymbol = "È"

            Case "i"
                newSymbol = "ì"
            Case "ì"
                newSymbol = "ì"
            Case "ï"
                newSymbol = "ì"
            Case "ĭ"
                newSymbol = "ì"
            Case "í"
                newSymbol = "ì"
            Case "î"
                newSymbol = "ì"
            Case "ī"
                newSymbol = "ì"
            Case "I"
                newSymbol = "Ì"
            Case "Ì"
                newSymbol = "Ì"
            Case "Ï"
                newSymbol = "Ì"
            Case "Ĭ"
                newSymbol = "Ì"
            Case "Í"
                newSymbol = "Ì"
            Case "Î"
                newSymbol = "Ì"
            Case "Ī"
                newSymbol = "Ì"

            Case "o"
                newSymbol = "ò"
            Case "ò"
                newSymbol = "ò"
            Case "ö"
                newSymbol = "ò"
            Case "ŏ"
                newSymbol = "ò"
            Case "ó"
                newSymbol = "ò"
            Case "ô"
                newSymbol = "ò"
            Case "ō"
                newSymbol = "ò"
            Case "O"
                newSymbol = "Ò"
            Case "Ò"
                newSymbol = "Ò"
            Case "Ö"
                newSymbol = "Ò"
            Case "Ŏ"
                newSymbol = "Ò"
            Case "Ó"
                newSymbol = "Ò"
            Case "Ô"
                newSymbol = "Ò"
            Case "Ō"
                newSymbol = "Ò"

            Case "u"
                newSymbol = "ù"
            Case "ù"
                newSymbol = "ù"
            Case "ü"
                newSymbol = "ù"
            Case "ŭ"
                newSymbol = "ù"
            Case "ú"
                newSymbol = "ù"
            Case "û"
                newSymbol = "ù"
            Case "ū"
                newSymbol = "ù"
            Case "U"
                newSymbol = "Ù"
            Case "Ù"
                newSymbol = "Ù"
            Case "Ü"
                newSymbol = "Ù"
            Case "Ŭ"
                newSymbol = "Ù"
            Case "Ú"
                newSymbol = "Ù"
            Case "Û"
                newSymbol = "Ù"
            Case "Ū"
                newSymbol = "Ù"
            ' Reached by consonants, "y", digits, punctuation, empty or multi-character input; the
            ' shortcuts box is shown as a side effect, and then the input is still returned
            ' unchanged.
            Case Else
                showFrenchSpecialCharactersShortcutsBox()

        End Select

        ' The caller always gets a string back: the grave form on a match, or the original text
        ' otherwise.
        Return newSymbol


    End Function

End Class
