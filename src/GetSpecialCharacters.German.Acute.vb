' Turns a vowel, with or without a diacritic, into the same vowel with an acute accent, as part of
' the German set of special-character conversions. The caller passes in the letter behind the
' cursor and puts the returned string in its place. Uppercase input gives an uppercase result, and
' lowercase gives lowercase. Any character without a mapping comes back unchanged, and the German
' shortcuts box is shown in that case.
Partial Public Class GetSpecialCharacters
    '*****SPECIAL CHARACTERS CONVERSION CODE*****
#Region "special characters"

#Region "German"

    ''' <summary>
    ''' Each Case matches the whole input string, so only a single vowel character converts. An
    ''' empty or multi-character string falls through to Case Else. For example, "ö" gives "ó", "Ü"
    ''' gives "Ú", and "b" gives "b" after the shortcuts box is shown.
    ''' </summary>
    Function changeGermanVowelToAcute(ByVal selectedLetterBehindCursor As String) As String 'NOTE:  ü OU  ä OU ï OU ö OU ë OU etc.

        Dim convertedVowel As String
        ' Because the result starts out as the input, any path that sets nothing still returns the
        ' caller's text untouched rather than Nothing.
        convertedVowel = selectedLetterBehindCursor 'set to original vowel in case it was already acute, OR to replace a consonant that was not included below.

        ' The first Case whose label equals the input wins, so a label that repeats an earlier one
        ' is never reached and does not change the result.
        Select Case selectedLetterBehindCursor

            ' Every lowercase variant of a (grave, umlaut, breve, circumflex, macron, or already
            ' acute) collapses to the same acute form. Applying the conversion twice therefore
            ' gives the same result as applying it once.
            Case "a"
                convertedVowel = "á"
            Case "á"
                convertedVowel = "á"
            Case "à"
                convertedVowel = "á"
            Case "ä"
                convertedVowel = "á"
            Case "ă"
                convertedVowel = "á"
            Case "á"
                convertedVowel = "á"
            Case "â"
                convertedVowel = "á"

            Case "ā"
                convertedVowel = "á"
            ' The uppercase variants map to the uppercase acute letter, so the case of the text
            ' around the cursor is kept.
            Case "A"
                convertedVowel = "Á"
            Case "Á"
                convertedVowel = "Á"
            Case "À"
                convertedVowel = "Á"
            Case "Ä"
                convertedVowel = "Á"
            Case "Ă"
                convertedVowel = "Á"
            Case "Á"
                convertedVowel = "Á"
            Case "Â"
                convertedVowel = "Á"

            Case "Ā"
                convertedVowel = "Á"

            ' The e, i, o and u groups below repeat the a pattern: lowercase first, then
            ' uppercase, each ending on its acute letter.
            Case "e"
                convertedVowel = "é"
            Case "é"
                convertedVowel = "é"
            Case "è"
                convertedVowel = "é"
            Case "ë"
                convertedVowel = "é"
            Case "ĕ"
                convertedVowel = "é"
            Case "é"
                convertedVowel = "é"
            Case "ê"
                convertedVowel = "é"

            Case "ē"
                convertedVowel = "é"
            Case "E"
                convertedVowel = "É"
            Case "É"
                convertedVowel = "É"
            Case "È"
                convertedVowel = "É"
            Case "Ë"
                convertedVowel = "É"
            Case "Ĕ"
                convertedVowel = "É"
            Case "É"
                convertedVowel = "É"
            Case "Ê"
                convertedVowel = "É"

            Case "Ē"
                convertedVowel = "É"

            Case "i"
                convertedVowel = "í"
            Case "í"
                convertedVowel = "í"
            Case "ì"
                convertedVowel = "í"
            Case "ï"
                convertedVowel = "í"
            Case "ĭ"
                convertedVowel = "í"
            Case "í"
                convertedVowel = "í"
            Case "î"
                convertedVowel = "í"

            Case "ī"
                convertedVowel = "í"
            Case "I"
                convertedVowel = "Í"
            Case "Í"
                convertedVowel = "Í"
            Case "Ì"
                convertedVowel = "Í"
            Case "Ï"
                convertedVowel = "Í"
            Case "Ĭ"
                convertedVowel = "Í"
            Case "Í"
                convertedVowel = "Í"
            Case "Î"
                convertedVowel = "Í"

            Case "Ī"
                convertedVowel = "Í"
            Case "o"
                convertedVowel = "ó"
            Case "ó"
                convertedVowel = "ó"
            Case "ò"
                convertedVowel = "ó"
            Case "ö"
                convertedVowel = "ó"
            Case "ŏ"
                convertedVowel = "ó"
            Case "ó"
                convertedVowel = "ó"
            Case "ô"
                convertedVowel = "ó"

            Case "ō"
                convertedVowel = "ó"
            Case "O"
                convertedVowel = "Ó"
            Case "Ó"
                convertedVowel = "Ó"
            Case "Ò"
                convertedVowel = "Ó"
            Case "Ö"
                convertedVowel = "Ó"
            Case "Ŏ"
                convertedVowel = "Ó"
            Case "Ó"
                convertedVowel = "Ó"
            Case "Ô"
                convertedVowel = "Ó"

            Case "Ō"
                convertedVowel = "Ó"

            Case "u"
                convertedVowel = "ú"
            Case "ú"
                convertedVowel = "ú"
            Case "ù"
                convertedVowel = "ú"
            Case "ü"
                convertedVowel = "ú"
            Case "ŭ"
                convertedVowel = "ú"
            Case "ú"
                convertedVowel = "ú"
            Case "û"
                convertedVowel = "ú"

            Case "ū"
                convertedVowel = "ú"
            Case "U"
                convertedVowel = "Ú"
            Case "Ú"
                convertedVowel = "Ú"
            Case "Ù"
                convertedVowel = "Ú"
            Case "Ü"
                convertedVowel = "Ú"
            Case "Ŭ"
                convertedVowel = "Ú"
            Case "Ú"
                convertedVowel = "Ú"
            Case "Û"
                convertedVowel = "Ú"

            Case "Ū"
                convertedVowel = "Ú"
            ' This branch is reached by consonants, digits, punctuation and vowels not listed
            ' above, such as y.
            Case Else

                ' The shortcuts box is shown as a side effect before returning, so each
                ' unconverted keystroke brings it up again.
                showGermanSpecialCharactersShortcutsBox()
                Return convertedVowel

        End Select

        ' This is reached only after a matching Case has set the acute form.
        Return convertedVowel

    End Function

#End Region


#End Region


End Class
