' Converts the vowel just before the cursor into its breve form, and shows a help box listing the
' vowel shortcuts for anything it cannot convert. changePortugueseVowelToShort takes a single
' letter and matches it against the plain, grave, diaeresis, acute, circumflex, macron and breve
' forms of a, e, i, o and u. It returns the breve vowel in the same case. On no match it calls
' showPortugueseSpecialCharactersShortcutsBox and returns its input unchanged, so the caller can
' always write the returned value in place of the letter.
Partial Public Class GetSpecialCharacters


    ''' <summary>
    ''' Expects exactly one character, the one behind the cursor. A longer string or an empty string
    ''' matches no case and falls through to Case Else.
    ''' </summary>
    Public Function changePortugueseVowelToShort(selectedLetterBehindCursor As String) As String

        ' Seeding the result with the input means an unmatched letter comes back exactly as it was
        ' passed in.
        Dim outLetter As String = selectedLetterBehindCursor

        ' Each vowel block lists the plain letter, its accented forms and the breve itself. An
        ' already-short vowel therefore maps to itself, and calling again on the result leaves it
        ' unchanged.
        Select Case selectedLetterBehindCursor
            ' Any form of a gives the breve, for example "á" or "ä" both give "ă". The original
            ' accent is replaced, not combined with the breve.
            Case Is = "a"
                outLetter = "ă"
            Case Is = "ă"
                outLetter = "ă"
            Case Is = "à"
                outLetter = "ă"
            Case Is = "ä"
                outLetter = "ă"
            Case Is = "ă"
                outLetter = "ă"
            Case Is = "á"
                outLetter = "ă"
            Case Is = "â"
                outLetter = "ă"
            Case Is = "ā"
                outLetter = "ă"
            ' Upper-case inputs map to upper-case breves, so case is kept: "Â" gives "Ă" while "â"
            ' gives "ă".
            Case Is = "A"
                outLetter = "Ă"
            Case Is = "Ă"
                outLetter = "Ă"
            Case Is = "À"
                outLetter = "Ă"
            Case Is = "Ä"
                outLetter = "Ă"
            Case Is = "Ă"
                outLetter = "Ă"
            Case Is = "Á"
                outLetter = "Ă"
            Case Is = "Â"
                outLetter = "Ă"
            Case Is = "Ā"
                outLetter = "Ă"

            ' The e block follows the same pattern: "ê" gives "ĕ" and "Ē" gives "Ĕ".
            Case Is = "e"
                outLetter = "ĕ"
            Case Is = "ĕ"
                outLetter = "ĕ"
            Case Is = "è"
                outLetter = "ĕ"
            Case Is = "ë"
                outLetter = "ĕ"
            Case Is = "ĕ"
                outLetter = "ĕ"
            Case Is = "é"
                outLetter = "ĕ"
            Case Is = "ê"
                outLetter = "ĕ"
            Case Is = "ē"
                outLetter = "ĕ"
            Case Is = "E"
                outLetter = "Ĕ"
            Case Is = "Ĕ"
                outLetter = "Ĕ"
            Case Is = "È"
                outLetter = "Ĕ"
            Case Is = "Ë"
                outLetter = "Ĕ"
            Case Is = "Ĕ"
                outLetter = "Ĕ"
            Case Is = "É"
                outLetter = "Ĕ"
            Case Is = "Ê"
                outLetter = "Ĕ"
            Case Is = "Ē"
                outLetter = "Ĕ"

            ' The i block follows the same pattern: "î" and "ī" give "ĭ", and "Í" gives "Ĭ".
            Case Is = "i"
                outLetter = "ĭ"
            Case Is = "ĭ"
                outLetter = "ĭ"
            Case Is = "ì"
                outLetter = "ĭ"
            Case Is = "ï"
                outLetter = "ĭ"
            Case Is = "ĭ"
                outLetter = "ĭ"
            Case Is = "í"
                outLetter = "ĭ"
            Case Is = "î"
                outLetter = "ĭ"
            Case Is = "ī"
                outLetter = "ĭ"
            Case Is = "I"
                outLetter = "Ĭ"
            Case Is = "Ĭ"
                outLetter = "Ĭ"
            Case Is = "Ì"
                outLetter = "Ĭ"
            Case Is = "Ï"
                outLetter = "Ĭ"
            Case Is = "Ĭ"
                outLetter = "Ĭ"
            Case Is = "Í"
                outLetter = "Ĭ"
            Case Is = "Î"
                outLetter = "Ĭ"
            Case Is = "Ī"
                outLetter = "Ĭ"

            ' The o block follows the same pattern: "ô" gives "ŏ" and "Ö" gives "Ŏ".
            Case Is = "o"
                outLetter = "ŏ"
            Case Is = "ŏ"
                outLetter = "ŏ"
            Case Is = "ò"
                outLetter = "ŏ"
            Case Is = "ö"
                outLetter = "ŏ"
            Case Is = "ŏ"
                outLetter = "ŏ"
            Case Is = "ó"
                outLetter = "ŏ"
            Case Is = "ô"
                outLetter = "ŏ"
            Case Is = "ō"
                outLetter = "ŏ"
            Case Is = "O"
                outLetter = "Ŏ"
            Case Is = "Ŏ"
                outLetter = "Ŏ"
            Case Is = "Ò"
                outLetter = "Ŏ"
            Case Is = "Ö"
                outLetter = "Ŏ"
            Case Is = "Ŏ"
                outLetter = "Ŏ"
            Case Is = "Ó"
                outLetter = "Ŏ"
            Case Is = "Ô"
                outLetter = "Ŏ"
            Case Is = "Ō"
                outLetter = "Ŏ"

            ' The u block follows the same pattern: "ü" gives "ŭ" and "Ú" gives "Ŭ".
            Case Is = "u"
                outLetter = "ŭ"
            Case Is = "ŭ"
                outLetter = "ŭ"
            Case Is = "ù"
                outLetter = "ŭ"
            Case Is = "ü"
                outLetter = "ŭ"
            Case Is = "ŭ"
                outLetter = "ŭ"
            Case Is = "ú"
                outLetter = "ŭ"
            Case Is = "û"
                outLetter = "ŭ"
            Case Is = "ū"
                outLetter = "ŭ"
            Case Is = "U"
                outLetter = "Ŭ"
            Case Is = "Ŭ"
                outLetter = "Ŭ"
            Case Is = "Ù"
                outLetter = "Ŭ"
            Case Is = "Ü"
                outLetter = "Ŭ"
            Case Is = "Ŭ"
                outLetter = "Ŭ"
            Case Is = "Ú"
                outLetter = "Ŭ"
            Case Is = "Û"
                outLetter = "Ŭ"
            Case Is = "Ū"
                outLetter = "Ŭ"

            ' Consonants, y, ç, digits and anything else land here. The help box appears, and
            ' because MsgBox is modal the function returns only after it is closed. It then
            ' returns the input unchanged, so "b" returns "b".
            Case Else
                showPortugueseSpecialCharactersShortcutsBox()
        End Select

        ' The result is always a single replacement string, either the breve vowel or the original
        ' input.
        Return outLetter

    End Function

    ''' <summary>
    ''' Only displays text and changes no state, so it can also be called on its own as a help
    ''' command.
    ''' </summary>
    Public Sub showPortugueseSpecialCharactersShortcutsBox()
        ' Each row pairs a Ctrl shortcut with the vowel forms it produces. The Ctrl = row lists
        ' the breve set that changePortugueseVowelToShort returns.
        MsgBox("Language must be set to Portuguese to make this change.  Place the cursor immediately after the vowel you want to change. If the vowel form does not exist in Portuguese, no change can be made." &
                 vbCrLf &
               "Type the vowel Ctrl \ ---»  àèìòù" & vbCrLf &
               "Type the vowel Ctrl / ---»  áéíóú" & vbCrLf &
               "Type the vowel Ctrl ; ---»  äëïöü" & vbCrLf &
               "Type the vowel Ctrl ' ---»  âêîôû" & vbCrLf &
               "Type the vowel then Ctrl -   ---»  ĀĒĪŌŪāēīōū" & vbCrLf &
               "Type the vowel then Ctrl =   ---»  ĂĔĬŎŬăĕĭŏŭ" & vbCrLf &
               "Type the C or c then Ctrl , ---»  Çç" & vbCrLf)
    End Sub


End Class
