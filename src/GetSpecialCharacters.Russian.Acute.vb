Option Explicit On


Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Returns the acute-accented form of a single vowel, keeping its case. Grave, diaeresis,
    ''' breve, circumflex and macron forms are replaced by the acute.
    ''' </summary>
    Public Function changeRussianVowelToAcute(ByVal selectedLetterBehindCursor As String) As String

        ' The input is the default result, so only a matching Case replaces it. An empty string,
        ' or a string of more than one character, never matches and comes back as it was.
        changeRussianVowelToAcute = selectedLetterBehindCursor
        Select Case selectedLetterBehindCursor
            Case "a"
                changeRussianVowelToAcute = "á"
            ' An already-accented vowel maps to itself, so applying the stress mark twice leaves
            ' the letter as it is.
            Case "á"
                changeRussianVowelToAcute = "á"
            ' Cyrillic look-alikes map to the Latin accented letter, so the result is Latin even
            ' inside a Cyrillic word. For example, Cyrillic "а" becomes Latin "á".
            Case "а"
                changeRussianVowelToAcute = "á"
            Case "à"
                changeRussianVowelToAcute = "á"
            Case "ä"
                changeRussianVowelToAcute = "á"
            Case "ă"
                changeRussianVowelToAcute = "á"
            Case "á"
                changeRussianVowelToAcute = "á"
            Case "â"
                changeRussianVowelToAcute = "á"
            Case "ā"
                changeRussianVowelToAcute = "á"
            ' Upper-case inputs map to upper-case results, so the case of the letter is kept.
            Case "A"
                changeRussianVowelToAcute = "Á"
            Case "Á"
                changeRussianVowelToAcute = "Á"
            Case "А"
                changeRussianVowelToAcute = "Á"
            Case "À"
                changeRussianVowelToAcute = "Á"
            Case "Ä"
                changeRussianVowelToAcute = "Á"
            Case "Ă"
                changeRussianVowelToAcute = "Á"
            Case "Á"
                changeRussianVowelToAcute = "Á"
            Case "Â"
                changeRussianVowelToAcute = "Á"
            Case "Ā"
                changeRussianVowelToAcute = "Á"

            Case "e"
                changeRussianVowelToAcute = "é"
            Case "é"
                changeRussianVowelToAcute = "é"
            Case "е"
                changeRussianVowelToAcute = "é"
            ' Cyrillic ё also becomes é, so its diaeresis is dropped rather than combined with the
            ' acute.
            Case "ё"
                changeRussianVowelToAcute = "é"
            Case "è"
                changeRussianVowelToAcute = "é"
            Case "ë"
                changeRussianVowelToAcute = "é"
            Case "ĕ"
                changeRussianVowelToAcute = "é"
            Case "é"
                changeRussianVowelToAcute = "é"
            Case "ê"
                changeRussianVowelToAcute = "é"
            Case "ē"
                changeRussianVowelToAcute = "é"

            Case "E"
                changeRussianVowelToAcute = "É"
            Case "É"
                changeRussianVowelToAcute = "É"
            Case "Е"
                changeRussianVowelToAcute = "É"
            Case "Ё"
                changeRussianVowelToAcute = "É"
            Case "È"
                changeRussianVowelToAcute = "É"
            Case "Ë"
                changeRussianVowelToAcute = "É"
            Case "Ĕ"
                changeRussianVowelToAcute = "É"
            Case "É"
                changeRussianVowelToAcute = "É"
            Case "Ê"
                changeRussianVowelToAcute = "É"
            Case "Ē"
                changeRussianVowelToAcute = "É"


            Case "i"
                changeRussianVowelToAcute = "í"
            Case "í"
                changeRussianVowelToAcute = "í"
            Case "ì"
                changeRussianVowelToAcute = "í"
            Case "ï"
                changeRussianVowelToAcute = "í"
            Case "ĭ"
                changeRussianVowelToAcute = "í"
            Case "í"
                changeRussianVowelToAcute = "í"
            Case "î"
                changeRussianVowelToAcute = "í"
            Case "ī"
                changeRussianVowelToAcute = "í"

            Case "I"
                changeRussianVowelToAcute = "Í"
            Case "Í"
                changeRussianVowelToAcute = "Í"
            Case "Ì"
                changeRussianVowelToAcute = "Í"
            Case "Ï"
                changeRussianVowelToAcute = "Í"
            Case "Ĭ"
                changeRussianVowelToAcute = "Í"
            Case "Í"
                changeRussianVowelToAcute = "Í"
            Case "Î"
                changeRussianVowelToAcute = "Í"
            Case "Ī"
                changeRussianVowelToAcute = "Í"


            Case "o"
                changeRussianVowelToAcute = "ó"
            Case "ó"
                changeRussianVowelToAcute = "ó"
            Case "о"
                changeRussianVowelToAcute = "ó"
            Case "ò"
                changeRussianVowelToAcute = "ó"
            Case "ö"
                changeRussianVowelToAcute = "ó"
            Case "ŏ"
                changeRussianVowelToAcute = "ó"
            Case "ó"
                changeRussianVowelToAcute = "ó"
            Case "ô"
                changeRussianVowelToAcute = "ó"
            Case "ō"
                changeRussianVowelToAcute = "ó"

            Case "O"
                changeRussianVowelToAcute = "Ó"
            Case "Ó"
                changeRussianVowelToAcute = "Ó"
            Case "О"
                changeRussianVowelToAcute = "Ó"
            Case "Ò"
                changeRussianVowelToAcute = "Ó"
            Case "Ö"
                changeRussianVowelToAcute = "Ó"
            Case "Ŏ"
                changeRussianVowelToAcute = "Ó"
            Case "Ó"
                changeRussianVowelToAcute = "Ó"
            Case "Ô"
                changeRussianVowelToAcute = "Ó"
            Case "Ō"
                changeRussianVowelToAcute = "Ó"

            Case "u"
                changeRussianVowelToAcute = "ú"
            Case "ú"
                changeRussianVowelToAcute = "ú"
            Case "ù"
                changeRussianVowelToAcute = "ú"
            Case "ü"
                changeRussianVowelToAcute = "ú"
            Case "ŭ"
                changeRussianVowelToAcute = "ú"
            Case "ú"
                changeRussianVowelToAcute = "ú"
            Case "û"
                changeRussianVowelToAcute = "ú"
            Case "ū"
                changeRussianVowelToAcute = "ú"

            Case "U"
                changeRussianVowelToAcute = "Ú"
            Case "Ú"
                changeRussianVowelToAcute = "Ú"
            Case "Ù"
                changeRussianVowelToAcute = "Ú"
            Case "Ü"
                changeRussianVowelToAcute = "Ú"
            Case "Ŭ"
                changeRussianVowelToAcute = "Ú"
            Case "Ú"
                changeRussianVowelToAcute = "Ú"
            Case "Û"
                changeRussianVowelToAcute = "Ú"
            Case "Ū"
                changeRussianVowelToAcute = "Ú"

            ' Cyrillic vowels with no Latin look-alike take a combining acute, the usual Russian
            ' stress mark, so "и" gives "и" followed by U+0301.
            Case "и", "у", "ы", "э", "ю", "я", "И", "У", "Ы", "Э", "Ю", "Я"
                changeRussianVowelToAcute = selectedLetterBehindCursor & ChrW(&H301)
            ' Any other letter only opens the shortcuts box. The function still returns, and the
            ' caller gets the unchanged input back.
            Case Else
                showRussianSpecialCharactersShortcutsBox()
        End Select

    End Function


End Class
