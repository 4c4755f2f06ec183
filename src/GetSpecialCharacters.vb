''' <summary>
''' Turns the single letter just before the cursor into a precomposed accented form. Any listed
''' plain or accented a, e, i, o or u becomes its circumflex form in the same case, and c or C
''' becomes its cedilla form. Each conversion starts with the input as its result, so text that no
''' Case matches comes back unchanged. That happens only after the Latin shortcut help box has been
''' shown and closed, because that box blocks until the user dismisses it.
''' </summary>
Public Class GetSpecialCharacters
    ''' <summary>
    ''' The input must equal one of the listed one-letter strings to be converted. Longer strings,
    ''' empty strings and letters outside the list all fall through to Case Else.
    ''' </summary>
    Public Function changeLatinVowelToCircumflex(selectedLetterBehindCursor As String) As String
        ' The result defaults to the input, so an unmatched value is returned as it came in. For
        ' example, "x" reaches Case Else and comes back as "x".
        Dim letter As String = selectedLetterBehindCursor
        ' The cases are grouped by base vowel, with lowercase forms first and then uppercase.
        ' Every plain, grave, diaeresis, breve, acute, circumflex or macron form lands on the
        ' circumflex of the same case. For example, "ä" gives "â" and "Á" gives "Â". An input that
        ' already has a circumflex maps to itself, so pressing the shortcut twice changes nothing.
        Select Case selectedLetterBehindCursor
            Case "a"
                letter = "â"
            Case "â"
                letter = "â"
            Case "à"
                letter = "â"
            Case "ä"
                letter = "â"
            Case "ă"
                letter = "â"
            Case "á"
                letter = "â"
            Case "â"
                letter = "â"
            Case "ā"
                letter = "â"
            Case "A"
                letter = "Â"
            Case "Â"
                letter = "Â"
            Case "À"
                letter = "Â"
            Case "Ä"
                letter = "Â"
            Case "Ă"
                letter = "Â"
            Case "Á"
                letter = "Â"
            Case "Â"
                letter = "Â"
            Case "Ā"
                letter = "Â"

            ' The e group uses the same pattern, so "é" gives "ê" and "Ē" gives "Ê".
            Case "e"
                letter = "ê"
            Case "ê"
                letter = "ê"
            Case "è"
                letter = "ê"
            Case "ë"
                letter = "ê"
            Case "ĕ"
                letter = "ê"
            Case "é"
                letter = "ê"
            Case "ê"
                letter = "ê"
            Case "ē"
                letter = "ê"
            Case "E"
                letter = "Ê"
            Case "Ê"
                letter = "Ê"
            Case "È"
                letter = "Ê"
            Case "Ë"
                letter = "Ê"
            Case "Ĕ"
                letter = "Ê"
            Case "É"
                letter = "Ê"
            Case "Ê"
                letter = "Ê"
            Case "Ē"
                letter = "Ê"

            ' In the i group, "ï" gives "î" and "Ĭ" gives "Î".
            Case "i"
                letter = "î"
            Case "î"
                letter = "î"
            Case "ì"
                letter = "î"
            Case "ï"
                letter = "î"
            Case "ĭ"
                letter = "î"
            Case "í"
                letter = "î"
            Case "î"
                letter = "î"
            Case "ī"
                letter = "î"
            Case "I"
                letter = "Î"
            Case "Î"
                letter = "Î"
            Case "Ì"
                letter = "Î"
            Case "Ï"
                letter = "Î"
            Case "Ĭ"
                letter = "Î"
            Case "Í"
                letter = "Î"
            Case "Î"
                letter = "Î"
            Case "Ī"
                letter = "Î"

            ' In the o group, "ò" gives "ô" and "Ō" gives "Ô".
            Case "o"
                letter = "ô"
            Case "ô"
                letter = "ô"
            Case "ò"
                letter = "ô"
            Case "ö"
                letter = "ô"
            Case "ŏ"
                letter = "ô"
            Case "ó"
                letter = "ô"
            Case "ô"
                letter = "ô"
            Case "ō"
                letter = "ô"
            Case "O"
                letter = "Ô"
            Case "Ô"
                letter = "Ô"
            Case "Ò"
                letter = "Ô"
            Case "Ö"
                letter = "Ô"
            Case "Ŏ"
                letter = "Ô"
            Case "Ó"
                letter = "Ô"
            Case "Ô"
                letter = "Ô"
            Case "Ō"
                letter = "Ô"

            ' In the u group, "ü" gives "û" and "Ú" gives "Û".
            Case "u"
                letter = "û"
            Case "û"
                letter = "û"
            Case "ù"
                letter = "û"
            Case "ü"
                letter = "û"
            Case "ŭ"
                letter = "û"
            Case "ú"
                letter = "û"
            Case "û"
                letter = "û"
            Case "ū"
                letter = "û"
            Case "U"
                letter = "Û"
            Case "Û"
                letter = "Û"
            Case "Ù"
                letter = "Û"
            Case "Ü"
                letter = "Û"
            Case "Ŭ"
                letter = "Û"
            Case "Ú"
                letter = "Û"
            Case "Û"
                letter = "Û"
            Case "Ū"
                letter = "Û"

            ' Consonants, digits, other vowels and empty input all open the help box here, while
            ' letter still holds the untouched input.
            Case Else
                showLatinSpecialCharactersShortcutsBox()
        End Select
        Return letter
    End Function
    ''' <summary>
    ''' Only c and C are handled. A vowel passed here falls to the help box and is
    ''' returned as is.
    ''' </summary>
    Public Function changeLatinLetterToCedilla(selectedLetterBehindCursor As String) As String
        ' Only these four strings are converted, and the case of the input is kept, so "c" gives
        ' "ç" and "C" gives "Ç".
        Dim letter As String = selectedLetterBehindCursor
        Select Case selectedLetterBehindCursor
            Case "c"
                letter = "ç"
            Case "ç"
                letter = "ç"
            Case "C"
                letter = "Ç"
            Case "Ç"
                letter = "Ç"

            ' Any other input, including a vowel, shows the help box and is then returned
            ' unchanged.
            Case Else
                showLatinSpecialCharactersShortcutsBox()
        End Select
        Return letter
    End Function
    ''' <summary>
    ''' Both conversion functions call this for input they cannot convert. It lists each Ctrl
    ''' shortcut next to the letters that shortcut produces.
    ''' </summary>
    Public Sub showLatinSpecialCharactersShortcutsBox()
        ' MsgBox is modal, so the calling conversion does not return its result until the user
        ' closes this box.
        MsgBox("Language must be set to Latin (Ancient) to make this change.  Place the cursor immediately after the vowel you want to change. If the vowel form does not exist in Latin, no change can be made." & vbNewLine & "Type the vowel then Ctrl -   ---»  ĀĒĪŌŪāēīōū" & vbNewLine &
               "Type the vowel then Ctrl =   ---»  ĂĔĬŎŬăĕĭŏŭ" & vbNewLine & "Type the vowel then Ctrl \   ---»   ÀÈÌÒÙàèìòù" & vbNewLine & "Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú" & vbNewLine &
               "Type the vowel then Ctrl ;   ---»  ÄËÏÖÜäëïöü" & vbNewLine & "Type the vowel then Ctrl '   ---»  ÂÊÎÔÛâêîôû" & vbNewLine & "Ctrl + , then type C or c ---»  Çç" & vbNewLine)
    End Sub

End Class
