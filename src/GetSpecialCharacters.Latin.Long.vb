Option Strict Off
Option Explicit On

Partial Public Class GetSpecialCharacters
    ''' <summary>
    ''' Returns the long-marked form of a single vowel, or the input unchanged after showing the
    ''' shortcuts box when it is not a listed vowel. Case is kept, so "é" gives "ē" and "É" gives
    ''' "Ē".
    ''' </summary>
    Public Function changeLatinVowelToLong(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input means every character without a matching arm comes back as it
        ' was.
        Dim vowelWithLongAccentString As String = selectedLetterBehindCursor
        ' The whole string is compared, so a vowel followed by a separate combining mark, or any
        ' input longer than one character, matches no arm.
        Select Case selectedLetterBehindCursor
            '--lower case
            Case "a"
                vowelWithLongAccentString = "ā"
            ' A vowel that already has the long mark maps to itself, so lengthening it again
            ' changes nothing.
            Case "ā"
                vowelWithLongAccentString = "ā"
            Case "à"
                vowelWithLongAccentString = "ā"
            Case "ä"
                vowelWithLongAccentString = "ā"
            Case "ă"
                vowelWithLongAccentString = "ā"
            Case "á"
                vowelWithLongAccentString = "ā"
            Case "â"
                vowelWithLongAccentString = "ā"
            Case "ā"
                vowelWithLongAccentString = "ā"
                '--upper case
            Case "A"
                vowelWithLongAccentString = "Ā"
            Case "Ā"
                vowelWithLongAccentString = "Ā"
            Case "À"
                vowelWithLongAccentString = "Ā"
            Case "Ä"
                vowelWithLongAccentString = "Ā"
            Case "Ă"
                vowelWithLongAccentString = "Ā"
            Case "Á"
                vowelWithLongAccentString = "Ā"
            Case "Â"
                vowelWithLongAccentString = "Ā"
            Case "Ā"
                vowelWithLongAccentString = "Ā"

            Case "e"
                vowelWithLongAccentString = "ē"
            Case "ē"
                vowelWithLongAccentString = "ē"
            Case "è"
                vowelWithLongAccentString = "ē"
            Case "ë"
                vowelWithLongAccentString = "ē"
            Case "ĕ"
                vowelWithLongAccentString = "ē"
            Case "é"
                vowelWithLongAccentString = "ē"
            Case "ê"
                vowelWithLongAccentString = "ē"

            Case "E"
                vowelWithLongAccentString = "Ē"
            Case "Ē"
                vowelWithLongAccentString = "Ē"
            Case "È"
                vowelWithLongAccentString = "Ē"
            Case "Ë"
                vowelWithLongAccentString = "Ē"
            Case "Ĕ"
                vowelWithLongAccentString = "Ē"
            Case "É"
                vowelWithLongAccentString = "Ē"
            Case "Ê"
                vowelWithLongAccentString = "Ē"

            Case "i"
                vowelWithLongAccentString = "ī"
            Case "ī"
                vowelWithLongAccentString = "ī"
            Case "ì"
                vowelWithLongAccentString = "ī"
            Case "ï"
                vowelWithLongAccentString = "ī"
            Case "ĭ"
                vowelWithLongAccentString = "ī"
            Case "í"
                vowelWithLongAccentString = "ī"
            Case "î"
                vowelWithLongAccentString = "ī"

            Case "I"
                vowelWithLongAccentString = "Ī"
            Case "Ī"
                vowelWithLongAccentString = "Ī"
            Case "Ì"
                vowelWithLongAccentString = "Ī"
            Case "Ï"
                vowelWithLongAccentString = "Ī"
            Case "Ĭ"
                vowelWithLongAccentString = "Ī"
            Case "Í"
                vowelWithLongAccentString = "Ī"
            Case "Î"
                vowelWithLongAccentString = "Ī"

            Case "o"
                vowelWithLongAccentString = "ō"
            Case "ō"
                vowelWithLongAccentString = "ō"
            Case "ò"
                vowelWithLongAccentString = "ō"
            Case "ö"
                vowelWithLongAccentString = "ō"
            Case "ŏ"
                vowelWithLongAccentString = "ō"
            Case "ó"
                vowelWithLongAccentString = "ō"
            Case "ô"
                vowelWithLongAccentString = "ō"

            Case "O"
                vowelWithLongAccentString = "Ō"
            Case "Ō"
                vowelWithLongAccentString = "Ō"
            Case "Ò"
                vowelWithLongAccentString = "Ō"
            Case "Ö"
                vowelWithLongAccentString = "Ō"
            Case "Ŏ"
                vowelWithLongAccentString = "Ō"
            Case "Ó"
                vowelWithLongAccentString = "Ō"
            Case "Ô"
                vowelWithLongAccentString = "Ō"

            Case "u"
                vowelWithLongAccentString = "ū"
            Case "ū"
                vowelWithLongAccentString = "ū"
            Case "ù"
                vowelWithLongAccentString = "ū"
            Case "ü"
                vowelWithLongAccentString = "ū"
            Case "ŭ"
                vowelWithLongAccentString = "ū"
            Case "ú"
                vowelWithLongAccentString = "ū"
            Case "û"
                vowelWithLongAccentString = "ū"

            Case "U"
                vowelWithLongAccentString = "Ū"
            Case "Ū"
                vowelWithLongAccentString = "Ū"
            Case "Ù"
                vowelWithLongAccentString = "Ū"
            Case "Ü"
                vowelWithLongAccentString = "Ū"
            Case "Ŭ"
                vowelWithLongAccentString = "Ū"
            Case "Ú"
                vowelWithLongAccentString = "Ū"
            Case "Û"
                vowelWithLongAccentString = "Ū"

            ' Here the text is left unchanged and only the help box is shown. An empty string or
            ' Nothing matches no arm either, so it also lands here and is returned as given.
            Case Else
                showLatinSpecialCharactersShortcutsBox()
        End Select
        Return vowelWithLongAccentString
    End Function
End Class
