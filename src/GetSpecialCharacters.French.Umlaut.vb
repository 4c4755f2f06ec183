' Converts one vowel into the same vowel with a diaeresis (ä, ë, ï, ö, ü) while keeping its case.
' Plain vowels, vowels carrying a grave, breve, acute, circumflex or macron accent, and vowels
' that already have a diaeresis all map to the diaeresis form. Any other input comes back
' unchanged and opens the French shortcuts box instead.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' The input is compared as a whole string against single-character labels, so only a
    ''' one-character vowel is converted. For example, "é" gives "ë" and "Â" gives "Ä", while "y" or
    ''' a two-character string matches no label and is returned as given.
    ''' </summary>
    Public Function changeFrenchVowelToUmlaut(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input means that input matching no label is returned exactly as it was
        ' passed in.
        Dim vowel As String = selectedLetterBehindCursor

        Select Case selectedLetterBehindCursor

            ' Each group lists the plain letter, then the diaeresis form itself, so that
            ' converting an already converted letter gives the same letter again, followed by the
            ' grave, breve, acute, circumflex and macron forms.
            Case "a"
                vowel = "ä"
            Case "ä"
                vowel = "ä"
            Case "à"
                vowel = "ä"
            Case "ä"
                vowel = "ä"
            Case "ă"
                vowel = "ä"
            Case "á"
                vowel = "ä"
            Case "â"
                vowel = "ä"
            Case "ā"
                vowel = "ä"

            ' The uppercase groups mirror the lowercase ones, so the case of the letter is never
            ' changed by the conversion.
            Case "A"
                vowel = "Ä"
            Case "Ä"
                vowel = "Ä"
            Case "À"
                vowel = "Ä"
            Case "Ä"
                vowel = "Ä"
            Case "Ă"
                vowel = "Ä"
            Case "Á"
                vowel = "Ä"
            Case "Â"
                vowel = "Ä"
            Case "Ā"
                vowel = "Ä"

            Case "e"
                vowel = "ë"
            Case "ë"
                vowel = "ë"
            Case "è"
                vowel = "ë"
            Case "ë"
                vowel = "ë"
            Case "ĕ"
                vowel = "ë"
            Case "é"
                vowel = "ë"
            Case "ê"
                vowel = "ë"
            Case "ē"
                vowel = "ë"

            Case "E"
                vowel = "Ë"
            Case "Ë"
                vowel = "Ë"
            Case "È"
                vowel = "Ë"
            Case "Ë"
                vowel = "Ë"
            Case "Ĕ"
                vowel = "Ë"
            Case "É"
                vowel = "Ë"
            Case "Ê"
                vowel = "Ë"
            Case "Ē"
                vowel = "Ë"

            Case "i"
                vowel = "ï"
            Case "ï"
                vowel = "ï"
            Case "ì"
                vowel = "ï"
            Case "ï"
                vowel = "ï"
            Case "ĭ"
                vowel = "ï"
            Case "í"
                vowel = "ï"
            Case "î"
                vowel = "ï"
            Case "ī"
                vowel = "ï"

            Case "I"
                vowel = "Ï"
            Case "Ï"
                vowel = "Ï"
            Case "Ì"
                vowel = "Ï"
            Case "Ï"
                vowel = "Ï"
            Case "Ĭ"
                vowel = "Ï"
            Case "Í"
                vowel = "Ï"
            Case "Î"
                vowel = "Ï"
            Case "Ī"
                vowel = "Ï"

            Case "o"
                vowel = "ö"
            Case "ö"
                vowel = "ö"
            Case "ò"
                vowel = "ö"
            Case "ö"
                vowel = "ö"
            Case "ŏ"
                vowel = "ö"
            Case "ó"
                vowel = "ö"
            Case "ô"
                vowel = "ö"
            Case "ō"
                vowel = "ö"

            Case "O"
                vowel = "Ö"
            Case "Ö"
                vowel = "Ö"
            Case "Ò"
                vowel = "Ö"
            Case "Ö"
                vowel = "Ö"
            Case "Ŏ"
                vowel = "Ö"
            Case "Ó"
                vowel = "Ö"
            Case "Ô"
                vowel = "Ö"
            Case "Ō"
                vowel = "Ö"

            Case "u"
                vowel = "ü"
            Case "ü"
                vowel = "ü"
            Case "ù"
                vowel = "ü"
            Case "ü"
                vowel = "ü"
            Case "ŭ"
                vowel = "ü"
            Case "ú"
                vowel = "ü"
            Case "û"
                vowel = "ü"
            Case "ū"
                vowel = "ü"

            Case "U"
                vowel = "Ü"
            Case "Ü"
                vowel = "Ü"
            Case "Ù"
                vowel = "Ü"
            Case "Ü"
                vowel = "Ü"
            Case "Ŭ"
                vowel = "Ü"
            Case "Ú"
                vowel = "Ü"
            Case "Û"
                vowel = "Ü"
            Case "Ū"
                vowel = "Ü"

            ' Only input that matches no vowel label reaches this branch, which shows the
            ' shortcuts box and leaves the value unchanged.
            Case Else
                Me.showFrenchSpecialCharactersShortcutsBox()

        End Select

        ' The caller always receives a string, either the converted vowel or the original input.
        Return vowel

    End Function

End Class
