' Converts the character behind the cursor into a Spanish form. Any of a, e, i, o or u, in either
' case, that is bare or carries a grave, diaeresis, breve, acute, macron or circumflex becomes its
' circumflex version; n or N becomes ñ or Ñ; and the inverted exclamation and question marks are
' appended to the passed text. The two converting functions return the input untouched when no
' mapping applies and then call showSpanishSpecialCharactersShortcutsBox, so a caller can always
' write the returned string back over the selection. Letters that are already converted map to
' themselves, so pressing the shortcut again changes nothing.
Partial Public Class GetSpecialCharacters

    Public Function changeSpanishVowelToCircumflex(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input means any unmatched string, including an empty or
        ' multi-character one, is returned exactly as given.
        Dim resultingStr As String = selectedLetterBehindCursor
        ' Each vowel block maps every variant to one target, for example "ü" returns "û" and "Ā"
        ' returns "Â", while "ê" stays "ê".
        Select Case selectedLetterBehindCursor
            Case "a" : resultingStr = "â"
            Case "â" : resultingStr = "â"
            Case "à" : resultingStr = "â"
            Case "ä" : resultingStr = "â"
            Case "ă" : resultingStr = "â"
            Case "á" : resultingStr = "â"
            Case "â" : resultingStr = "â"
            Case "ā" : resultingStr = "â"

            Case "A" : resultingStr = "Â"
            Case "Â" : resultingStr = "Â"
            Case "À" : resultingStr = "Â"
            Case "Ä" : resultingStr = "Â"
            Case "Ă" : resultingStr = "Â"
            Case "Á" : resultingStr = "Â"
            Case "Â" : resultingStr = "Â"
            Case "Ā" : resultingStr = "Â"


            Case "e" : resultingStr = "ê"
            Case "ê" : resultingStr = "ê"
            Case "è" : resultingStr = "ê"
            Case "ë" : resultingStr = "ê"
            Case "ĕ" : resultingStr = "ê"
            Case "é" : resultingStr = "ê"
            Case "ê" : resultingStr = "ê"
            Case "ē" : resultingStr = "ê"

            Case "E" : resultingStr = "Ê"
            Case "Ê" : resultingStr = "Ê"
            Case "È" : resultingStr = "Ê"
            Case "Ë" : resultingStr = "Ê"
            Case "Ĕ" : resultingStr = "Ê"
            Case "É" : resultingStr = "Ê"
            Case "Ê" : resultingStr = "Ê"
            Case "Ē" : resultingStr = "Ê"

            Case "i" : resultingStr = "î"
            Case "î" : resultingStr = "î"
            Case "ì" : resultingStr = "î"
            Case "ï" : resultingStr = "î"
            Case "ĭ" : resultingStr = "î"
            Case "í" : resultingStr = "î"
            Case "î" : resultingStr = "î"
            Case "ī" : resultingStr = "î"

            Case "I" : resultingStr = "Î"
            Case "Î" : resultingStr = "Î"
            Case "Ì" : resultingStr = "Î"
            Case "Ï" : resultingStr = "Î"
            Case "Ĭ" : resultingStr = "Î"
            Case "Í" : resultingStr = "Î"
            Case "Î" : resultingStr = "Î"
            Case "Ī" : resultingStr = "Î"

            Case "o" : resultingStr = "ô"
            Case "ô" : resultingStr = "ô"
            Case "ò" : resultingStr = "ô"
            Case "ö" : resultingStr = "ô"
            Case "ŏ" : resultingStr = "ô"
            Case "ó" : resultingStr = "ô"
            Case "ô" : resultingStr = "ô"
            Case "ō" : resultingStr = "ô"

            Case "O" : resultingStr = "Ô"
            Case "Ô" : resultingStr = "Ô"
            Case "Ò" : resultingStr = "Ô"
            Case "Ö" : resultingStr = "Ô"
            Case "Ŏ" : resultingStr = "Ô"
            Case "Ó" : resultingStr = "Ô"
            Case "Ô" : resultingStr = "Ô"
            Case "Ō" : resultingStr = "Ô"

            Case "u" : resultingStr = "û"
            Case "û" : resultingStr = "û"
            Case "ù" : resultingStr = "û"
            Case "ü" : resultingStr = "û"
            Case "ŭ" : resultingStr = "û"
            Case "ú" : resultingStr = "û"
            Case "û" : resultingStr = "û"
            Case "ū" : resultingStr = "û"

            Case "U" : resultingStr = "Û"
            Case "Û" : resultingStr = "Û"
            Case "Ù" : resultingStr = "Û"
            Case "Ü" : resultingStr = "Û"
            Case "Ŭ" : resultingStr = "Û"
            Case "Ú" : resultingStr = "Û"
            Case "Û" : resultingStr = "Û"
            Case "Ū" : resultingStr = "Û"

            ' Reached for consonants, digits, punctuation and longer strings; the box is shown but
            ' resultingStr still holds the original text.
            Case Else
                showSpanishSpecialCharactersShortcutsBox()
        End Select
        Return resultingStr
    End Function

    ''' <summary>
    ''' Works like the circumflex conversion but covers only n; "ñ" and "Ñ" map to themselves, and
    ''' anything else, such as "m", comes back unchanged after the box is shown.
    ''' </summary>
    Public Function changeSpanishLetterToTilde(ByVal selectedLetterBehindCursor As String) As String
        Dim resultingStr As String = selectedLetterBehindCursor
        Select Case selectedLetterBehindCursor
            Case "n" : resultingStr = "ñ"
            Case "ñ" : resultingStr = "ñ"
            Case "N" : resultingStr = "Ñ"
            Case "Ñ" : resultingStr = "Ñ"
            Case Else
                showSpanishSpecialCharactersShortcutsBox()
        End Select
        Return resultingStr
    End Function

    ''' <summary>
    ''' Unlike the converters, this never shows the box and never replaces the input; the mark is
    ''' appended, so "x" becomes "x¡" and an empty string becomes "¡".
    ''' </summary>
    Public Function addUpsideDownExclamationMark(ByVal selectedLetterBehindCursor As String) As String
        Return selectedLetterBehindCursor & "¡"
    End Function
    ''' <summary>
    ''' Works the same way as the exclamation variant, so "a" yields "a¿".
    ''' </summary>
    Public Function addUpsideDownQuestionMark(ByVal selectedLetterBehindCursor As String) As String
        Return selectedLetterBehindCursor & "¿"
    End Function


End Class
