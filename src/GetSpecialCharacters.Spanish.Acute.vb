' Maps a vowel to the same vowel with an acute accent, keeping its upper or lower case. The vowel
' may be plain or carry another mark (grave, diaeresis, breve, circumflex or macron). Its one
' function takes a text value and returns the replacement. Any value the table does not cover
' comes back unchanged after the Spanish shortcuts box has been shown.
Partial Public Class GetSpecialCharacters

#Region "Definitions of functions"
#Region "Spanish functions"
    ''' <summary>
    ''' Compares the whole string against fixed single-character cases, so only an exact
    ''' one-character match is converted; for example "ö" yields "ó" and "Ü" yields "Ú".
    ''' </summary>
    Function changeSpanishVowelToAcute(ByVal selectedLetterBehindCursor As String) As String

        ' Starting from the input means every unmatched value, including an empty or
        ' multi-character string, is returned exactly as it was passed in.
        Dim replaceCharacter As String = selectedLetterBehindCursor
        Select Case selectedLetterBehindCursor
            ' Each vowel group lists the plain letter, its acute form and its other marked forms;
            ' mapping the acute form to itself keeps repeated use stable, so "á" stays "á" however
            ' often it is converted.
            Case "a"
                replaceCharacter = "á"
            Case "á"
                replaceCharacter = "á"
            Case "à"
                replaceCharacter = "á"
            Case "ä"
                replaceCharacter = "á"
            Case "ă"
                replaceCharacter = "á"
            Case "á"
                replaceCharacter = "á"
            Case "â"
                replaceCharacter = "á"
            Case "ā"
                replaceCharacter = "á"

            ' Capitals have their own cases, so the result keeps the input's letter case: "A"
            ' gives "Á", and "À" gives "Á", never a lowercase result.
            Case "A"
                replaceCharacter = "Á"
            Case "Á"
                replaceCharacter = "Á"
            Case "À"
                replaceCharacter = "Á"
            Case "Ä"
                replaceCharacter = "Á"
            Case "Ă"
                replaceCharacter = "Á"
            Case "Á"
                replaceCharacter = "Á"
            Case "Â"
                replaceCharacter = "Á"
            Case "Ā"
                replaceCharacter = "Á"

            Case "e"
                replaceCharacter = "é"
            Case "é"
                replaceCharacter = "é"
            Case "è"
                replaceCharacter = "é"
            Case "ë"
                replaceCharacter = "é"
            Case "ĕ"
                replaceCharacter = "é"
            Case "é"
                replaceCharacter = "é"
            Case "ê"
                replaceCharacter = "é"
            Case "ē"
                replaceCharacter = "é"

            Case "E"
                replaceCharacter = "É"
            Case "É"
                replaceCharacter = "É"
            Case "È"
                replaceCharacter = "É"
            Case "Ë"
                replaceCharacter = "É"
            Case "Ĕ"
                replaceCharacter = "É"
            Case "É"
                replaceCharacter = "É"
            Case "Ê"
                replaceCharacter = "É"
            Case "Ē"
                replaceCharacter = "É"

            Case "i"
                replaceCharacter = "í"
            Case "í"
                replaceCharacter = "í"
            Case "ì"
                replaceCharacter = "í"
            Case "ï"
                replaceCharacter = "í"
            Case "ĭ"
                replaceCharacter = "í"
            Case "í"
                replaceCharacter = "í"
            Case "î"
                replaceCharacter = "í"
            Case "ī"
                replaceCharacter = "í"

            Case "I"
                replaceCharacter = "Í"
            Case "Í"
                replaceCharacter = "Í"
            Case "Ì"
                replaceCharacter = "Í"
            Case "Ï"
                replaceCharacter = "Í"
            Case "Ĭ"
                replaceCharacter = "Í"
            Case "Í"
                replaceCharacter = "Í"
            Case "Î"
                replaceCharacter = "Í"
            Case "Ī"
                replaceCharacter = "Í"

            Case "o"
                replaceCharacter = "ó"
            Case "ó"
                replaceCharacter = "ó"
            Case "ò"
                replaceCharacter = "ó"
            Case "ö"
                replaceCharacter = "ó"
            Case "ŏ"
                replaceCharacter = "ó"
            Case "ó"
                replaceCharacter = "ó"
            Case "ô"
                replaceCharacter = "ó"
            Case "ō"
                replaceCharacter = "ó"

            Case "O"
                replaceCharacter = "Ó"
            Case "Ó"
                replaceCharacter = "Ó"
            Case "Ò"
                replaceCharacter = "Ó"
            Case "Ö"
                replaceCharacter = "Ó"
            Case "Ŏ"
                replaceCharacter = "Ó"
            Case "Ó"
                replaceCharacter = "Ó"
            Case "Ô"
                replaceCharacter = "Ó"
            Case "Ō"
                replaceCharacter = "Ó"

            ' The diaeresis form is also turned into the acute one here, so "ü" becomes "ú" just
            ' like the grave "ù" or the macron "ū".
            Case "u"
                replaceCharacter = "ú"
            Case "ú"
                replaceCharacter = "ú"
            Case "ù"
                replaceCharacter = "ú"
            Case "ü"
                replaceCharacter = "ú"
            Case "ŭ"
                replaceCharacter = "ú"
            Case "ú"
                replaceCharacter = "ú"
            Case "û"
                replaceCharacter = "ú"
            Case "ū"
                replaceCharacter = "ú"

            Case "U"
                replaceCharacter = "Ú"
            Case "Ú"
                replaceCharacter = "Ú"
            Case "Ù"
                replaceCharacter = "Ú"
            Case "Ü"
                replaceCharacter = "Ú"
            Case "Ŭ"
                replaceCharacter = "Ú"
            Case "Ú"
                replaceCharacter = "Ú"
            Case "Û"
                replaceCharacter = "Ú"
            Case "Ū"
                replaceCharacter = "Ú"

            ' Anything that is not a listed vowel, such as "n", "y" or an empty string, leaves the
            ' result unchanged and opens the Spanish shortcuts box as a side effect before the
            ' function returns.
            Case Else
                showSpanishSpecialCharactersShortcutsBox()

        End Select

        ' The caller gets either the acute vowel or its own input back; a result equal to the
        ' input means nothing was converted, unless the input was already an acute vowel.
        Return replaceCharacter
    End Function

#End Region


#End Region


End Class
