' Turns the vowel just before the cursor into its long (macron) form, or shows a help box listing
' the Spanish accent shortcuts when the character can't be converted. changeSpanishVowelToLong
' maps a one-character string through a fixed case table. It calls
' showSpanishSpecialCharactersShortcutsBox only from its fallback branch, so the box appears only
' for characters outside the table. The class keeps no state here, and both members work only on
' their argument or on fixed text.
Partial Public Class GetSpecialCharacters

    'Spanish Vowels to long
    Public Function changeSpanishVowelToLong(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input means that if no branch assigns a new value, the caller gets
        ' back the original character.
        Dim selected_Letter As String = selectedLetterBehindCursor
        ' Each vowel collapses to the macron form of the same base letter, whether it is plain,
        ' grave, diaeresis, breve, acute, circumflex or already macron; for example "é" returns
        ' "ē" and "Ô" returns "Ō". An already long vowel maps to itself, so calling this again on
        ' the result changes nothing.
        Select Case selectedLetterBehindCursor
            Case "a"
                selected_Letter = "ā"
            Case "ā"
                selected_Letter = "ā"
            Case "à"
                selected_Letter = "ā"
            Case "ä"
                selected_Letter = "ā"
            Case "ă"
                selected_Letter = "ā"
            Case "á"
                selected_Letter = "ā"
            Case "â"
                selected_Letter = "ā"
            Case "ā"
                selected_Letter = "ā"

            ' Capitals have their own branches and map to capital macron letters, so "À" returns
            ' "Ā" rather than "ā"; the letter's case is kept in every branch.
            Case "A"
                selected_Letter = "Ā"
            Case "Ā"
                selected_Letter = "Ā"
            Case "À"
                selected_Letter = "Ā"
            Case "Ä"
                selected_Letter = "Ā"
            Case "Ă"
                selected_Letter = "Ā"
            Case "Á"
                selected_Letter = "Ā"
            Case "Â"
                selected_Letter = "Ā"
            Case "Ā"
                selected_Letter = "Ā"

            ' The e, i, o and u groups follow the same pattern as the a groups, with eight cases
            ' per letter in each case form.
            Case "e"
                selected_Letter = "ē"
            Case "ē"
                selected_Letter = "ē"
            Case "è"
                selected_Letter = "ē"
            Case "ë"
                selected_Letter = "ē"
            Case "ĕ"
                selected_Letter = "ē"
            Case "é"
                selected_Letter = "ē"
            Case "ê"
                selected_Letter = "ē"
            Case "ē"
                selected_Letter = "ē"

            Case "E"
                selected_Letter = "Ē"
            Case "Ē"
                selected_Letter = "Ē"
            Case "È"
                selected_Letter = "Ē"
            Case "Ë"
                selected_Letter = "Ē"
            Case "Ĕ"
                selected_Letter = "Ē"
            Case "É"
                selected_Letter = "Ē"
            Case "Ê"
                selected_Letter = "Ē"
            Case "Ē"
                selected_Letter = "Ē"

            Case "i"
                selected_Letter = "ī"
            Case "ī"
                selected_Letter = "ī"
            Case "ì"
                selected_Letter = "ī"
            Case "ï"
                selected_Letter = "ī"
            Case "ĭ"
                selected_Letter = "ī"
            Case "í"
                selected_Letter = "ī"
            Case "î"
                selected_Letter = "ī"
            Case "ī"
                selected_Letter = "ī"

            Case "I"
                selected_Letter = "Ī"
            Case "Ī"
                selected_Letter = "Ī"
            Case "Ì"
                selected_Letter = "Ī"
            Case "Ï"
                selected_Letter = "Ī"
            Case "Ĭ"
                selected_Letter = "Ī"
            Case "Í"
                selected_Letter = "Ī"
            Case "Î"
                selected_Letter = "Ī"
            Case "Ī"
                selected_Letter = "Ī"

            Case "o"
                selected_Letter = "ō"
            Case "ō"
                selected_Letter = "ō"
            Case "ò"
                selected_Letter = "ō"
            Case "ö"
                selected_Letter = "ō"
            Case "ŏ"
                selected_Letter = "ō"
            Case "ó"
                selected_Letter = "ō"
            Case "ô"
                selected_Letter = "ō"
            Case "ō"
                selected_Letter = "ō"

            Case "O"
                selected_Letter = "Ō"
            Case "Ō"
                selected_Letter = "Ō"
            Case "Ò"
                selected_Letter = "Ō"
            Case "Ö"
                selected_Letter = "Ō"
            Case "Ŏ"
                selected_Letter = "Ō"
            Case "Ó"
                selected_Letter = "Ō"
            Case "Ô"
                selected_Letter = "Ō"
            Case "Ō"
                selected_Letter = "Ō"

            Case "u"
                selected_Letter = "ū"
            Case "ū"
                selected_Letter = "ū"
            Case "ù"
                selected_Letter = "ū"
            Case "ü"
                selected_Letter = "ū"
            Case "ŭ"
                selected_Letter = "ū"
            Case "ú"
                selected_Letter = "ū"
            Case "û"
                selected_Letter = "ū"
            Case "ū"
                selected_Letter = "ū"

            Case "U"
                selected_Letter = "Ū"
            Case "Ū"
                selected_Letter = "Ū"
            Case "Ù"
                selected_Letter = "Ū"
            Case "Ü"
                selected_Letter = "Ū"
            Case "Ŭ"
                selected_Letter = "Ū"
            Case "Ú"
                selected_Letter = "Ū"
            Case "Û"
                selected_Letter = "Ū"
            Case "Ū"
                selected_Letter = "Ū"

            ' Anything not in the table falls here, such as a consonant, a digit, a string of more
            ' than one character or an empty string. For "n", the help box is shown and "n" comes
            ' back unchanged.
            Case Else
                showSpanishSpecialCharactersShortcutsBox()

        End Select

        Return selected_Letter

    End Function

    ''' <summary>
    ''' Shows a modal message box, so the calling function waits until the user dismisses it before
    ''' returning its unchanged letter. It takes no input and always shows the same text.
    ''' </summary>
    Sub showSpanishSpecialCharactersShortcutsBox()

        ' The text is joined with vbCrLf so each shortcut sits on its own line. Ctrl plus a symbol
        ' key after a vowel picks grave, acute, diaeresis, circumflex, macron or breve, and
        ' separate buttons insert ñ, ¿ and ¡. Only the Ctrl - row lists the macron letters that
        ' changeSpanishVowelToLong produces.
        MsgBox("Language must be set to Spanish (Spain, International Sort) to make this change.  Place the cursor immediately after the vowel you want to change. If the vowel form does not exist in Spanish, no change can be made." & vbCrLf &
"Type the vowel, then Ctrl \  ---»   ÀÈÌÒÙàèìòù" & vbCrLf &
"Type the vowel, then Ctrl /  ---»  ÁÉÍÓÚáéíóú" & vbCrLf &
"Type the vowel, then Ctrl ;  ---»  ÄËÏÖÜäëïöü" & vbCrLf &
"Type the vowel, then Ctrl '  ---»  ÂÊÎÔÛâêîôû" & vbCrLf &
"Type the vowel, then Ctrl -  ---»  ĀĒĪŌŪāēīōū" & vbCrLf &
"Type the vowel, then Ctrl =  ---»  ĂĔĬŎŬăĕĭŏŭ" & vbCrLf &
"Type (N or n) then click the ñ button for ---»  Ñ or ñ" & vbCrLf &
"Click the ¿ and ¡ buttons for ¿ and ¡  |||  ALSO: See Spanish keyboard map" & vbCrLf &
"Hold down CTRL ( for  «,   or  CTRL ) for »" & vbCrLf)

    End Sub

End Class
