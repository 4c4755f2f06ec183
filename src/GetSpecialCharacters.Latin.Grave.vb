' Turns one vowel character into its grave-accented form in the same case. Plain vowels, vowels
' that already carry a grave, and vowels with a diaeresis, breve, acute, circumflex or macron all
' map to that grave form. Any other input comes back unchanged and opens the Latin
' special-characters shortcuts box instead.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' The argument is matched as a whole string against single-character cases, so an empty
    ''' string, a string of two or more characters, or a vowel not listed falls to Case Else. For
    ''' example, "ab" matches nothing even though it starts with a vowel.
    ''' </summary>
    Public Function changeLatinVowelToGrave(ByVal selectedLetterBehindCursor As String) As String
        ' The result starts as the input so that Case Else can leave it untouched and the function
        ' still returns a defined value without a second assignment.
        Dim selectedGraveAccentEquivalent As String = selectedLetterBehindCursor

        Select Case selectedLetterBehindCursor
            ' Each vowel group lists seven inputs for one output: the plain letter, the grave form
            ' itself, then diaeresis, breve, acute, circumflex and macron. Mapping "à" to "à"
            ' means applying the function twice gives the same result as applying it once.
            Case "a"
                selectedGraveAccentEquivalent = "à"
            Case "à"
                selectedGraveAccentEquivalent = "à"
            Case "ä"
                selectedGraveAccentEquivalent = "à"
            Case "ă"
                selectedGraveAccentEquivalent = "à"
            Case "á"
                selectedGraveAccentEquivalent = "à"
            Case "â"
                selectedGraveAccentEquivalent = "à"
            Case "ā"
                selectedGraveAccentEquivalent = "à"

            ' Capitals have their own branches so case is kept, for example "Ä" gives "À" rather
            ' than "à".
            Case "A"
                selectedGraveAccentEquivalent = "À"
            Case "À"
                selectedGraveAccentEquivalent = "À"
            Case "Ä"
                selectedGraveAccentEquivalent = "À"
            Case "Ă"
                selectedGraveAccentEquivalent = "À"
            Case "Á"
                selectedGraveAccentEquivalent = "À"
            Case "Â"
                selectedGraveAccentEquivalent = "À"
            Case "Ā"
                selectedGraveAccentEquivalent = "À"

            ' The e group follows the same seven-input pattern, so "é" gives "è" and "ē" gives
            ' "è".
            Case "e"
                selectedGraveAccentEquivalent = "è"
            Case "è"
                selectedGraveAccentEquivalent = "è"
            Case "ë"
                selectedGraveAccentEquivalent = "è"
            Case "ĕ"
                selectedGraveAccentEquivalent = "è"
            Case "é"
                selectedGraveAccentEquivalent = "è"
            Case "ê"
                selectedGraveAccentEquivalent = "è"
            Case "ē"
                selectedGraveAccentEquivalent = "è"

            Case "E"
                selectedGraveAccentEquivalent = "È"
            Case "È"
                selectedGraveAccentEquivalent = "È"
            Case "Ë"
                selectedGraveAccentEquivalent = "È"
            Case "Ĕ"
                selectedGraveAccentEquivalent = "È"
            Case "É"
                selectedGraveAccentEquivalent = "È"
            Case "Ê"
                selectedGraveAccentEquivalent = "È"
            Case "Ē"
                selectedGraveAccentEquivalent = "È"

            ' For i the dotless forms come out dotted with a grave, for example "ï" gives "ì".
            Case "i"
                selectedGraveAccentEquivalent = "ì"
            Case "ì"
                selectedGraveAccentEquivalent = "ì"
            Case "ï"
                selectedGraveAccentEquivalent = "ì"
            Case "ĭ"
                selectedGraveAccentEquivalent = "ì"
            Case "í"
                selectedGraveAccentEquivalent = "ì"
            Case "î"
                selectedGraveAccentEquivalent = "ì"
            Case "ī"
                selectedGraveAccentEquivalent = "ì"

            Case "I"
                selectedGraveAccentEquivalent = "Ì"
            Case "Ì"
                selectedGraveAccentEquivalent = "Ì"
            Case "Ï"
                selectedGraveAccentEquivalent = "Ì"
            Case "Ĭ"
                selectedGraveAccentEquivalent = "Ì"
            Case "Í"
                selectedGraveAccentEquivalent = "Ì"
            Case "Î"
                selectedGraveAccentEquivalent = "Ì"
            Case "Ī"
                selectedGraveAccentEquivalent = "Ì"

            ' The o group swaps any listed mark for a grave, for example "ô" gives "ò".
            Case "o"
                selectedGraveAccentEquivalent = "ò"
            Case "ò"
                selectedGraveAccentEquivalent = "ò"
            Case "ö"
                selectedGraveAccentEquivalent = "ò"
            Case "ŏ"
                selectedGraveAccentEquivalent = "ò"
            Case "ó"
                selectedGraveAccentEquivalent = "ò"
            Case "ô"
                selectedGraveAccentEquivalent = "ò"
            Case "ō"
                selectedGraveAccentEquivalent = "ò"

            Case "O"
                selectedGraveAccentEquivalent = "Ò"
            Case "Ò"
                selectedGraveAccentEquivalent = "Ò"
            Case "Ö"
                selectedGraveAccentEquivalent = "Ò"
            Case "Ŏ"
                selectedGraveAccentEquivalent = "Ò"
            Case "Ó"
                selectedGraveAccentEquivalent = "Ò"
            Case "Ô"
                selectedGraveAccentEquivalent = "Ò"
            Case "Ō"
                selectedGraveAccentEquivalent = "Ò"

            ' The u group is the last vowel handled; "y" and other letters have no branch here.
            Case "u"
                selectedGraveAccentEquivalent = "ù"
            Case "ù"
                selectedGraveAccentEquivalent = "ù"
            Case "ü"
                selectedGraveAccentEquivalent = "ù"
            Case "ŭ"
                selectedGraveAccentEquivalent = "ù"
            Case "ú"
                selectedGraveAccentEquivalent = "ù"
            Case "û"
                selectedGraveAccentEquivalent = "ù"
            Case "ū"
                selectedGraveAccentEquivalent = "ù"

            Case "U"
                selectedGraveAccentEquivalent = "Ù"
            Case "Ù"
                selectedGraveAccentEquivalent = "Ù"
            Case "Ü"
                selectedGraveAccentEquivalent = "Ù"
            Case "Ŭ"
                selectedGraveAccentEquivalent = "Ù"
            Case "Ú"
                selectedGraveAccentEquivalent = "Ù"
            Case "Û"
                selectedGraveAccentEquivalent = "Ù"
            Case "Ū"
                selectedGraveAccentEquivalent = "Ù"

            ' Reached for consonants, digits, punctuation, unlisted accented letters and
            ' multi-character input. The shortcuts box is shown before the function returns, and
            ' the input is still returned, so "b" yields "b".
            Case Else
                showLatinSpecialCharactersShortcutsBox()
        End Select

        ' Either the grave form chosen above or the original argument when no case matched.
        Return selectedGraveAccentEquivalent
    End Function

End Class
