' Converts the vowel typed before the cursor into its breve (short-mark) form, or shows a help box
' when the character is not a convertible vowel. changeGermanVowelToShort does the mapping and
' calls showGermanSpecialCharactersShortcutsBox only from its fallback branch. The caller
' therefore gets either the converted vowel or its own input back unchanged.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Expects a one-character string. Every plain, grave, diaeresis, acute, circumflex, macron or
    ''' breve form of a, e, i, o and u maps to the breve of the same letter, so calling it again on
    ''' its own result returns that result.
    ''' </summary>
    Public Function changeGermanVowelToShort(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input makes any unmatched character come back unchanged, e.g. "x"
        ' returns "x" after the help box closes.
        Dim newGroup As String = selectedLetterBehindCursor
        Select Case selectedLetterBehindCursor
          ' "a", "ä" and "ā" all give "ă". A vowel that already has the breve maps to itself
          ' instead of reaching Case Else.
          Case "a" : newGroup = "ă"
          Case "ă" : newGroup = "ă"
          Case "à" : newGroup = "ă"
          Case "ä" : newGroup = "ă"
          Case "ă" : newGroup = "ă"
          Case "á" : newGroup = "ă"
          Case "â" : newGroup = "ă"
          Case "ā" : newGroup = "ă"
          ' Capitals have their own cases and map to capital breves, so the letter case is kept,
          ' e.g. "Ä" gives "Ă".
          Case "A" : newGroup = "Ă"
          Case "Ă" : newGroup = "Ă"
          Case "À" : newGroup = "Ă"
          Case "Ä" : newGroup = "Ă"
          Case "Ă" : newGroup = "Ă"
          Case "Á" : newGroup = "Ă"
          Case "Â" : newGroup = "Ă"
          Case "Ā" : newGroup = "Ă"
          Case "e" : newGroup = "ĕ"
          Case "ĕ" : newGroup = "ĕ"
          Case "è" : newGroup = "ĕ"
          Case "ë" : newGroup = "ĕ"
          Case "ĕ" : newGroup = "ĕ"
          Case "é" : newGroup = "ĕ"
          Case "ê" : newGroup = "ĕ"
          Case "ē" : newGroup = "ĕ"
          Case "E" : newGroup = "Ĕ"
          Case "Ĕ" : newGroup = "Ĕ"
          Case "È" : newGroup = "Ĕ"
          Case "Ë" : newGroup = "Ĕ"
          Case "Ĕ" : newGroup = "Ĕ"
          Case "É" : newGroup = "Ĕ"
          Case "Ê" : newGroup = "Ĕ"
          Case "Ē" : newGroup = "Ĕ"
          Case "i" : newGroup = "ĭ"
          Case "ĭ" : newGroup = "ĭ"
          Case "ì" : newGroup = "ĭ"
          Case "ï" : newGroup = "ĭ"
          Case "ĭ" : newGroup = "ĭ"
          Case "í" : newGroup = "ĭ"
          Case "î" : newGroup = "ĭ"
          Case "ī" : newGroup = "ĭ"
          Case "I" : newGroup = "Ĭ"
          Case "Ĭ" : newGroup = "Ĭ"
          Case "Ì" : newGroup = "Ĭ"
          Case "Ï" : newGroup = "Ĭ"
          Case "Ĭ" : newGroup = "Ĭ"
          Case "Í" : newGroup = "Ĭ"
          Case "Î" : newGroup = "Ĭ"
          Case "Ī" : newGroup = "Ĭ"
          Case "o" : newGroup = "ŏ"
          Case "ŏ" : newGroup = "ŏ"
          Case "ò" : newGroup = "ŏ"
          Case "ö" : newGroup = "ŏ"
          Case "ŏ" : newGroup = "ŏ"
          Case "ó" : newGroup = "ŏ"
          Case "ô" : newGroup = "ŏ"
          Case "ō" : newGroup = "ŏ"
          Case "O" : newGroup = "Ŏ"
          Case "Ŏ" : newGroup = "Ŏ"
          Case "Ò" : newGroup = "Ŏ"
          Case "Ö" : newGroup = "Ŏ"
          Case "Ŏ" : newGroup = "Ŏ"
          Case "Ó" : newGroup = "Ŏ"
          Case "Ô" : newGroup = "Ŏ"
          Case "Ō" : newGroup = "Ŏ"
          Case "u" : newGroup = "ŭ"
          Case "ŭ" : newGroup = "ŭ"
          Case "ù" : newGroup = "ŭ"
          Case "ü" : newGroup = "ŭ"
          Case "ŭ" : newGroup = "ŭ"
          Case "ú" : newGroup = "ŭ"
          Case "û" : newGroup = "ŭ"
          Case "ū" : newGroup = "ŭ"
          Case "U" : newGroup = "Ŭ"
          Case "Ŭ" : newGroup = "Ŭ"
          Case "Ù" : newGroup = "Ŭ"
          Case "Ü" : newGroup = "Ŭ"
          Case "Ŭ" : newGroup = "Ŭ"
          Case "Ú" : newGroup = "Ŭ"
          Case "Û" : newGroup = "Ŭ"
          Case "Ū" : newGroup = "Ŭ"
          ' Any other input, including an empty string or a consonant, shows the shortcut help.
          ' MsgBox blocks until the user dismisses it, so the return waits for that.
          Case Else : Me.showGermanSpecialCharactersShortcutsBox()
        End Select
        Return newGroup
    End Function
    ''' <summary>
    ''' Shows a modal list of the Ctrl key combinations and the vowel set each one produces. The
    ''' Ctrl = row is the breve set that changeGermanVowelToShort returns.
    ''' </summary>
    Public Sub showGermanSpecialCharactersShortcutsBox()
        MsgBox("Language must be set to German to make this change.  " & _
             "Place the cursor immediately after the vowel you want to change." & _
             " If the vowel form does not exist in German, no change can be made." & vbNewLine & _
             "Type the vowel then Ctrl \ " & "  ---»   ÀÈÌÒÙàèìòù" & vbNewLine & _
             "Type the vowel then Ctrl /" & "  ---»  ÁÉÍÓÚáéíóú" & vbNewLine & _
             "Type the vowel then Ctrl ; " & "  ---»  ÄËÏÖÜäëïöü" & vbNewLine & _
             "Type the vowel then Ctrl ' " & "  ---»  ÂÊÎÔÛâêîôû" & vbNewLine & _
             "Type the vowel then Ctrl - " & "  ---»  ĀĒĪŌŪāēīōū" & vbNewLine & _
             "Type the vowel then Ctrl = " & "  ---»  ĂĔĬŎŬăĕĭŏŭ" & vbNewLine & _
             "See German Keyboard Map for ß" & vbNewLine)
    End Sub
End Class
