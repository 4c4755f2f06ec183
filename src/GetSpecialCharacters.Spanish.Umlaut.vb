' Replaces the vowel behind the cursor with its diaeresis form in the same case, and shows the
' Spanish shortcuts box when the text is not a listed vowel. Each vowel has its own block of cases
' covering the plain letter and its grave, breve, acute, circumflex, macron and diaeresis
' variants. All of them collapse to the single diaeresis letter, and anything unlisted comes back
' unchanged.
Partial Public Class GetSpecialCharacters


       ''' <summary>
       ''' The whole argument is compared as one string, so an empty string or more than one
       ''' character never matches a case.
       ''' </summary>
       Function changeSpanishVowelToUmlaut(ByVal selectedLetterBehindCursor As String) As String
           ' Starting from the input means an unmatched value is returned as it came in, with no
           ' substitution.
           Dim vowel As String = selectedLetterBehindCursor
           ' An input that already has a diaeresis maps to itself, so repeating the shortcut
           ' leaves the letter unchanged. For example, "á" becomes "ä" and a second call keeps
           ' "ä".
           Select Case selectedLetterBehindCursor
               Case Is = "a" : vowel = "ä"
               Case Is = "ä" : vowel = "ä"
               Case Is = "à" : vowel = "ä"
               Case Is = "ä" : vowel = "ä"
               Case Is = "ă" : vowel = "ä"
               Case Is = "á" : vowel = "ä"
               Case Is = "â" : vowel = "ä"
               Case Is = "ā" : vowel = "ä"
               ' Capital letters have their own cases that map to the capital diaeresis, so case
               ' is kept: "Á" gives "Ä", never "ä".
               Case Is = "A" : vowel = "Ä"
               Case Is = "Ä" : vowel = "Ä"
               Case Is = "À" : vowel = "Ä"
               Case Is = "Ä" : vowel = "Ä"
               Case Is = "Ă" : vowel = "Ä"
               Case Is = "Á" : vowel = "Ä"
               Case Is = "Â" : vowel = "Ä"
               Case Is = "Ā" : vowel = "Ä"

               ' The e, i, o and u blocks repeat the a pattern, mapping the same set of accented
               ' variants.
               Case Is = "e" : vowel = "ë"
               Case Is = "ë" : vowel = "ë"
               Case Is = "è" : vowel = "ë"
               Case Is = "ë" : vowel = "ë"
               Case Is = "ĕ" : vowel = "ë"
               Case Is = "é" : vowel = "ë"
               Case Is = "ê" : vowel = "ë"
               Case Is = "ē" : vowel = "ë"
               Case Is = "E" : vowel = "Ë"
               Case Is = "Ë" : vowel = "Ë"
               Case Is = "È" : vowel = "Ë"
               Case Is = "Ë" : vowel = "Ë"
               Case Is = "Ĕ" : vowel = "Ë"
               Case Is = "É" : vowel = "Ë"
               Case Is = "Ê" : vowel = "Ë"
               Case Is = "Ē" : vowel = "Ë"

               Case Is = "i" : vowel = "ï"
               Case Is = "ï" : vowel = "ï"
               Case Is = "ì" : vowel = "ï"
               Case Is = "ï" : vowel = "ï"
               Case Is = "ĭ" : vowel = "ï"
               Case Is = "í" : vowel = "ï"
               Case Is = "î" : vowel = "ï"
               Case Is = "ī" : vowel = "ï"
               Case Is = "I" : vowel = "Ï"
               Case Is = "Ï" : vowel = "Ï"
               Case Is = "Ì" : vowel = "Ï"
               Case Is = "Ï" : vowel = "Ï"
               Case Is = "Ĭ" : vowel = "Ï"
               Case Is = "Í" : vowel = "Ï"
               Case Is = "Î" : vowel = "Ï"
               Case Is = "Ī" : vowel = "Ï"

               Case Is = "o" : vowel = "ö"
               Case Is = "ö" : vowel = "ö"
               Case Is = "ò" : vowel = "ö"
               Case Is = "ö" : vowel = "ö"
               Case Is = "ŏ" : vowel = "ö"
               Case Is = "ó" : vowel = "ö"
               Case Is = "ô" : vowel = "ö"
               Case Is = "ō" : vowel = "ö"
               Case Is = "O" : vowel = "Ö"
               Case Is = "Ö" : vowel = "Ö"
               Case Is = "Ò" : vowel = "Ö"
               Case Is = "Ö" : vowel = "Ö"
               Case Is = "Ŏ" : vowel = "Ö"
               Case Is = "Ó" : vowel = "Ö"
               Case Is = "Ô" : vowel = "Ö"
               Case Is = "Ō" : vowel = "Ö"

               Case Is = "u" : vowel = "ü"
               Case Is = "ü" : vowel = "ü"
               Case Is = "ù" : vowel = "ü"
               Case Is = "ü" : vowel = "ü"
               Case Is = "ŭ" : vowel = "ü"
               Case Is = "ú" : vowel = "ü"
               Case Is = "û" : vowel = "ü"
               Case Is = "ū" : vowel = "ü"
               Case Is = "U" : vowel = "Ü"
               Case Is = "Ü" : vowel = "Ü"
               Case Is = "Ù" : vowel = "Ü"
               Case Is = "Ü" : vowel = "Ü"
               Case Is = "Ŭ" : vowel = "Ü"
               Case Is = "Ú" : vowel = "Ü"
               Case Is = "Û" : vowel = "Ü"
               Case Is = "Ū" : vowel = "Ü"

               ' This also covers consonants and "y", and strings of more than one character.
               Case Else
                   ' Only the box is shown; vowel still holds the input, so the caller receives
                   ' its own text back.
                   showSpanishSpecialCharactersShortcutsBox()

           End Select
           ' Each case only assigns vowel, so this is the single exit for every input.
           Return vowel

       End Function
   End Class
