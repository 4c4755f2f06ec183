' Turns a vowel into its breve (short) form for the shortcut that acts on the letter behind the
' cursor, and explains the shortcuts when it cannot. A caller passes the letter to
' changeEnglishVowelToShort, which walks one If/ElseIf chain and hands back the replacement. When
' no branch matches, that function calls showEnglishSpecialCharactersShortcutsBox and then returns
' the letter unchanged. The two methods share no state, so the help box appears only as a side
' effect of an unmatched letter.
Partial Public Class GetSpecialCharacters

#Region " change each letter based on what the letter behind cursor is at that moment macros "


    ''' <summary>
    ''' Compares the whole string, so it expects a single precomposed character. For example, "é"
    ''' reaches the acute-e branch and returns "ĕ", and "Ô" returns "Ŏ". A letter that is already
    ''' breve maps to itself, so repeating the shortcut leaves the text as it is.
    ''' </summary>
    Function changeEnglishVowelToShort(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input means any letter that no branch rewrites is handed back as it
        ' came, so the caller can write the result back without checking it first.
        Dim theNewLetter As String = selectedLetterBehindCursor
        Dim theLetter As String = selectedLetterBehindCursor

        ' Only the first matching branch runs. Each vowel group covers the plain letter and its
        ' breve, grave, diaeresis, acute, circumflex and macron forms, and it keeps case:
        ' lowercase input gives a lowercase breve and uppercase input an uppercase one.
        If theLetter = "a" Then
            theNewLetter = "ă"
        ElseIf theLetter = "ă" Then
            theNewLetter = "ă"
        ElseIf theLetter = "à" Then
            theNewLetter = "ă"
        ElseIf theLetter = "ä" Then
            theNewLetter = "ă"
        ElseIf theLetter = "ă" Then
            theNewLetter = "ă"
        ElseIf theLetter = "á" Then
            theNewLetter = "ă"
        ElseIf theLetter = "â" Then
            theNewLetter = "ă"
        ElseIf theLetter = "ā" Then
            theNewLetter = "ă"
        ElseIf theLetter = "A" Then
            theNewLetter = "Ă"

        ElseIf theLetter = "Ă" Then
            theNewLetter = "Ă"
        ElseIf theLetter = "À" Then
            theNewLetter = "Ă"
        ElseIf theLetter = "Ä" Then
            theNewLetter = "Ă"
        ElseIf theLetter = "Ă" Then
            theNewLetter = "Ă"
        ElseIf theLetter = "Á" Then
            theNewLetter = "Ă"
        ElseIf theLetter = "Â" Then
            theNewLetter = "Ă"
        ElseIf theLetter = "Ā" Then
            theNewLetter = "Ă"


        ElseIf theLetter = "e" Then
            theNewLetter = "ĕ"

        ElseIf theLetter = "ĕ" Then
            theNewLetter = "ĕ"
        ElseIf theLetter = "è" Then
            theNewLetter = "ĕ"
        ElseIf theLetter = "ë" Then
            theNewLetter = "ĕ"
        ElseIf theLetter = "ĕ" Then
            theNewLetter = "ĕ"
        ElseIf theLetter = "é" Then
            theNewLetter = "ĕ"
        ElseIf theLetter = "ê" Then
            theNewLetter = "ĕ"
        ElseIf theLetter = "ē" Then
            theNewLetter = "ĕ"
        ElseIf theLetter = "E" Then
            theNewLetter = "Ĕ"
        ElseIf theLetter = "Ĕ" Then
            theNewLetter = "Ĕ"
        ElseIf theLetter = "È" Then
            theNewLetter = "Ĕ"
        ElseIf theLetter = "Ë" Then
            theNewLetter = "Ĕ"
        ElseIf theLetter = "Ĕ" Then
            theNewLetter = "Ĕ"
        ElseIf theLetter = "É" Then
            theNewLetter = "Ĕ"
        ElseIf theLetter = "Ê" Then
            theNewLetter = "Ĕ"
        ElseIf theLetter = "Ē" Then
            theNewLetter = "Ĕ"

        ElseIf theLetter = "i" Then
            theNewLetter = "ĭ"
        ElseIf theLetter = "ĭ" Then
            theNewLetter = "ĭ"
        ElseIf theLetter = "ì" Then
            theNewLetter = "ĭ"
        ElseIf theLetter = "ï" Then
            theNewLetter = "ĭ"
        ElseIf theLetter = "ĭ" Then
            theNewLetter = "ĭ"
        ElseIf theLetter = "í" Then
            theNewLetter = "ĭ"
        ElseIf theLetter = "î" Then
            theNewLetter = "ĭ"
        ElseIf theLetter = "ī" Then
            theNewLetter = "ĭ"


        ElseIf theLetter = "I" Then
            theNewLetter = "Ĭ"
        ElseIf theLetter = "Ĭ" Then
            theNewLetter = "Ĭ"
        ElseIf theLetter = "Ì" Then
            theNewLetter = "Ĭ"
        ElseIf theLetter = "Ï" Then
            theNewLetter = "Ĭ"
        ElseIf theLetter = "Ĭ" Then
            theNewLetter = "Ĭ"
        ElseIf theLetter = "Í" Then
            theNewLetter = "Ĭ"
        ElseIf theLetter = "Î" Then
            theNewLetter = "Ĭ"
        ElseIf theLetter = "Ī" Then
            theNewLetter = "Ĭ"

        ElseIf theLetter = "o" Then
            theNewLetter = "ŏ"
        ElseIf theLetter = "ŏ" Then
            theNewLetter = "ŏ"
        ElseIf theLetter = "ò" Then
            theNewLetter = "ŏ"
        ElseIf theLetter = "ö" Then
            theNewLetter = "ŏ"
        ElseIf theLetter = "ŏ" Then
            theNewLetter = "ŏ"
        ElseIf theLetter = "ó" Then
            theNewLetter = "ŏ"
        ElseIf theLetter = "ô" Then
            theNewLetter = "ŏ"
        ElseIf theLetter = "ō" Then
            theNewLetter = "ŏ"
        ElseIf theLetter = "O" Then
            theNewLetter = "Ŏ"
        ElseIf theLetter = "Ŏ" Then
            theNewLetter = "Ŏ"
        ElseIf theLetter = "Ò" Then
            theNewLetter = "Ŏ"
        ElseIf theLetter = "Ö" Then
            theNewLetter = "Ŏ"
        ElseIf theLetter = "Ŏ" Then
            theNewLetter = "Ŏ"
        ElseIf theLetter = "Ó" Then
            theNewLetter = "Ŏ"
        ElseIf theLetter = "Ô" Then
            theNewLetter = "Ŏ"
        ElseIf theLetter = "Ō" Then
            theNewLetter = "Ŏ"

        ElseIf theLetter = "u" Then
            theNewLetter = "ŭ"
        ElseIf theLetter = "ŭ" Then
            theNewLetter = "ŭ"
        ElseIf theLetter = "ù" Then
            theNewLetter = "ŭ"
        ElseIf theLetter = "ü" Then
            theNewLetter = "ŭ"
        ElseIf theLetter = "ŭ" Then
            theNewLetter = "ŭ"
        ElseIf theLetter = "ú" Then
            theNewLetter = "ŭ"
        ElseIf theLetter = "û" Then
            theNewLetter = "ŭ"
        ElseIf theLetter = "ū" Then
            theNewLetter = "ŭ"

        ElseIf theLetter = "U" Then
            theNewLetter = "Ŭ"
        ElseIf theLetter = "Ŭ" Then
            theNewLetter = "Ŭ"
        ElseIf theLetter = "Ù" Then
            theNewLetter = "Ŭ"
        ElseIf theLetter = "Ü" Then
            theNewLetter = "Ŭ"
        ElseIf theLetter = "Ŭ" Then
            theNewLetter = "Ŭ"
        ElseIf theLetter = "Ú" Then
            theNewLetter = "Ŭ"
        ElseIf theLetter = "Û" Then
            theNewLetter = "Ŭ"
        ElseIf theLetter = "Ū" Then
            theNewLetter = "Ŭ"
        Else
            showEnglishSpecialCharactersShortcutsBox()
        End If


        ' Returns either the breve replacement or, once the help box has been dismissed, the
        ' original letter.
        Return theNewLetter
    End Function

    ''' <summary>
    ''' Shows a modal help box listing the Ctrl shortcut for each accent family, one row per
    ''' shortcut joined with vbCrLf. The Ctrl = row is the one whose breve forms this file produces,
    ''' and the caller resumes only after the user closes the box.
    ''' </summary>
    Sub showEnglishSpecialCharactersShortcutsBox()
        MsgBox("Language must be set to English (United States) to make this change.  Place the cursor immediately after the vowel you want to change. If the vowel form does not exist in English, no change can be made." + vbCrLf +
               "Type the vowel then Ctrl \   ---»   ÀÈÌÒÙàèìòù" + vbCrLf +
               "Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú" + vbCrLf +
               "Type the vowel then Ctrl ;   ---»  ÄËÏÖÜäëïöü" + vbCrLf +
               "Type the vowel then Ctrl '   ---»  ÂÊÎÔÛâêîôû" + vbCrLf +
               "Type the vowel then Ctrl -   ---»  ĀĒĪŌŪāēīōū" + vbCrLf +
               "Type the vowel then Ctrl =   ---»  ĂĔĬŎŬăĕĭŏŭ" + vbCrLf +
               "Ctrl + , then type C or c ---»  Çç" + vbCrLf)
    End Sub

#End Region


End Class
