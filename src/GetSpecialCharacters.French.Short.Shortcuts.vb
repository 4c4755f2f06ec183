' Turns the single vowel just before the cursor into its breve form, or shows a help box of French
' shortcut keys when that is not possible. changeFrenchVowelToShort looks the letter up in one
' Select Case table and keeps its case. Lowercase a, e, i, o and u, in plain, grave, diaeresis,
' acute, circumflex, macron or breve form, become the lowercase breve vowel, and uppercase ones
' become the uppercase breve vowel. When no entry matches, it calls
' showFrenchSpecialCharactersShortcutsBox and then returns the input unchanged, so the caller
' always gets a string back to write in place.
Partial Public Class GetSpecialCharacters

#Region "FRENCH Vowel with breve short (Ă, ă)"

    ''' <summary>
    ''' The caller passes the character just before the cursor, and the function returns the
    ''' replacement text, which equals the input when nothing applies.
    ''' </summary>
    Public Function changeFrenchVowelToShort(ByVal selectedLetterBehindCursor As String) As String

        ' Because Result starts as the input, an unmatched value comes back as it was, so "b"
        ' returns "b".
        Dim Result = selectedLetterBehindCursor
        ' The match is on the whole string, so an empty string or a two-character selection such
        ' as "ae" matches no Case and falls to Case Else.
        Select Case selectedLetterBehindCursor
            ' Each vowel block maps the plain letter and its accented variants to one target. For
            ' example, "à" gives "ă", and an already-breve "ă" gives itself, so applying the
            ' shortcut twice leaves the letter unchanged.
            Case "a"
                Result = "ă"
            Case "ă"
                Result = "ă"
            Case "à"
                Result = "ă"
            Case "ä"
                Result = "ă"
            Case "ă"
                Result = "ă"
            Case "á"
                Result = "ă"
            Case "â"
                Result = "ă"
            Case "ā"
                Result = "ă"
            ' Uppercase inputs map to the uppercase breve letter, so "À" gives "Ă" and not "ă".
            Case "A"
                Result = "Ă"
            Case "Ă"
                Result = "Ă"
            Case "À"
                Result = "Ă"
            Case "Ä"
                Result = "Ă"
            Case "Ă"
                Result = "Ă"
            Case "Á"
                Result = "Ă"
            Case "Â"
                Result = "Ă"
            Case "Ā"
                Result = "Ă"


            ' The e block follows the same pattern: "é", "è", "ê", "ë" and "ē" all become "ĕ", and
            ' their capitals become "Ĕ".
            Case "e"
                Result = "ĕ"
            Case "ĕ"
                Result = "ĕ"
            Case "è"
                Result = "ĕ"
            Case "ë"
                Result = "ĕ"
            Case "ĕ"
                Result = "ĕ"
            Case "é"
                Result = "ĕ"
            Case "ê"
                Result = "ĕ"
            Case "ē"
                Result = "ĕ"
            Case "E"
                Result = "Ĕ"
            Case "Ĕ"
                Result = "Ĕ"
            Case "È"
                Result = "Ĕ"
            Case "Ë"
                Result = "Ĕ"
            Case "Ĕ"
                Result = "Ĕ"
            Case "É"
                Result = "Ĕ"
            Case "Ê"
                Result = "Ĕ"
            Case "Ē"
                Result = "Ĕ"

            Case "i"
                Result = "ĭ"
            Case "ĭ"
                Result = "ĭ"
            Case "ì"
                Result = "ĭ"
            Case "ï"
                Result = "ĭ"
            Case "ĭ"
                Result = "ĭ"
            Case "í"
                Result = "ĭ"
            Case "î"
                Result = "ĭ"
            Case "ī"
                Result = "ĭ"
            Case "I"
                Result = "Ĭ"
            Case "Ĭ"
                Result = "Ĭ"
            Case "Ì"
                Result = "Ĭ"
            Case "Ï"
                Result = "Ĭ"
            Case "Ĭ"
                Result = "Ĭ"
            Case "Í"
                Result = "Ĭ"
            Case "Î"
                Result = "Ĭ"
            Case "Ī"
                Result = "Ĭ"

            Case "o"
                Result = "ŏ"
            Case "ŏ"
                Result = "ŏ"
            Case "ò"
                Result = "ŏ"
            Case "ö"
                Result = "ŏ"
            Case "ŏ"
                Result = "ŏ"
            Case "ó"
                Result = "ŏ"
            Case "ô"
                Result = "ŏ"
            Case "ō"
                Result = "ŏ"
            Case "O"
                Result = "Ŏ"
            Case "Ŏ"
                Result = "Ŏ"
            Case "Ò"
                Result = "Ŏ"
            Case "Ö"
                Result = "Ŏ"
            Case "Ŏ"
                Result = "Ŏ"
            Case "Ó"
                Result = "Ŏ"
            Case "Ô"
                Result = "Ŏ"
            Case "Ō"
                Result = "Ŏ"

            ' Vowels outside a, e, i, o and u, such as "y", and every consonant have no entry, so
            ' they reach Case Else.
            Case "u"
                Result = "ŭ"
            Case "ŭ"
                Result = "ŭ"
            Case "ù"
                Result = "ŭ"
            Case "ü"
                Result = "ŭ"
            Case "ŭ"
                Result = "ŭ"
            Case "ú"
                Result = "ŭ"
            Case "û"
                Result = "ŭ"
            Case "ū"
                Result = "ŭ"
            Case "U"
                Result = "Ŭ"
            Case "Ŭ"
                Result = "Ŭ"
            Case "Ù"
                Result = "Ŭ"
            Case "Ü"
                Result = "Ŭ"
            Case "Ŭ"
                Result = "Ŭ"
            Case "Ú"
                Result = "Ŭ"
            Case "Û"
                Result = "Ŭ"
            Case "Ū"
                Result = "Ŭ"

            ' Showing the help box is only a side effect, because Result still holds the original
            ' letter for the caller to write back.
            Case Else
                showFrenchSpecialCharactersShortcutsBox()
        End Select
        Return Result

    End Function
#End Region


    ''' <summary>
    ''' MsgBox is modal, so changeFrenchVowelToShort waits here until the user closes the box and
    ''' only then runs Return Result. The text lists which Ctrl combination gives each accent
    ''' family, including Ctrl = for the breve vowels produced above.
    ''' </summary>
    Sub showFrenchSpecialCharactersShortcutsBox()
        MsgBox("Language must be set to French (France) to make this change.  Place the cursor immediately after the vowel you want to change. If the vowel form does not exist in French, no change can be made." & vbCrLf & _
               "See keyboard map for é, è, ç, à, °, ù, µ, £, §" & vbCrLf & _
               "Type the vowel, then Ctrl * ---»   ÀÈÌÒÙàèìòù" & vbCrLf & _
               "Type the vowel, then Ctrl ! ---»  ÁÉÍÓÚáéíóú" & vbCrLf & _
               "Type the vowel, then Ctrl m ---»  ÄËÏÖÜäëïöü" & vbCrLf & _
               "Type the vowel, then Ctrl ù ---»  ÂÊÎÔÛâêîôû" & vbCrLf & _
               "Type the vowel then Ctrl -   ---»  ĀĒĪŌŪāēīōū" & vbCrLf & _
               "Type the vowel then Ctrl =   ---»  ĂĔĬŎŬăĕĭŏŭ" & vbCrLf & _
               "Type (C or c) then Ctrl , for ---»  Ç or ç  |||  ALSO: See French keyboard map" & vbCrLf & _
               "Type (A or a) then click æ button for ---»  Æ or æ" & vbCrLf & _
               "Type (O or o) then click œ button for ---»  Œ or œ" & vbCrLf & _
               "Hold down CTRL ( for  «,   or  CTRL ) for »" & vbCrLf)
    End Sub
End Class
