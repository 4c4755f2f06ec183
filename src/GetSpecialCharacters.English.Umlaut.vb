' Turns a letter into its diaeresis form for the English special-character feature. Plain, grave,
' breve, acute, circumflex and macron forms of a, e, i, o and u are all mapped to the one umlauted
' letter of the same case. Letters that already carry the diaeresis map to themselves, so running
' the change twice gives the same result. Any other input opens the English shortcuts box through
' showEnglishSpecialCharactersShortcutsBox and comes back unchanged.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Expects a single letter. A longer string such as "ae" matches no Case and goes to the
    ''' fallback. The cases are tried top to bottom, and the first exact match returns at once.
    ''' </summary>
    Public Function changeEnglishVowelToUmlaut(ByVal selectedLetterBehindCursor As String) As String

        ' Keeps the input so the fallback branch can hand it back unchanged.
        Dim defaultStr As String = selectedLetterBehindCursor

        Select Case selectedLetterBehindCursor
            'changes english vowel to umlaut
            '######################################################################################################
            Case "a" : Return "ä"
            Case "ä" : Return "ä"
            ' The accent is replaced rather than stacked. For example, "à" or "â" both become "ä",
            ' and "ä" stays "ä".
            Case "à" : Return "ä"
            Case "ä" : Return "ä"
            Case "ă" : Return "ä"
            Case "á" : Return "ä"
            Case "â" : Return "ä"
            Case "ā" : Return "ä"

            ' The uppercase block mirrors the lowercase one, so letter case is kept. For example,
            ' "Á" becomes "Ä", never "ä".
            Case "A" : Return "Ä"
            Case "Ä" : Return "Ä"
            Case "À" : Return "Ä"
            Case "Ä" : Return "Ä"
            Case "Ă" : Return "Ä"
            Case "Á" : Return "Ä"
            Case "Â" : Return "Ä"
            Case "Ā" : Return "Ä"
            '########################################################################################################

            Case "e" : Return "ë"
            ' The e, i, o and u groups below follow the same order and pattern as a, so "ĕ"
            ' becomes "ë" and "Ī" becomes "Ï".
            Case "ë" : Return "ë"
            Case "è" : Return "ë"
            Case "ë" : Return "ë"
            Case "ĕ" : Return "ë"
            Case "é" : Return "ë"
            Case "ê" : Return "ë"
            Case "ē" : Return "ë"

            Case "E" : Return "Ë"
            Case "Ë" : Return "Ë"
            Case "È" : Return "Ë"
            Case "Ë" : Return "Ë"
            Case "Ĕ" : Return "Ë"
            Case "É" : Return "Ë"
            Case "Ê" : Return "Ë"
            Case "Ē" : Return "Ë"
            '########################################################################################################

            Case "i" : Return "ï"
            Case "ï" : Return "ï"
            Case "ì" : Return "ï"
            Case "ï" : Return "ï"
            Case "ĭ" : Return "ï"
            Case "í" : Return "ï"
            Case "î" : Return "ï"
            Case "ī" : Return "ï"

            Case "I" : Return "Ï"
            Case "Ï" : Return "Ï"
            Case "Ì" : Return "Ï"
            Case "Ï" : Return "Ï"
            Case "Ĭ" : Return "Ï"
            Case "Í" : Return "Ï"
            Case "Î" : Return "Ï"
            Case "Ī" : Return "Ï"
            '########################################################################################################

            Case "o" : Return "ö"
            Case "ö" : Return "ö"
            Case "ò" : Return "ö"
            Case "ö" : Return "ö"
            Case "ŏ" : Return "ö"
            Case "ó" : Return "ö"
            Case "ô" : Return "ö"
            Case "ō" : Return "ö"

            Case "O" : Return "Ö"
            Case "Ö" : Return "Ö"
            Case "Ò" : Return "Ö"
            Case "Ö" : Return "Ö"
            Case "Ŏ" : Return "Ö"
            Case "Ó" : Return "Ö"
            Case "Ô" : Return "Ö"
            Case "Ō" : Return "Ö"
            '########################################################################################################

            Case "u" : Return "ü"
            Case "ü" : Return "ü"
            Case "ù" : Return "ü"
            Case "ü" : Return "ü"
            Case "ŭ" : Return "ü"
            Case "ú" : Return "ü"
            Case "û" : Return "ü"
            Case "ū" : Return "ü"

            Case "U" : Return "Ü"
            Case "Ü" : Return "Ü"
            Case "Ù" : Return "Ü"
            Case "Ü" : Return "Ü"
            Case "Ŭ" : Return "Ü"
            Case "Ú" : Return "Ü"
            Case "Û" : Return "Ü"
            Case "Ū" : Return "Ü"
            '########################################################################################################

            Case Else : showEnglishSpecialCharactersShortcutsBox()

        End Select

        ' Reached only through Case Else, because every other branch returns early. For example,
        ' "b" or an empty string first shows the shortcuts box, then is returned as given.
        Return defaultStr
    End Function

End Class
