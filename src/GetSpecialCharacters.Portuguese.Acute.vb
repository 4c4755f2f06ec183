' Turns the single letter behind the cursor into its Portuguese acute-accented form. Plain vowels,
' vowels that are already acute, and vowels carrying a grave, diaeresis, breve, circumflex or
' macron all map to the acute form of the same base vowel, and the letter keeps its case. Any
' other input is returned unchanged and opens the shortcuts box instead.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' The argument is compared as a whole string against each Case literal, so only a
    ''' one-character vowel can match; an empty or longer string falls through to Case Else.
    ''' </summary>
    Function changePortugueseVowelToAcute(ByVal selectedLetterBehindCursor As String) As String
        ' Starts as the input so that the Case Else path returns the caller's text untouched; for
        ' example "x" comes back as "x".
        Dim resultString As String = selectedLetterBehindCursor

        ' Select Case runs only the first Case whose literal matches, so a later Case holding the
        ' same text as an earlier one is never reached.
        Select Case selectedLetterBehindCursor

            Case "a"
                resultString = "á"

            ' An already-acute vowel maps to itself, so pressing the shortcut twice on "a" gives
            ' "á" and then "á" again.
            Case "á"
                resultString = "á"

            Case "à"
                resultString = "á"

            Case "ä"
                resultString = "á"

            Case "ă"
                resultString = "á"

            Case "á"
                resultString = "á"

            Case "â"
                resultString = "á"

            Case "ā"
                resultString = "á"

            ' Uppercase variants sit in their own branches and map to uppercase acute letters, so
            ' "Ä" becomes "Á" rather than "á".
            Case "A"
                resultString = "Á"

            Case "Á"
                resultString = "Á"

            Case "À"
                resultString = "Á"

            Case "Ä"
                resultString = "Á"

            Case "Ă"
                resultString = "Á"

            Case "Á"
                resultString = "Á"

            Case "Â"
                resultString = "Á"

            Case "Ā"
                resultString = "Á"

            ' Each vowel block follows the same pattern as the "a" block: plain, accented
            ' variants, then uppercase; "ê" becomes "é" and "Ē" becomes "É".
            Case "e"
                resultString = "é"

            Case "é"
                resultString = "é"

            Case "è"
                resultString = "é"

            Case "ë"
                resultString = "é"

            Case "ĕ"
                resultString = "é"

            Case "é"
                resultString = "é"

            Case "ê"
                resultString = "é"

            Case "ē"
                resultString = "é"

            Case "E"
                resultString = "É"

            Case "É"
                resultString = "É"

            Case "È"
                resultString = "É"

            Case "Ë"
                resultString = "É"

            Case "Ĕ"
                resultString = "É"

            Case "É"
                resultString = "É"

            Case "Ê"
                resultString = "É"

            Case "Ē"
                resultString = "É"

            ' The "i" and "u" blocks also turn diaeresis forms into acute ones, so "ï" becomes "í"
            ' and "ü" becomes "ú".
            Case "i"
                resultString = "í"

            Case "í"
                resultString = "í"

            Case "ì"
                resultString = "í"

            Case "ï"
                resultString = "í"

            Case "ĭ"
                resultString = "í"

            Case "í"
                resultString = "í"

            Case "î"
                resultString = "í"

            Case "ī"
                resultString = "í"

            Case "I"
                resultString = "Í"

            Case "Í"
                resultString = "Í"

            Case "Ì"
                resultString = "Í"

            Case "Ï"
                resultString = "Í"

            Case "Ĭ"
                resultString = "Í"

            Case "Í"
                resultString = "Í"

            Case "Î"
                resultString = "Í"

            Case "Ī"
                resultString = "Í"

            Case "o"
                resultString = "ó"

            Case "ó"
                resultString = "ó"

            Case "ò"
                resultString = "ó"

            Case "ö"
                resultString = "ó"

            Case "ŏ"
                resultString = "ó"

            Case "ó"
                resultString = "ó"

            Case "ô"
                resultString = "ó"

            Case "ō"
                resultString = "ó"

            Case "O"
                resultString = "Ó"

            Case "Ó"
                resultString = "Ó"

            Case "Ò"
                resultString = "Ó"

            Case "Ö"
                resultString = "Ó"

            Case "Ŏ"
                resultString = "Ó"

            Case "Ó"
                resultString = "Ó"

            Case "Ô"
                resultString = "Ó"

            Case "Ō"
                resultString = "Ó"

            Case "u"
                resultString = "ú"

            Case "ú"
                resultString = "ú"

            Case "ù"
                resultString = "ú"

            Case "ü"
                resultString = "ú"

            Case "ŭ"
                resultString = "ú"

            Case "ú"
                resultString = "ú"

            Case "û"
                resultString = "ú"

            Case "ū"
                resultString = "ú"

            Case "U"
                resultString = "Ú"

            Case "Ú"
                resultString = "Ú"

            Case "Ù"
                resultString = "Ú"

            Case "Ü"
                resultString = "Ú"

            Case "Ŭ"
                resultString = "Ú"

            Case "Ú"
                resultString = "Ú"

            Case "Û"
                resultString = "Ú"

            Case "Ū"
                resultString = "Ú"

            ' Consonants, digits, punctuation, vowels with marks not listed here, and strings that
            ' are not a single character all end up in this branch.
            Case Else

                ' The box is shown only as a side effect: resultString is not reassigned, so the
                ' caller still gets its original text back.
                showPortugueseSpecialCharactersShortcutsBox()


        End Select




        ' The result is either the acute vowel chosen above or the unchanged input from the
        ' default set at the start.
        Return resultString

    End Function

End Class
