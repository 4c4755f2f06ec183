' Maps one vowel, plain or carrying a diaeresis, breve, acute, circumflex or macron, to the same
' vowel with a grave accent, keeping lowercase and uppercase apart. Any input that is not one of
' the listed vowels comes back unchanged after a shortcuts box is shown.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Works on the text passed in as the letter behind the cursor and returns its replacement.
    ''' Each listed vowel form maps to one grave form. A vowel that already has a grave maps to
    ''' itself, so calling this twice gives the same result as calling it once.
    ''' </summary>
    Function changeSpanishVowelToGrave(ByVal selectedLetterBehindCursor As String) As String
        ' Defaults to the input so that unmatched text, including an empty or multi-character
        ' string, is returned as it was.
        Dim returnValue As String = selectedLetterBehindCursor


        ' Only an exact match on a whole single-character string hits a case. A base letter
        ' followed by a separate combining accent is two characters, so it falls through to Case
        ' Else.
        Select Case selectedLetterBehindCursor

            ' Each vowel block lists the plain letter, its grave form, then the diaeresis, breve,
            ' acute, circumflex and macron forms. For example, "á" or "ā" both return "à".
            Case "a"
                returnValue = "à"
            Case "à"
                returnValue = "à"
            Case "ä"
                returnValue = "à"
            Case "ă"
                returnValue = "à"
            Case "á"
                returnValue = "à"
            Case "â"
                returnValue = "à"
            Case "ā"
                returnValue = "à"
            ' The capitals have their own cases so that a capital maps to a capital. For example,
            ' "Ä" returns "À", not "à".
            Case "A"
                returnValue = "À"
            Case "À"
                returnValue = "À"
            Case "Ä"
                returnValue = "À"
            Case "Ă"
                returnValue = "À"
            Case "Á"
                returnValue = "À"
            Case "Â"
                returnValue = "À"
            Case "Ā"
                returnValue = "À"
            Case "e"
                returnValue = "è"

            Case "è"
                returnValue = "è"

            Case "ë"
                returnValue = "è"

            Case "ĕ"
                returnValue = "è"

            Case "é"
                returnValue = "è"

            Case "ê"
                returnValue = "è"

            Case "ē"
                returnValue = "è"

            Case "E"
                returnValue = "È"

            Case "È"
                returnValue = "È"

            Case "Ë"
                returnValue = "È"

            Case "Ĕ"
                returnValue = "È"

            Case "É"
                returnValue = "È"

            Case "Ê"
                returnValue = "È"

            Case "Ē"
                returnValue = "È"

            Case "i"
                returnValue = "ì"

            Case "ì"
                returnValue = "ì"

            Case "ï"
                returnValue = "ì"

            Case "ĭ"
                returnValue = "ì"

            Case "í"
                returnValue = "ì"

            Case "î"
                returnValue = "ì"

            Case "ī"
                returnValue = "ì"

            Case "I"
                returnValue = "Ì"

            Case "Ì"
                returnValue = "Ì"

            Case "Ï"
                returnValue = "Ì"

            Case "Ĭ"
                returnValue = "Ì"

            Case "Í"
                returnValue = "Ì"

            Case "Î"
                returnValue = "Ì"

            Case "Ī"
                returnValue = "Ì"

            Case "o"
                returnValue = "ò"

            Case "ò"
                returnValue = "ò"

            Case "ö"
                returnValue = "ò"

            Case "ŏ"
                returnValue = "ò"

            Case "ó"
                returnValue = "ò"

            Case "ô"
                returnValue = "ò"

            Case "ō"
                returnValue = "ò"

            Case "O"
                returnValue = "Ò"

            Case "Ò"
                returnValue = "Ò"

            Case "Ö"
                returnValue = "Ò"

            Case "Ŏ"
                returnValue = "Ò"

            Case "Ó"
                returnValue = "Ò"

            Case "Ô"
                returnValue = "Ò"

            Case "Ō"
                returnValue = "Ò"

            Case "u"
                returnValue = "ù"

            Case "ù"
                returnValue = "ù"

            Case "ü"
                returnValue = "ù"

            Case "ŭ"
                returnValue = "ù"

            Case "ú"
                returnValue = "ù"

            Case "û"
                returnValue = "ù"

            Case "ū"
                returnValue = "ù"

            Case "U"
                returnValue = "Ù"

            Case "Ù"
                returnValue = "Ù"

            Case "Ü"
                returnValue = "Ù"

            Case "Ŭ"
                returnValue = "Ù"

            Case "Ú"
                returnValue = "Ù"

            Case "Û"
                returnValue = "Ù"

            Case "Ū"
                returnValue = "Ù"


            ' Non-vowels such as "n" reach this branch. The shortcuts box is shown, and the
            ' original character is still returned.
            Case Else
                showSpanishSpecialCharactersShortcutsBox()

        End Select

        ' The caller always gets a string back, even when the shortcuts box was shown.
        Return returnValue

    End Function

End Class
