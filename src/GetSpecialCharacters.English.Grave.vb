Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Maps a vowel in any of its seven listed forms (plain, grave, diaeresis, breve, acute,
    ''' circumflex, macron) to the grave form of the same case. For example, "ä" gives "à" and "Ê"
    ''' gives "È".
    ''' </summary>
    Public Function changeEnglishVowelToGrave(ByVal selectedLetterBehindCursor As String) As String

        'this routine accepts a "CHÀR" (or any other supported character)
        'and returns the value of the same "CHÀR" into an "À" including 
        'uppercase (if pressed SHIFT,then the correct unicode is selected)

        'r defaults to the input
        Dim r As String = selectedLetterBehindCursor

        ' The cases tell capitals from small letters only under Option Compare Binary. Under
        ' Option Compare Text, "A" would match Case "a" first and come back as "à". Each case
        ' matches one precomposed character exactly, so a base letter plus a combining mark, a
        ' longer string, "" or Nothing all fall to Case Else.
        Select Case selectedLetterBehindCursor

            'select all the lowercase vowels available and convert them into the correct pre-coded character
            '0
            Case "a"
                r = "à"
            ' An already grave vowel maps to itself, so changing the same letter twice leaves it
            ' as it is.
            Case "à"
                r = "à"
            Case "ä"
                r = "à"
            Case "ă"
                r = "à"
            Case "á"
                r = "à"
            Case "â"
                r = "à"
            Case "ā"
                r = "à"

            'select all the capital vowels available and convert them into the correct pre-coded character
            '0
            Case "A"
                r = "À"
            Case "À"
                r = "À"
            Case "Ä"
                r = "À"
            Case "Ă"
                r = "À"
            Case "Á"
                r = "À"
            Case "Â"
                r = "À"
            Case "Ā"
                r = "À"

            'select all the lowercase vowels available and convert them into the correct pre-coded character
            '1
            Case "e"
                r = "è"
            Case "è"
                r = "è"
            Case "ë"
                r = "è"
            Case "ĕ"
                r = "è"
            Case "é"
                r = "è"
            Case "ê"
                r = "è"
            Case "ē"
                r = "è"

            'select all the capital vowels available and convert them into the correct pre-coded character
            '1
            Case "E"
                r = "È"
            Case "È"
                r = "È"
            Case "Ë"
                r = "È"
            Case "Ĕ"
                r = "È"
            Case "É"
                r = "È"
            Case "Ê"
                r = "È"
            Case "Ē"
                r = "È"

            'select all the lowercase vowels available and convert them into the correct pre-coded character
            '2
            Case "i"
                r = "ì"
            Case "ì"
                r = "ì"
            Case "ï"
                r = "ì"
            Case "ĭ"
                r = "ì"
            Case "í"
                r = "ì"
            Case "î"
                r = "ì"
            Case "ī"
                r = "ì"

            'select all the capital vowels available and convert them into the correct pre-coded character
            '2
            Case "I"
                r = "Ì"
            Case "Ì"
                r = "Ì"
            Case "Ï"
                r = "Ì"
            Case "Ĭ"
                r = "Ì"
            Case "Í"
                r = "Ì"
            Case "Î"
                r = "Ì"
            Case "Ī"
                r = "Ì"

            'select all the lowercase vowels available and convert them into the correct pre-coded character
            '3
            Case "o"
                r = "ò"
            Case "ò"
                r = "ò"
            Case "ö"
                r = "ò"
            Case "ŏ"
                r = "ò"
            Case "ó"
                r = "ò"
            Case "ô"
                r = "ò"
            Case "ō"
                r = "ò"

            'select all the capital vowels available and convert them into the correct pre-coded character
            '3
            Case "O"
                r = "Ò"
            Case "Ò"
                r = "Ò"
            Case "Ö"
                r = "Ò"
            Case "Ŏ"
                r = "Ò"
            Case "Ó"
                r = "Ò"
            Case "Ô"
                r = "Ò"
            Case "Ō"
                r = "Ò"

            'select all the lowercase vowels available and convert them into the correct pre-coded character
            '4
            Case "u"
                r = "ù"
            Case "ù"
                r = "ù"
            Case "ü"
                r = "ù"
            Case "ŭ"
                r = "ù"
            Case "ú"
                r = "ù"
            Case "û"
                r = "ù"
            Case "ū"
                r = "ù"

            'select all the capital vowels available and convert them into the correct pre-coded character
            '4
            Case "U"
                r = "Ù"
            Case "Ù"
                r = "Ù"
            Case "Ü"
                r = "Ù"
            Case "Ŭ"
                r = "Ù"
            Case "Ú"
                r = "Ù"
            Case "Û"
                r = "Ù"
            Case "Ū"
                r = "Ù"

            ' Anything not listed, including y, consonants and digits, shows the shortcuts box and
            ' comes back unchanged, because r still holds the input.
            Case Else
                showEnglishSpecialCharactersShortcutsBox()

        End Select

        Return r

    End Function

End Class
