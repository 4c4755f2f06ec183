' Part of the GetSpecialCharacters class whose one function takes the letter behind the cursor and
' looks it up in a fixed Select Case table. The table covers a, e, i, o and u in lower and upper
' case, and returns the umlaut form of that vowel, keeping the letter's case. Input the table does
' not cover comes back unchanged, and showPortugueseSpecialCharactersShortcutsBox is called
' instead of a replacement being made.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Matching is on the whole string, so an empty or multi-letter string finds no case and falls
    ''' to Case Else. Examples: "é" returns "ë", "Ô" returns "Ö", and "b" returns "b" after the
    ''' shortcuts box is shown.
    ''' </summary>
    Function changePortugueseVowelToUmlaut(ByVal selectedLetterBehindCursor As String) As String
        'Change a vowel to one with an umlaut.

        Dim unicodeLetterWithUmlautString As String
        ' Seeded with the input so that the Case Else path, which never assigns, still returns the
        ' letter as it was rather than Nothing.
        unicodeLetterWithUmlautString = selectedLetterBehindCursor

        ' Cases are tried in order and the first match wins. Under the default binary string
        ' comparison, lower- and upper-case letters are separate entries, which is why every vowel
        ' has a lower-case group and an upper-case group.
        Select Case selectedLetterBehindCursor
            ' Each lower-case group lists the plain vowel, the umlaut form itself and its grave,
            ' breve, acute, circumflex and macron forms, all collapsing to one umlaut letter.
            ' Because "ä" maps to "ä", calling the function again on its own result changes
            ' nothing.
            Case "a"
                unicodeLetterWithUmlautString = "ä"
            Case "ä"
                unicodeLetterWithUmlautString = "ä"
            Case "à"
                unicodeLetterWithUmlautString = "ä"
            Case "ä"
                unicodeLetterWithUmlautString = "ä"
            Case "ă"
                unicodeLetterWithUmlautString = "ä"
            Case "á"
                unicodeLetterWithUmlautString = "ä"
            Case "â"
                unicodeLetterWithUmlautString = "ä"
            Case "ā"
                unicodeLetterWithUmlautString = "ä"

            ' Upper-case groups mirror the lower-case ones and map only to capitals, which is what
            ' keeps the input's case in the result.
            Case "A"
                unicodeLetterWithUmlautString = "Ä"
            Case "Ä"
                unicodeLetterWithUmlautString = "Ä"
            Case "À"
                unicodeLetterWithUmlautString = "Ä"
            Case "Ä"
                unicodeLetterWithUmlautString = "Ä"
            Case "Ă"
                unicodeLetterWithUmlautString = "Ä"
            Case "Á"
                unicodeLetterWithUmlautString = "Ä"
            Case "Â"
                unicodeLetterWithUmlautString = "Ä"
            Case "Ā"
                unicodeLetterWithUmlautString = "Ä"

            ' Same layout for e, so "ê", "ĕ" or "ē" all become "ë".
            Case "e"
                unicodeLetterWithUmlautString = "ë"
            Case "ë"
                unicodeLetterWithUmlautString = "ë"
            Case "è"
                unicodeLetterWithUmlautString = "ë"
            Case "ë"
                unicodeLetterWithUmlautString = "ë"
            Case "ĕ"
                unicodeLetterWithUmlautString = "ë"
            Case "é"
                unicodeLetterWithUmlautString = "ë"
            Case "ê"
                unicodeLetterWithUmlautString = "ë"
            Case "ē"
                unicodeLetterWithUmlautString = "ë"

            Case "E"
                unicodeLetterWithUmlautString = "Ë"
            Case "Ë"
                unicodeLetterWithUmlautString = "Ë"
            Case "È"
                unicodeLetterWithUmlautString = "Ë"
            Case "Ë"
                unicodeLetterWithUmlautString = "Ë"
            Case "Ĕ"
                unicodeLetterWithUmlautString = "Ë"
            Case "É"
                unicodeLetterWithUmlautString = "Ë"
            Case "Ê"
                unicodeLetterWithUmlautString = "Ë"
            Case "Ē"
                unicodeLetterWithUmlautString = "Ë"

            Case "i"
                unicodeLetterWithUmlautString = "ï"
            Case "ï"
                unicodeLetterWithUmlautString = "ï"
            Case "ì"
                unicodeLetterWithUmlautString = "ï"
            Case "ï"
                unicodeLetterWithUmlautString = "ï"
            Case "ĭ"
                unicodeLetterWithUmlautString = "ï"
            Case "í"
                unicodeLetterWithUmlautString = "ï"
            Case "î"
                unicodeLetterWithUmlautString = "ï"
            Case "ī"
                unicodeLetterWithUmlautString = "ï"

            Case "I"
                unicodeLetterWithUmlautString = "Ï"
            Case "Ï"
                unicodeLetterWithUmlautString = "Ï"
            Case "Ì"
                unicodeLetterWithUmlautString = "Ï"
            Case "Ï"
                unicodeLetterWithUmlautString = "Ï"
            Case "Ĭ"
                unicodeLetterWithUmlautString = "Ï"
            Case "Í"
                unicodeLetterWithUmlautString = "Ï"
            Case "Î"
                unicodeLetterWithUmlautString = "Ï"
            Case "Ī"
                unicodeLetterWithUmlautString = "Ï"

            ' Same layout for o, so "ó", "ŏ" or "ō" all become "ö".
            Case "o"
                unicodeLetterWithUmlautString = "ö"
            Case "ö"
                unicodeLetterWithUmlautString = "ö"
            Case "ò"
                unicodeLetterWithUmlautString = "ö"
            Case "ö"
                unicodeLetterWithUmlautString = "ö"
            Case "ŏ"
                unicodeLetterWithUmlautString = "ö"
            Case "ó"
                unicodeLetterWithUmlautString = "ö"
            Case "ô"
                unicodeLetterWithUmlautString = "ö"
            Case "ō"
                unicodeLetterWithUmlautString = "ö"

            Case "O"
                unicodeLetterWithUmlautString = "Ö"
            Case "Ö"
                unicodeLetterWithUmlautString = "Ö"
            Case "Ò"
                unicodeLetterWithUmlautString = "Ö"
            Case "Ö"
                unicodeLetterWithUmlautString = "Ö"
            Case "Ŏ"
                unicodeLetterWithUmlautString = "Ö"
            Case "Ó"
                unicodeLetterWithUmlautString = "Ö"
            Case "Ô"
                unicodeLetterWithUmlautString = "Ö"
            Case "Ō"
                unicodeLetterWithUmlautString = "Ö"

            ' Same layout for u, so "ú", "ŭ" or "ū" all become "ü".
            Case "u"
                unicodeLetterWithUmlautString = "ü"
            Case "ü"
                unicodeLetterWithUmlautString = "ü"
            Case "ù"
                unicodeLetterWithUmlautString = "ü"
            Case "ü"
                unicodeLetterWithUmlautString = "ü"
            Case "ŭ"
                unicodeLetterWithUmlautString = "ü"
            Case "ú"
                unicodeLetterWithUmlautString = "ü"
            Case "û"
                unicodeLetterWithUmlautString = "ü"
            Case "ū"
                unicodeLetterWithUmlautString = "ü"

            Case "U"
                unicodeLetterWithUmlautString = "Ü"
            Case "Ü"
                unicodeLetterWithUmlautString = "Ü"
            Case "Ù"
                unicodeLetterWithUmlautString = "Ü"
            Case "Ü"
                unicodeLetterWithUmlautString = "Ü"
            Case "Ŭ"
                unicodeLetterWithUmlautString = "Ü"
            Case "Ú"
                unicodeLetterWithUmlautString = "Ü"
            Case "Û"
                unicodeLetterWithUmlautString = "Ü"
            Case "Ū"
                unicodeLetterWithUmlautString = "Ü"

            ' Reached for consonants, y, digits, punctuation, vowels with a tilde such as "ã" or
            ' "õ", empty strings and strings longer than one letter.
            Case Else
                ' Showing the shortcuts box is the only reaction to an unknown letter. The result
                ' variable is left as seeded, so the caller still receives its own input back.
                showPortugueseSpecialCharactersShortcutsBox()
        End Select

        ' Holds a single umlaut vowel when a case matched, otherwise exactly the string that was
        ' passed in.
        Return unicodeLetterWithUmlautString

    End Function 'changePortugueseVowelToUmlaut

End Class
