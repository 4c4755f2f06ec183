' Converts a single vowel to its circumflex form and appends the sharp s to text, as plain string
' functions that return a new value for the caller to insert. changeGermanVowelToCircumflex
' matches the whole argument against a fixed table of a, e, i, o and u variants in both cases.
' When nothing matches, it opens the shortcuts box and returns the input unchanged.
' addGermanScharfs needs no lookup and never shows the box. The two functions share no state, so
' they can be called in any order.
Partial Public Class GetSpecialCharacters
    'This feature makes it easy to change letters to our special script characters. For example, ă becomes â and é becomes ê
    Public Function changeGermanVowelToCircumflex(ByVal selectedLetterBehindCursor As String) As String
        '2011-05-08
        'Defaults to no change (if there is no other search method)
        Dim changeTheVowelOrNot As String = selectedLetterBehindCursor

        ' Each Case compares the whole string, so only a one-letter argument can match, and "ab"
        ' or "" falls to Case Else. Every branch keeps the letter's case and lands on the
        ' circumflex form, so calling it again changes nothing: "ö" gives "ô", and "ô" again gives
        ' "ô".
        Select Case selectedLetterBehindCursor

            ' Each vowel block lists the plain letter, then its circumflex, grave, diaeresis,
            ' breve, acute, circumflex and macron forms, and any of them yields the circumflex
            ' vowel.
            Case "a"
                changeTheVowelOrNot = "â"
            Case "â"
                changeTheVowelOrNot = "â"
            Case "à"
                changeTheVowelOrNot = "â"
            Case "ä"
                changeTheVowelOrNot = "â"
            Case "ă"
                changeTheVowelOrNot = "â"
            Case "á"
                changeTheVowelOrNot = "â"
            Case "â"
                changeTheVowelOrNot = "â"
            Case "ā"
                changeTheVowelOrNot = "â"

            ' Uppercase inputs have their own block and map to uppercase results, so "Ä" becomes
            ' "Â" rather than "â".
            Case "A"
                changeTheVowelOrNot = "Â"
            Case "Â"
                changeTheVowelOrNot = "Â"
            Case "À"
                changeTheVowelOrNot = "Â"
            Case "Ä"
                changeTheVowelOrNot = "Â"
            Case "Ă"
                changeTheVowelOrNot = "Â"
            Case "Á"
                changeTheVowelOrNot = "Â"
            Case "Â"
                changeTheVowelOrNot = "Â"
            Case "Ā"
                changeTheVowelOrNot = "Â"

            Case "e"
                changeTheVowelOrNot = "ê"
            Case "ê"
                changeTheVowelOrNot = "ê"
            Case "è"
                changeTheVowelOrNot = "ê"
            Case "ë"
                changeTheVowelOrNot = "ê"
            Case "ĕ"
                changeTheVowelOrNot = "ê"
            Case "é"
                changeTheVowelOrNot = "ê"
            Case "ê"
                changeTheVowelOrNot = "ê"
            Case "ē"
                changeTheVowelOrNot = "ê"

            Case "E"
                changeTheVowelOrNot = "Ê"
            Case "Ê"
                changeTheVowelOrNot = "Ê"
            Case "È"
                changeTheVowelOrNot = "Ê"
            Case "Ë"
                changeTheVowelOrNot = "Ê"
            Case "Ĕ"
                changeTheVowelOrNot = "Ê"
            Case "É"
                changeTheVowelOrNot = "Ê"
            Case "Ê"
                changeTheVowelOrNot = "Ê"
            Case "Ē"
                changeTheVowelOrNot = "Ê"

            Case "i"
                changeTheVowelOrNot = "î"
            Case "î"
                changeTheVowelOrNot = "î"
            Case "ì"
                changeTheVowelOrNot = "î"
            Case "ï"
                changeTheVowelOrNot = "î"
            Case "ĭ"
                changeTheVowelOrNot = "î"
            Case "í"
                changeTheVowelOrNot = "î"
            Case "î"
                changeTheVowelOrNot = "î"
            Case "ī"
                changeTheVowelOrNot = "î"

            Case "I"
                changeTheVowelOrNot = "Î"
            Case "Î"
                changeTheVowelOrNot = "Î"
            Case "Ì"
                changeTheVowelOrNot = "Î"
            Case "Ï"
                changeTheVowelOrNot = "Î"
            Case "Ĭ"
                changeTheVowelOrNot = "Î"
            Case "Í"
                changeTheVowelOrNot = "Î"
            Case "Î"
                changeTheVowelOrNot = "Î"
            Case "Ī"
                changeTheVowelOrNot = "Î"

            Case "o"
                changeTheVowelOrNot = "ô"
            Case "ô"
                changeTheVowelOrNot = "ô"
            Case "ò"
                changeTheVowelOrNot = "ô"
            Case "ö"
                changeTheVowelOrNot = "ô"
            Case "ŏ"
                changeTheVowelOrNot = "ô"
            Case "ó"
                changeTheVowelOrNot = "ô"
            Case "ô"
                changeTheVowelOrNot = "ô"
            Case "ō"
                changeTheVowelOrNot = "ô"

            Case "O"
                changeTheVowelOrNot = "Ô"
            Case "Ô"
                changeTheVowelOrNot = "Ô"
            Case "Ò"
                changeTheVowelOrNot = "Ô"
            Case "Ö"
                changeTheVowelOrNot = "Ô"
            Case "Ŏ"
                changeTheVowelOrNot = "Ô"
            Case "Ó"
                changeTheVowelOrNot = "Ô"
            Case "Ô"
                changeTheVowelOrNot = "Ô"
            Case "Ō"
                changeTheVowelOrNot = "Ô"

            ' The u blocks close the table. A new vowel needs both a lowercase and an uppercase
            ' block, because the two forms are listed separately throughout.
            Case "u"
                changeTheVowelOrNot = "û"
            Case "û"
                changeTheVowelOrNot = "û"
            Case "ù"
                changeTheVowelOrNot = "û"
            Case "ü"
                changeTheVowelOrNot = "û"
            Case "ŭ"
                changeTheVowelOrNot = "û"
            Case "ú"
                changeTheVowelOrNot = "û"
            Case "û"
                changeTheVowelOrNot = "û"
            Case "ū"
                changeTheVowelOrNot = "û"

            Case "U"
                changeTheVowelOrNot = "Û"
            Case "Û"
                changeTheVowelOrNot = "Û"
            Case "Ù"
                changeTheVowelOrNot = "Û"
            Case "Ü"
                changeTheVowelOrNot = "Û"
            Case "Ŭ"
                changeTheVowelOrNot = "Û"
            Case "Ú"
                changeTheVowelOrNot = "Û"
            Case "Û"
                changeTheVowelOrNot = "Û"
            Case "Ū"
                changeTheVowelOrNot = "Û"

            ' Reached for consonants, digits, empty strings and multi-character text. The
            ' shortcuts box is shown as a hint, while the caller still gets its input back
            ' unchanged through the default set above.
            Case Else
                showGermanSpecialCharactersShortcutsBox()

        End Select

        ' Nothing as input compares like an empty string, so it goes to Case Else and is returned
        ' as Nothing.
        Return changeTheVowelOrNot
    End Function

    ''' <summary>
    ''' Unlike the circumflex function, this accepts text of any length and never calls the
    ''' shortcuts box, so "Stra" returns "Straß".
    ''' </summary>
    Public Function addGermanScharfs(ByVal selectedLetterBehindCursor As String) As String
        '2011-05-08
        ' For example, "s" becomes "sß". Empty or Nothing input gives just "ß", because VB
        ' concatenation treats Nothing as an empty string.
        Return selectedLetterBehindCursor & "ß"
    End Function

End Class
