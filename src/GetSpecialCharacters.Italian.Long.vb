' Turns one vowel into the same vowel with a macron and keeps its case, as part of the partial
' class GetSpecialCharacters. For each of a, e, i, o and u, in lower and upper case, the plain
' letter and its grave, acute, circumflex, diaeresis and breve forms all map to one macron letter.
' A letter that already has a macron maps to itself, so a second call leaves the result as it is.
' Any other input comes back unchanged, and showItalianSpecialCharactersShortcutsBox is called.
Partial Public Class GetSpecialCharacters


    ''FUNCTION TO CHANGE ITALIAN VOWELS WITH LONG ENDINGS

    Function changeItalianVowelToLong(selectedLetterBehindCursor As String) As String


        ' The input is set as the return value first, so any path that assigns nothing else
        ' returns the caller's text unchanged; Case Else relies on this.
        changeItalianVowelToLong = selectedLetterBehindCursor




        ' Each Case matches the whole string, so only a single letter from the lists below is
        ' changed; a longer string such as "ab", or an empty string, goes to Case Else.
        Select Case selectedLetterBehindCursor

            'LETTER A

            Case "a" : changeItalianVowelToLong = "ā"

            ' A macron letter maps to itself, so calling the function again on its own result
            ' changes nothing, for example "a" gives "ā" and "ā" gives "ā" again.
            Case "ā" : changeItalianVowelToLong = "ā"

            ' Every other accent on the letter is replaced rather than added to, for example "à"
            ' gives "ā" and "ä" also gives "ā".
            Case "à" : changeItalianVowelToLong = "ā"

            Case "ä" : changeItalianVowelToLong = "ā"

            Case "ă" : changeItalianVowelToLong = "ā"

            Case "á" : changeItalianVowelToLong = "ā"

            Case "â" : changeItalianVowelToLong = "ā"

            Case "ā" : changeItalianVowelToLong = "ā"

                'CAPITAL A

            Case "A" : changeItalianVowelToLong = "Ā"

            ' Capitals have their own Case lines, so "À" gives "Ā" and not "ā"; a new accented
            ' form has to be added in both the lower and upper case group to keep the case.
            Case "Ā" : changeItalianVowelToLong = "Ā"

            Case "À" : changeItalianVowelToLong = "Ā"

            Case "Ä" : changeItalianVowelToLong = "Ā"

            Case "Ă" : changeItalianVowelToLong = "Ā"

            Case "Á" : changeItalianVowelToLong = "Ā"

            Case "Â" : changeItalianVowelToLong = "Ā"

            Case "Ā" : changeItalianVowelToLong = "Ā"

                'LETTER E

            Case "e" : changeItalianVowelToLong = "ē"

            Case "ē" : changeItalianVowelToLong = "ē"

            Case "è" : changeItalianVowelToLong = "ē"

            Case "ë" : changeItalianVowelToLong = "ē"

            Case "ĕ" : changeItalianVowelToLong = "ē"

            Case "é" : changeItalianVowelToLong = "ē"

            Case "ê" : changeItalianVowelToLong = "ē"

            Case "ē" : changeItalianVowelToLong = "ē"

                'CAPITAL E 

            Case "E" : changeItalianVowelToLong = "Ē"

            Case "Ē" : changeItalianVowelToLong = "Ē"

            Case "È" : changeItalianVowelToLong = "Ē"

            Case "Ë" : changeItalianVowelToLong = "Ē"

            Case "Ĕ" : changeItalianVowelToLong = "Ē"

            Case "É" : changeItalianVowelToLong = "Ē"

            Case "Ê" : changeItalianVowelToLong = "Ē"

            Case "Ē" : changeItalianVowelToLong = "Ē"

                'letter i

            Case "i" : changeItalianVowelToLong = "ī"

            ' The i group follows the same pattern as a and e, so "ï" and "ĭ" both give "ī".
            Case "ī" : changeItalianVowelToLong = "ī"

            Case "ì" : changeItalianVowelToLong = "ī"

            Case "ï" : changeItalianVowelToLong = "ī"

            Case "ĭ" : changeItalianVowelToLong = "ī"

            Case "í" : changeItalianVowelToLong = "ī"

            Case "î" : changeItalianVowelToLong = "ī"

            Case "ī" : changeItalianVowelToLong = "ī"

                'Capital I

            Case "I" : changeItalianVowelToLong = "Ī"

            Case "Ī" : changeItalianVowelToLong = "Ī"

            Case "Ì" : changeItalianVowelToLong = "Ī"

            Case "Ï" : changeItalianVowelToLong = "Ī"

            Case "Ĭ" : changeItalianVowelToLong = "Ī"

            Case "Í" : changeItalianVowelToLong = "Ī"

            Case "Î" : changeItalianVowelToLong = "Ī"

            Case "Ī" : changeItalianVowelToLong = "Ī"

                'letter o

            Case "o" : changeItalianVowelToLong = "ō"

            Case "ō" : changeItalianVowelToLong = "ō"

            Case "ò" : changeItalianVowelToLong = "ō"

            Case "ö" : changeItalianVowelToLong = "ō"

            Case "ŏ" : changeItalianVowelToLong = "ō"

            Case "ó" : changeItalianVowelToLong = "ō"

            Case "ô" : changeItalianVowelToLong = "ō"

            Case "ō" : changeItalianVowelToLong = "ō"

                'CAPITAL O

            Case "O" : changeItalianVowelToLong = "Ō"

            Case "Ō" : changeItalianVowelToLong = "Ō"

            Case "Ò" : changeItalianVowelToLong = "Ō"

            ' For example "Ö" gives "Ō", with the upper case kept.
            Case "Ö" : changeItalianVowelToLong = "Ō"

            Case "Ŏ" : changeItalianVowelToLong = "Ō"

            Case "Ó" : changeItalianVowelToLong = "Ō"

            Case "Ô" : changeItalianVowelToLong = "Ō"

            Case "Ō" : changeItalianVowelToLong = "Ō"

                'letter u


            Case "u" : changeItalianVowelToLong = "ū"

            ' The u group ends the vowel lists; a letter such as "y" has no Case line here and
            ' goes to Case Else.
            Case "ū" : changeItalianVowelToLong = "ū"

            Case "ù" : changeItalianVowelToLong = "ū"

            Case "ü" : changeItalianVowelToLong = "ū"

            Case "ŭ" : changeItalianVowelToLong = "ū"

            Case "ú" : changeItalianVowelToLong = "ū"

            Case "û" : changeItalianVowelToLong = "ū"

            Case "ū" : changeItalianVowelToLong = "ū"

                'CAPITAL U

            Case "U" : changeItalianVowelToLong = "Ū"

            Case "Ū" : changeItalianVowelToLong = "Ū"

            Case "Ù" : changeItalianVowelToLong = "Ū"

            Case "Ü" : changeItalianVowelToLong = "Ū"

            Case "Ŭ" : changeItalianVowelToLong = "Ū"

            Case "Ú" : changeItalianVowelToLong = "Ū"

            Case "Û" : changeItalianVowelToLong = "Ū"

            Case "Ū" : changeItalianVowelToLong = "Ū"

            ' Any input not listed above ends here, for example "b", and is returned unchanged
            ' because of the default set at the start.
            Case Else
                ' The call is made only on this path, so a vowel that is matched never calls it.
                showItalianSpecialCharactersShortcutsBox()
        End Select

    End Function

End Class
