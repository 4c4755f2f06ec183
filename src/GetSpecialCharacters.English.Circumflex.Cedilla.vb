Partial Public Class GetSpecialCharacters


    Public Function changeEnglishVowelToCircumflex(ByVal selectedLetterBehindCursor As String) As String
        'This function changes english vowels to vowels with a circumflex
        Dim changedSpecialCharacter As String = selectedLetterBehindCursor


        Select Case selectedLetterBehindCursor
            Case "a"
                changedSpecialCharacter = "â"
            ' A vowel already carrying a circumflex, grave, umlaut, breve, acute or macron is
            ' switched to the circumflex form, so pressing the shortcut again on â still gives â.
            Case "â", "à", "ä", "ă", "á", "â", "ā" 'This is the same as "A"
                changedSpecialCharacter = "â"
            Case "A"
                changedSpecialCharacter = "Â"
            Case "Â", "À", "Ä", "Ă", "Á", "Â", "Ā" 'This is the same as "A"
                changedSpecialCharacter = "Â"

            Case "e"
                changedSpecialCharacter = "ê"
            Case "ê", "è", "ë", "ĕ", "é", "ê", "ē" 'This is the same as "E"
                changedSpecialCharacter = "ê"
            Case "E"
                changedSpecialCharacter = "Ê"
            Case "Ê", "È", "Ë", "Ĕ", "É", "Ê", "Ē" 'This is the same as "E"
                changedSpecialCharacter = "Ê"

            Case "i"
                changedSpecialCharacter = "î"
            Case "î", "ì", "ï", "ĭ", "í", "î", "ī" 'This is the same as "I"
                changedSpecialCharacter = "î"
            Case "I"
                changedSpecialCharacter = "Î"
            Case "Î", "Ì", "Ï", "Ĭ", "Í", "Î", "Ī" 'This is the same as "I"
                changedSpecialCharacter = "Î"

            Case "o"
                changedSpecialCharacter = "ô"
            Case "ô", "ò", "ö", "ŏ", "ó", "ô", "ō" 'This is the same as "O"
                changedSpecialCharacter = "ô"
            Case "O"
                changedSpecialCharacter = "Ô"
            Case "Ô", "Ò", "Ö", "Ŏ", "Ó", "Ô", "Ō" 'This is the same as "O"
                changedSpecialCharacter = "Ô"

            Case "u"
                changedSpecialCharacter = "û"
            Case "û", "ù", "ü", "ŭ", "ú", "û", "ū" 'This is the same as "U"
                changedSpecialCharacter = "û"
            Case "U"
                changedSpecialCharacter = "Û"
            Case "Û", "Ù", "Ü", "Ŭ", "Ú", "Û", "Ū" 'This is the same as "U"
                changedSpecialCharacter = "Û"

            ' Nothing is converted here. The shortcuts box is shown, and the letter is returned as
            ' it came in.
            Case Else
                showEnglishSpecialCharactersShortcutsBox()

        End Select
        ' Any input not listed, including an empty or multi-character string, comes back
        ' unchanged.
        Return changedSpecialCharacter
    End Function


    Public Function changeEnglishLetterToCedilla(ByVal selectedLetterBehindCursor As String) As String
        'This function changes the english letter c to c with a cedilla
        Dim changedSpecialCharacter As String = selectedLetterBehindCursor


        Select Case selectedLetterBehindCursor
            Case "c"
                changedSpecialCharacter = "ç"
            ' ç maps to itself, so pressing the shortcut twice keeps ç.
            Case "ç" 'This is the same as "C"
                changedSpecialCharacter = "ç"
            Case "C"
                changedSpecialCharacter = "Ç"
            Case "Ç" 'This is the same as "C"
                changedSpecialCharacter = "Ç"
            ' Any other letter shows the shortcuts box and comes back unchanged, the same as for
            ' vowels.
            Case Else
                showEnglishSpecialCharactersShortcutsBox()

        End Select
        Return changedSpecialCharacter
    End Function

End Class
