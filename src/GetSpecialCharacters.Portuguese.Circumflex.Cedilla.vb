' Converts a single letter to a Portuguese accented form: vowels get a circumflex and c gets a
' cedilla. Each method copies its argument into a local variable. It overwrites that copy only
' when a Select Case branch matches, then returns it. Letters that already carry the target accent
' map to themselves, so calling a method again on its own result returns the same letter. When
' nothing matches, the input is returned unchanged and showPortugueseSpecialCharactersShortcutsBox
' is called, which is the only side effect in either method.
Partial Public Class GetSpecialCharacters

#Region "Portuguese"

    ''' <summary>
    ''' Replaces each listed form of a, e, i, o or u with the circumflex form of the same vowel. The
    ''' listed forms are plain, grave, acute, circumflex, diaeresis, breve and macron. For example,
    ''' "é" and "ē" both give "ê", and "Ü" gives "Û".
    ''' </summary>
    Public Function changePortugueseVowelToCircumflex(ByVal selectedLetterBehindCursor As String) As String

        ' Because the result starts as the input, any value that no branch matches is returned as
        ' it was passed in, including an empty or multi-character string.
        Dim character As String = selectedLetterBehindCursor

        ' Each branch compares the whole string against one character, so only a one-character
        ' argument can be converted. Lowercase entries produce lowercase results and uppercase
        ' entries produce uppercase ones.
        Select Case selectedLetterBehindCursor

            Case Is = "a"
                character = "â"
            Case Is = "â"
                character = "â"
            Case Is = "à"
                character = "â"
            Case Is = "ä"
                character = "â"
            Case Is = "ă"
                character = "â"
            Case Is = "á"
                character = "â"
            Case Is = "â"
                character = "â"

            Case Is = "ā"
                character = "â"
            ' The uppercase entries mirror the lowercase list above, so "Á" or "Ā" gives "Â".
            Case Is = "A"
                character = "Â"
            Case Is = "Â"
                character = "Â"
            Case Is = "À"
                character = "Â"
            Case Is = "Ä"
                character = "Â"
            Case Is = "Ă"
                character = "Â"
            Case Is = "Á"
                character = "Â"
            Case Is = "Â"
                character = "Â"

            Case Is = "Ā"
                character = "Â"

            Case Is = "e"
                character = "ê"
            Case Is = "ê"
                character = "ê"
            Case Is = "è"
                character = "ê"
            Case Is = "ë"
                character = "ê"
            Case Is = "ĕ"
                character = "ê"
            Case Is = "é"
                character = "ê"
            Case Is = "ê"
                character = "ê"

            Case Is = "ē"
                character = "ê"
            Case Is = "E"
                character = "Ê"
            Case Is = "Ê"
                character = "Ê"
            Case Is = "È"
                character = "Ê"
            Case Is = "Ë"
                character = "Ê"
            Case Is = "Ĕ"
                character = "Ê"
            Case Is = "É"
                character = "Ê"
            Case Is = "Ê"
                character = "Ê"

            Case Is = "Ē"
                character = "Ê"

            Case Is = "i"
                character = "î"
            Case Is = "î"
                character = "î"
            Case Is = "ì"
                character = "î"
            Case Is = "ï"
                character = "î"
            Case Is = "ĭ"
                character = "î"
            Case Is = "í"
                character = "î"
            Case Is = "î"
                character = "î"

            Case Is = "ī"
                character = "î"
            Case Is = "I"
                character = "Î"
            Case Is = "Î"
                character = "Î"
            Case Is = "Ì"
                character = "Î"
            Case Is = "Ï"
                character = "Î"
            Case Is = "Ĭ"
                character = "Î"
            Case Is = "Í"
                character = "Î"
            Case Is = "Î"
                character = "Î"

            Case Is = "Ī"
                character = "Î"

            Case Is = "o"
                character = "ô"
            Case Is = "ô"
                character = "ô"
            Case Is = "ò"
                character = "ô"
            Case Is = "ö"
                character = "ô"
            Case Is = "ŏ"
                character = "ô"
            Case Is = "ó"
                character = "ô"
            Case Is = "ô"
                character = "ô"

            Case Is = "ō"
                character = "ô"
            Case Is = "O"
                character = "Ô"
            Case Is = "Ô"
                character = "Ô"
            Case Is = "Ò"
                character = "Ô"
            Case Is = "Ö"
                character = "Ô"
            Case Is = "Ŏ"
                character = "Ô"
            Case Is = "Ó"
                character = "Ô"
            Case Is = "Ô"
                character = "Ô"

            Case Is = "Ō"
                character = "Ô"

            Case Is = "u"
                character = "û"
            Case Is = "û"
                character = "û"
            Case Is = "ù"
                character = "û"
            Case Is = "ü"
                character = "û"
            Case Is = "ŭ"
                character = "û"
            Case Is = "ú"
                character = "û"
            Case Is = "û"
                character = "û"

            Case Is = "ū"
                character = "û"
            Case Is = "U"
                character = "Û"
            Case Is = "Û"
                character = "Û"
            Case Is = "Ù"
                character = "Û"
            Case Is = "Ü"
                character = "Û"
            Case Is = "Ŭ"
                character = "Û"
            Case Is = "Ú"
                character = "Û"
            Case Is = "Û"
                character = "Û"

            Case Is = "Ū"
                character = "Û"
            ' Reached when no vowel entry matches. The shortcuts box is shown and the input is
            ' returned as it is, so "b" stays "b".
            Case Else
                showPortugueseSpecialCharactersShortcutsBox()

        End Select

        ' Returns the circumflex vowel when a branch matched, and otherwise the original argument.
        Return character

    End Function
    ''' <summary>
    ''' Turns "c" into "ç" and "C" into "Ç". A letter that already has the cedilla maps to itself,
    ''' so a repeated call changes nothing.
    ''' </summary>
    Public Function changePortugueseLetterToCedilla(ByVal selectedLetterBehindCursor As String) As String

        ' Starting from the argument means any other input, such as an empty string, falls through
        ' unchanged.
        Dim character As String = selectedLetterBehindCursor

        Select Case selectedLetterBehindCursor

            Case Is = "c"
                character = "ç"
            Case Is = "ç"
                character = "ç"
            Case Is = "C"
                character = "Ç"
            Case Is = "Ç"
                character = "Ç"
            ' Any other input, such as "s", calls the same shortcuts box as the vowel method and
            ' keeps its original value.
            Case Else
                showPortugueseSpecialCharactersShortcutsBox()

        End Select

        ' Returns either the cedilla letter or the argument unchanged from the default set above.
        Return character

    End Function

#End Region

End Class
