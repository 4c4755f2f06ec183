' Converts one vowel character into its breve form in the same case, so a caller can swap the
' vowel before the cursor for its short-marked form. A plain vowel, one with a grave, acute,
' diaeresis, circumflex or macron, or one already carrying a breve all map to the breve letter,
' for example "é" becomes "ĕ" and "Ü" becomes "Ŭ". Any other input comes back unchanged. In that
' case a modal message box lists the Ctrl key shortcuts for the accented vowels before the value
' is returned.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Expects the single character just behind the cursor. A longer string, an empty string or a
    ''' consonant matches no branch and falls through to the help box.
    ''' </summary>
    Function changeItalianVowelToShort(ByVal selectedLetterBehindCursor As String) As String
        Dim theStrippedLetter As String
        ' Starting from the input means every unmatched case returns the caller's text untouched,
        ' for example "b" in gives "b" out, so the caller can replace the character without first
        ' checking whether a change was made.
        theStrippedLetter = selectedLetterBehindCursor

        ' Each vowel family lists its accented forms, so the outcome depends only on the base
        ' letter and case, never on the accent already present, for example "â", "ä" and "ā" all
        ' give "ă".
        Select Case selectedLetterBehindCursor
            Case "a"
                theStrippedLetter = "ă"
            Case "ă"
                theStrippedLetter = "ă"
            Case "à"
                theStrippedLetter = "ă"
            Case "ä"
                theStrippedLetter = "ă"
            Case "ă"
                theStrippedLetter = "ă"
            Case "á"
                theStrippedLetter = "ă"
            Case "â"
                theStrippedLetter = "ă"
            Case "ā"
                theStrippedLetter = "ă"

            ' Uppercase vowels have their own branches that yield uppercase breve letters, so the
            ' case of the typed letter carries through to the result.
            Case "A"
                theStrippedLetter = "Ă"
            Case "Ă"
                theStrippedLetter = "Ă"
            Case "À"
                theStrippedLetter = "Ă"
            Case "Ä"
                theStrippedLetter = "Ă"
            Case "Ă"
                theStrippedLetter = "Ă"
            Case "Á"
                theStrippedLetter = "Ă"
            Case "Â"
                theStrippedLetter = "Ă"
            Case "Ā"
                theStrippedLetter = "Ă"


            ' The e, i, o and u groups repeat the a pattern: the plain letter, the breve form
            ' itself, then grave, diaeresis, acute, circumflex and macron, in lowercase and then
            ' uppercase.
            Case "e"
                theStrippedLetter = "ĕ"
            Case "ĕ"
                theStrippedLetter = "ĕ"
            Case "è"
                theStrippedLetter = "ĕ"
            Case "ë"
                theStrippedLetter = "ĕ"
            Case "ĕ"
                theStrippedLetter = "ĕ"
            Case "é"
                theStrippedLetter = "ĕ"
            Case "ê"
                theStrippedLetter = "ĕ"
            Case "ē"
                theStrippedLetter = "ĕ"

            Case "E"
                theStrippedLetter = "Ĕ"
            Case "Ĕ"
                theStrippedLetter = "Ĕ"
            Case "È"
                theStrippedLetter = "Ĕ"
            Case "Ë"
                theStrippedLetter = "Ĕ"
            Case "Ĕ"
                theStrippedLetter = "Ĕ"
            Case "É"
                theStrippedLetter = "Ĕ"
            Case "Ê"
                theStrippedLetter = "Ĕ"
            Case "Ē"
                theStrippedLetter = "Ĕ"


            Case "i"
                theStrippedLetter = "ĭ"
            Case "ĭ"
                theStrippedLetter = "ĭ"
            Case "ì"
                theStrippedLetter = "ĭ"
            Case "ï"
                theStrippedLetter = "ĭ"
            Case "ĭ"
                theStrippedLetter = "ĭ"
            Case "í"
                theStrippedLetter = "ĭ"
            Case "î"
                theStrippedLetter = "ĭ"
            Case "ī"
                theStrippedLetter = "ĭ"


            Case "I"
                theStrippedLetter = "Ĭ"
            Case "Ĭ"
                theStrippedLetter = "Ĭ"
            Case "Ì"
                theStrippedLetter = "Ĭ"
            Case "Ï"
                theStrippedLetter = "Ĭ"
            Case "Ĭ"
                theStrippedLetter = "Ĭ"
            Case "Í"
                theStrippedLetter = "Ĭ"
            Case "Î"
                theStrippedLetter = "Ĭ"
            Case "Ī"
                theStrippedLetter = "Ĭ"


            Case "o"
                theStrippedLetter = "ŏ"
            Case "ŏ"
                theStrippedLetter = "ŏ"
            Case "ò"
                theStrippedLetter = "ŏ"
            Case "ö"
                theStrippedLetter = "ŏ"
            Case "ŏ"
                theStrippedLetter = "ŏ"
            Case "ó"
                theStrippedLetter = "ŏ"
            Case "ô"
                theStrippedLetter = "ŏ"
            Case "ō"
                theStrippedLetter = "ŏ"

            Case "O"
                theStrippedLetter = "Ŏ"
            Case "Ŏ"
                theStrippedLetter = "Ŏ"
            Case "Ò"
                theStrippedLetter = "Ŏ"
            Case "Ö"
                theStrippedLetter = "Ŏ"
            Case "Ŏ"
                theStrippedLetter = "Ŏ"
            Case "Ó"
                theStrippedLetter = "Ŏ"
            Case "Ô"
                theStrippedLetter = "Ŏ"
            Case "Ō"
                theStrippedLetter = "Ŏ"


            Case "u"
                theStrippedLetter = "ŭ"
            Case "ŭ"
                theStrippedLetter = "ŭ"
            Case "ù"
                theStrippedLetter = "ŭ"
            Case "ü"
                theStrippedLetter = "ŭ"
            Case "ŭ"
                theStrippedLetter = "ŭ"
            Case "ú"
                theStrippedLetter = "ŭ"
            Case "û"
                theStrippedLetter = "ŭ"
            Case "ū"
                theStrippedLetter = "ŭ"


            Case "U"
                theStrippedLetter = "Ŭ"
            Case "Ŭ"
                theStrippedLetter = "Ŭ"
            Case "Ù"
                theStrippedLetter = "Ŭ"
            Case "Ü"
                theStrippedLetter = "Ŭ"
            Case "Ŭ"
                theStrippedLetter = "Ŭ"
            Case "Ú"
                theStrippedLetter = "Ŭ"
            Case "Û"
                theStrippedLetter = "Ŭ"
            Case "Ū"
                theStrippedLetter = "Ŭ"


            ' This branch is the only path that opens the help box. Because MsgBox is modal, the
            ' function returns only after the user dismisses it.
            Case Else
                showItalianSpecialCharactersShortcutsBox()
        End Select
        ' Returns either the breve letter or, when no branch matched, the original input.
        Return theStrippedLetter
    End Function


    ''' <summary>
    ''' Shows the shortcut help when a requested vowel change cannot be made.
    ''' </summary>
    Sub showItalianSpecialCharactersShortcutsBox()

        ' Each line pairs a key chord with the vowel set it produces, in uppercase then lowercase,
        ' and the last line covers the cedilla for c. Changes to the shortcuts should be reflected
        ' in this text.
        MsgBox("Language must be set to Italian to make this change.  Place the cursor immediately after the vowel you want to change. If the vowel form does not exist in Italian, no change can be made." & vbCrLf &
"Ctrl \  then type the vowel   ---»   ÀÈÌÒÙàèìòù" & vbCrLf &
"Ctrl /' then type the vowel  ---»  ÁÉÍÓÚáéíóú" & vbCrLf &
"Ctrl ; then type the vowel   ---»  ÄËÏÖÜäëïöü" & vbCrLf &
"Ctrl ' then type the vowel   ---»  ÂÊÎÔÛâêîôû" & vbCrLf &
"Ctrl -  then type the vowel   ---»  ĀĒĪŌŪāēīōū" & vbCrLf &
"Ctrl =  then type the vowel   ---»  ĂĔĬŎŬăĕĭŏŭ" & vbCrLf &
"Type C or c then Ctrl , ---»  Çç" & vbCrLf)

    End Sub
End Class
