Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Returns the grave-accented form of one vowel, keeping its case. Any other input is returned
    ''' unchanged after the shortcuts box is shown.
    ''' </summary>
    Function changePortugueseVowelToGrave(ByVal selectedLetterBehindCursor As String) As String

        Dim returnLetter As String = selectedLetterBehindCursor

        ' Matching is exact and case-sensitive under the default Option Compare Binary. Under
        ' Option Compare Text, uppercase input would be caught by the lowercase cases listed
        ' first. Only whole single precomposed characters match, so an empty string, a longer
        ' string or a vowel followed by a combining mark falls to Case Else.
        Select Case selectedLetterBehindCursor
            Case "a"
                selectedLetterBehindCursor = "à"
            ' An input that already has a grave accent maps to itself, so applying the function
            ' again changes nothing.
            Case "à"
                selectedLetterBehindCursor = "à"
            ' Diaeresis, breve, acute, circumflex and macron forms are replaced by the grave form.
            ' Tilde forms such as ã and õ are not listed and fall to Case Else.
            Case "ä"
                selectedLetterBehindCursor = "à"
            Case "ă"
                selectedLetterBehindCursor = "à"
            Case "á"
                selectedLetterBehindCursor = "à"
            Case "â"
                selectedLetterBehindCursor = "à"
            Case "ā"
                selectedLetterBehindCursor = "à"
            Case "A"
                selectedLetterBehindCursor = "À"
            Case "À"
                selectedLetterBehindCursor = "À"
            Case "Ä"
                selectedLetterBehindCursor = "À"
            Case "Ă"
                selectedLetterBehindCursor = "À"
            Case "Á"
                selectedLetterBehindCursor = "À"
            Case "Â"
                selectedLetterBehindCursor = "À"
            Case "Ā"
                selectedLetterBehindCursor = "À"
            Case "e"
                selectedLetterBehindCursor = "è"
            Case "è"
                selectedLetterBehindCursor = "è"
            Case "ë"
                selectedLetterBehindCursor = "è"
            Case "ĕ"
                selectedLetterBehindCursor = "è"
            Case "é"
                selectedLetterBehindCursor = "è"
            Case "ê"
                selectedLetterBehindCursor = "è"
            Case "ē"
                selectedLetterBehindCursor = "è"
            Case "E"
                selectedLetterBehindCursor = "È"
            Case "È"
                selectedLetterBehindCursor = "È"
            Case "Ë"
                selectedLetterBehindCursor = "È"
            Case "Ĕ"
                selectedLetterBehindCursor = "È"
            Case "É"
                selectedLetterBehindCursor = "È"
            Case "Ê"
                selectedLetterBehindCursor = "È"
            Case "Ē"
                selectedLetterBehindCursor = "È"
            Case "i"
                selectedLetterBehindCursor = "ì"
            Case "ì"
                selectedLetterBehindCursor = "ì"
            Case "ï"
                selectedLetterBehindCursor = "ì"
            Case "ĭ"
                selectedLetterBehindCursor = "ì"
            Case "í"
                selectedLetterBehindCursor = "ì"
            Case "î"
                selectedLetterBehindCursor = "ì"
            Case "ī"
                selectedLetterBehindCursor = "ì"
            Case "I"
                selectedLetterBehindCursor = "Ì"
            Case "Ì"
                selectedLetterBehindCursor = "Ì"
            Case "Ï"
                selectedLetterBehindCursor = "Ì"
            Case "Ĭ"
                selectedLetterBehindCursor = "Ì"
            Case "Í"
                selectedLetterBehindCursor = "Ì"
            Case "Î"
                selectedLetterBehindCursor = "Ì"
            Case "Ī"
                selectedLetterBehindCursor = "Ì"
            Case "o"
                selectedLetterBehindCursor = "ò"
            Case "ò"
                selectedLetterBehindCursor = "ò"
            Case "ö"
                selectedLetterBehindCursor = "ò"
            Case "ŏ"
                selectedLetterBehindCursor = "ò"
            Case "ó"
                selectedLetterBehindCursor = "ò"
            Case "ô"
                selectedLetterBehindCursor = "ò"
            Case "ō"
                selectedLetterBehindCursor = "ò"
            Case "O"
                selectedLetterBehindCursor = "Ò"
            Case "Ò"
                selectedLetterBehindCursor = "Ò"
            Case "Ö"
                selectedLetterBehindCursor = "Ò"
            Case "Ŏ"
                selectedLetterBehindCursor = "Ò"
            Case "Ó"
                selectedLetterBehindCursor = "Ò"
            Case "Ô"
                selectedLetterBehindCursor = "Ò"
            Case "Ō"
                selectedLetterBehindCursor = "Ò"

            Case "u"
                selectedLetterBehindCursor = "ù"
            Case "ù"
                selectedLetterBehindCursor = "ù"
            Case "ü"
                selectedLetterBehindCursor = "ù"
            Case "ŭ"
                selectedLetterBehindCursor = "ù"
            Case "ú"
                selectedLetterBehindCursor = "ù"
            Case "û"
                selectedLetterBehindCursor = "ù"
            Case "ū"
                selectedLetterBehindCursor = "ù"
            Case "U"
                selectedLetterBehindCursor = "Ù"
            Case "Ù"
                selectedLetterBehindCursor = "Ù"
            Case "Ü"
                selectedLetterBehindCursor = "Ù"
            Case "Ŭ"
                selectedLetterBehindCursor = "Ù"
            Case "Ú"
                selectedLetterBehindCursor = "Ù"
            Case "Û"
                selectedLetterBehindCursor = "Ù"
            Case "Ū"
                selectedLetterBehindCursor = "Ù"
            ' The value is left as passed in, so the caller gets its own input back. For example,
            ' "x" shows the box and returns "x".
            Case Else
                showPortugueseSpecialCharactersShortcutsBox()

        End Select

        ' Holds either the mapped vowel or the untouched input from Case Else.
        returnLetter = selectedLetterBehindCursor

        Return returnLetter

    End Function

End Class
