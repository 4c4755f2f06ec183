' Turns one vowel, plain or carrying another diacritic, into the matching acute-accented vowel
' while keeping its case. The caller passes the character behind the cursor and gets back the
' string to use in its place. For any other input, a shortcuts box routine is invoked and the
' input comes back unchanged. The shown code keeps no state and changes none, so calls may come in
' any order.
Partial Public Class GetSpecialCharacters

#Region "Vowel chars"

#Region "Change italian vowel"


    ''' <summary>
    ''' Select Case compares whole strings, so the argument must be exactly one listed character.
    ''' Under the default binary comparison, case also matters. A longer string, an empty string or
    ''' any other letter goes to Case Else.
    ''' </summary>
    Public Function changeItalianVowelToAcute(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input means any unmatched value is returned as it was passed,
        ' including Nothing or an empty string.
        Dim changedVowel As String = selectedLetterBehindCursor

        Select Case selectedLetterBehindCursor
            ' Every lowercase a form maps to á, including the plain letter and á itself. Calling
            ' the method again on its own result gives the same value, e.g. "à" becomes "á" and
            ' "á" stays "á".
            Case "a"
                changedVowel = "á"
            Case "á"
                changedVowel = "á"
            Case "à"
                changedVowel = "á"
            Case "ä"
                changedVowel = "á"
            Case "ă"
                changedVowel = "á"
            Case "á"
                changedVowel = "á"
            Case "â"
                changedVowel = "á"
            Case "ā"
                changedVowel = "á"

            ' Case is kept by listing each capital separately with a capital result rather than by
            ' converting case, so "À" gives "Á", never "á".
            Case "A"
                changedVowel = "Á"
            Case "Á"
                changedVowel = "Á"
            Case "À"
                changedVowel = "Á"
            Case "Ä"
                changedVowel = "Á"
            Case "Ă"
                changedVowel = "Á"
            Case "Á"
                changedVowel = "Á"
            Case "Â"
                changedVowel = "Á"
            Case "Ā"
                changedVowel = "Á"


            ' The e, i, o and u groups repeat the a pattern: the plain, grave, diaeresis, breve,
            ' acute, circumflex and macron forms each become the acute, in lower and upper case.
            Case "e"
                changedVowel = "é"
            Case "é"
                changedVowel = "é"
            Case "è"
                changedVowel = "é"
            Case "ë"
                changedVowel = "é"
            Case "ĕ"
                changedVowel = "é"
            Case "é"
                changedVowel = "é"
            Case "ê"
                changedVowel = "é"
            Case "ē"
                changedVowel = "é"

            Case "E"
                changedVowel = "É"
            Case "É"
                changedVowel = "É"
            Case "È"
                changedVowel = "É"
            Case "Ë"
                changedVowel = "É"
            Case "Ĕ"
                changedVowel = "É"
            Case "É"
                changedVowel = "É"
            Case "Ê"
                changedVowel = "É"
            Case "Ē"
                changedVowel = "É"


            Case "i"
                changedVowel = "í"
            Case "í"
                changedVowel = "í"
            Case "ì"
                changedVowel = "í"
            Case "ï"
                changedVowel = "í"
            Case "ĭ"
                changedVowel = "í"
            Case "í"
                changedVowel = "í"
            Case "î"
                changedVowel = "í"
            Case "ī"
                changedVowel = "í"

            Case "I"
                changedVowel = "Í"
            Case "Í"
                changedVowel = "Í"
            Case "Ì"
                changedVowel = "Í"
            Case "Ï"
                changedVowel = "Í"
            Case "Ĭ"
                changedVowel = "Í"
            Case "Í"
                changedVowel = "Í"
            Case "Î"
                changedVowel = "Í"
            Case "Ī"
                changedVowel = "Í"


            Case "o"
                changedVowel = "ó"
            Case "ó"
                changedVowel = "ó"
            Case "ò"
                changedVowel = "ó"
            Case "ö"
                changedVowel = "ó"
            Case "ŏ"
                changedVowel = "ó"
            Case "ó"
                changedVowel = "ó"
            Case "ô"
                changedVowel = "ó"
            Case "ō"
                changedVowel = "ó"

            Case "O"
                changedVowel = "Ó"
            Case "Ó"
                changedVowel = "Ó"
            Case "Ò"
                changedVowel = "Ó"
            Case "Ö"
                changedVowel = "Ó"
            Case "Ŏ"
                changedVowel = "Ó"
            Case "Ó"
                changedVowel = "Ó"
            Case "Ô"
                changedVowel = "Ó"
            Case "Ō"
                changedVowel = "Ó"


            Case "u"
                changedVowel = "ú"
            Case "ú"
                changedVowel = "ú"
            Case "ù"
                changedVowel = "ú"
            Case "ü"
                changedVowel = "ú"
            Case "ŭ"
                changedVowel = "ú"
            Case "ú"
                changedVowel = "ú"
            Case "û"
                changedVowel = "ú"
            Case "ū"
                changedVowel = "ú"

            Case "U"
                changedVowel = "Ú"
            Case "Ú"
                changedVowel = "Ú"
            Case "Ù"
                changedVowel = "Ú"
            Case "Ü"
                changedVowel = "Ú"
            Case "Ŭ"
                changedVowel = "Ú"
            Case "Ú"
                changedVowel = "Ú"
            Case "Û"
                changedVowel = "Ú"
            Case "Ū"
                changedVowel = "Ú"


            ' Any other input, such as a consonant or digit, triggers the shortcuts box call and
            ' then reaches the Return with the original value still in changedVowel.
            Case Else
                showItalianSpecialCharactersShortcutsBox()
        End Select

        ' For a matched vowel the result is a single acute vowel of the same case. Otherwise it is
        ' exactly the argument.
        Return changedVowel
    End Function

#End Region


#End Region


End Class
