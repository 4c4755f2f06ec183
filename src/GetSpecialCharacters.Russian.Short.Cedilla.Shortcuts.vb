' Converts the single character just behind the cursor into its breve or cedilla form for
' Russian-mode text entry. Each conversion function takes that character as a string and matches
' it with a Select Case against a fixed list of source forms. When a form matches, the function
' returns its replacement. When nothing matches, the function first opens the shared help box,
' which lists the keyboard shortcuts, and then returns the input unchanged, so the return value
' alone cannot show whether a change was made. No state is kept between calls.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Every plain, grave, acute, diaeresis, circumflex or macron form of a, e, i, o and u, in
    ''' either case, maps to the breve letter of the same case; for example "ö" returns "ŏ" and "Ê"
    ''' returns "Ĕ".
    ''' </summary>
    Function changeRussianVowelToShort(selectedLetterBehindCursor As String) As String

        ' Seeding the result with the input means any path that does not reassign it still returns
        ' the original character.
        Dim tempString As String = selectedLetterBehindCursor
        Select Case selectedLetterBehindCursor

            ' Already-breved letters map to themselves, so applying the shortcut twice leaves "ă"
            ' as "ă" instead of opening the help box.
            Case "a"
                tempString = "ă"
            Case "ă"
                tempString = "ă"
            ' Cyrillic lookalike letters such as а, е, ё and о are also accepted, and the result
            ' is always the Latin breve letter, so Cyrillic input comes back as a Latin character.
            Case "а"
                tempString = "ă"
            Case "à"
                tempString = "ă"
            Case "ä"
                tempString = "ă"
            Case "ă"
                tempString = "ă"
            Case "á"
                tempString = "ă"
            Case "â"
                tempString = "ă"
            Case "ā"
                tempString = "ă"

            Case "A"
                tempString = "Ă"
            Case "Ă"
                tempString = "Ă"
            Case "А"
                tempString = "Ă"
            Case "À"
                tempString = "Ă"
            Case "Ä"
                tempString = "Ă"
            Case "Ă"
                tempString = "Ă"
            Case "Á"
                tempString = "Ă"
            Case "Â"
                tempString = "Ă"
            Case "Ā"
                tempString = "Ă"

            Case "e"
                tempString = "ĕ"
            Case "ĕ"
                tempString = "ĕ"
            Case "е"
                tempString = "ĕ"
            Case "ё"
                tempString = "ĕ"
            Case "è"
                tempString = "ĕ"
            Case "ë"
                tempString = "ĕ"
            Case "ĕ"
                tempString = "ĕ"
            Case "é"
                tempString = "ĕ"
            Case "ê"
                tempString = "ĕ"
            Case "ē"
                tempString = "ĕ"

            Case "E"
                tempString = "Ĕ"
            Case "Ĕ"
                tempString = "Ĕ"
            Case "Е"
                tempString = "Ĕ"
            Case "Ё"
                tempString = "Ĕ"
            Case "È"
                tempString = "Ĕ"
            Case "Ë"
                tempString = "Ĕ"
            Case "Ĕ"
                tempString = "Ĕ"
            Case "É"
                tempString = "Ĕ"
            Case "Ê"
                tempString = "Ĕ"
            Case "Ē"
                tempString = "Ĕ"

            ' The i and u groups list no Cyrillic forms, so a Cyrillic letter resembling these
            ' vowels reaches Case Else and is left as typed.
            Case "i"
                tempString = "ĭ"
            Case "ĭ"
                tempString = "ĭ"
            Case "ì"
                tempString = "ĭ"
            Case "ï"
                tempString = "ĭ"
            Case "ĭ"
                tempString = "ĭ"
            Case "í"
                tempString = "ĭ"
            Case "î"
                tempString = "ĭ"
            Case "ī"
                tempString = "ĭ"

            Case "I"
                tempString = "Ĭ"
            Case "Ĭ"
                tempString = "Ĭ"
            Case "Ì"
                tempString = "Ĭ"
            Case "Ï"
                tempString = "Ĭ"
            Case "Ĭ"
                tempString = "Ĭ"
            Case "Í"
                tempString = "Ĭ"
            Case "Î"
                tempString = "Ĭ"
            Case "Ī"
                tempString = "Ĭ"

            Case "o"
                tempString = "ŏ"
            Case "ŏ"
                tempString = "ŏ"
            Case "ò"
                tempString = "ŏ"
            Case "о"
                tempString = "ŏ"
            Case "ö"
                tempString = "ŏ"
            Case "ŏ"
                tempString = "ŏ"
            Case "ó"
                tempString = "ŏ"
            Case "ô"
                tempString = "ŏ"
            Case "ō"
                tempString = "ŏ"

            Case "O"
                tempString = "Ŏ"
            Case "Ŏ"
                tempString = "Ŏ"
            Case "О"
                tempString = "Ŏ"
            Case "Ò"
                tempString = "Ŏ"
            Case "Ö"
                tempString = "Ŏ"
            Case "Ŏ"
                tempString = "Ŏ"
            Case "Ó"
                tempString = "Ŏ"
            Case "Ô"
                tempString = "Ŏ"
            Case "Ō"
                tempString = "Ŏ"

            Case "u"
                tempString = "ŭ"
            Case "ŭ"
                tempString = "ŭ"
            Case "ù"
                tempString = "ŭ"
            Case "ü"
                tempString = "ŭ"
            Case "ŭ"
                tempString = "ŭ"
            Case "ú"
                tempString = "ŭ"
            Case "û"
                tempString = "ŭ"
            Case "ū"
                tempString = "ŭ"

            Case "U"
                tempString = "Ŭ"
            Case "Ŭ"
                tempString = "Ŭ"
            Case "Ù"
                tempString = "Ŭ"
            Case "Ü"
                tempString = "Ŭ"
            Case "Ŭ"
                tempString = "Ŭ"
            Case "Ú"
                tempString = "Ŭ"
            Case "Û"
                tempString = "Ŭ"
            Case "Ū"
                tempString = "Ŭ"

            ' Anything unmatched, including consonants, digits, multi-character strings and an
            ' empty string, opens the modal help box and then falls through with tempString still
            ' holding the input.
            Case Else
                showRussianSpecialCharactersShortcutsBox()
        End Select

        ' Because MsgBox blocks, this line runs only after the user dismisses any help box that
        ' was shown.
        Return tempString

    End Function

    ''' <summary>
    ''' Follows the same pattern for the cedilla: only c and C, plus their cedilla forms, are
    ''' mapped, so "C" returns "Ç" and "ç" returns itself.
    ''' </summary>
    Function changeRussianLetterToCedilla(selectedLetterBehindCursor As String) As String
        Dim tempString As String = selectedLetterBehindCursor
        Select Case selectedLetterBehindCursor
            Case "c"
                tempString = "ç"
            Case "ç"
                tempString = "ç"
            Case "C"
                tempString = "Ç"
            Case "Ç"
                tempString = "Ç"
            ' Every other character, vowels included, shows the same help box and comes back
            ' unchanged.
            Case Else
                showRussianSpecialCharactersShortcutsBox()
        End Select

        Return tempString

    End Function

    ''' <summary>
    ''' Blocks with an OK-only modal dialog naming the required language setting and the Ctrl key
    ''' combination for each accent family; it returns nothing and changes no text.
    ''' </summary>
    Sub showRussianSpecialCharactersShortcutsBox()
        MsgBox("Language must be set to Russian to make this change.  Place the cursor immediately after the vowel you want to change. If the vowel form does not exist in Russian, no change can be made." & vbCrLf & _
               "Type the vowel then Ctrl \  ---»   àèìòù" & vbCrLf & _
               "Type the vowel then Ctrl /  ---»  áéíóú" & vbCrLf & _
               "Type the vowel then Ctrl ; ---»  äëïöü" & vbCrLf & _
               "Type the vowel then Ctrl '  ---»  âêîôû" & vbCrLf & _
               "Type the vowel then Ctrl -   ---»  āēīōū" & vbCrLf & _
               "Type the vowel then Ctrl =   ---»  ăĕĭŏŭ" & vbCrLf, MsgBoxStyle.OkOnly)
    End Sub


End Class
