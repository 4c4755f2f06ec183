' Converts the Greek vowel just behind the cursor into its circumflex form, keeping any breathing
' mark and iota subscript it already carries. Each recognised letter is mapped to a single
' replacement through one Select Case table. Any other input is returned unchanged, and the Greek
' shortcuts help box is opened instead.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' The comparison is against the whole string, so only a single precomposed letter can match.
    ''' Multi-character input falls through to Case Else.
    ''' </summary>
    Public Function changeGreekVowelToCircumflex(ByVal selectedLetterBehindCursor As String) As String

        ' Starting from the input means the Case Else path hands back exactly what came in, for
        ' example "ε" returns "ε".
        Dim letterToUse As String = selectedLetterBehindCursor

        Select Case selectedLetterBehindCursor
            Case "α"
                letterToUse = "ᾶ"
            ' A letter that already has the circumflex maps to itself, so pressing the key again
            ' changes nothing and does not open the help box.
            Case "ᾶ"
                letterToUse = "ᾶ"
            Case "ἀ"
                letterToUse = "ἆ"
            Case "ἁ"
                letterToUse = "ἇ"
            Case "ᾳ"
                letterToUse = "ᾷ"
            Case "ᾀ"
                letterToUse = "ᾆ"
            Case "ᾁ"
                letterToUse = "ᾇ"
            ' Length marks and grave or acute accents are replaced rather than combined, so "ᾰ",
            ' "ᾱ" and "ά" all become the plain "ᾶ".
            Case "ᾰ"
                letterToUse = "ᾶ"
            Case "ᾱ"
                letterToUse = "ᾶ"
            Case "ὰ"
                letterToUse = "ᾶ"
            Case "ά"
                letterToUse = "ᾶ"
            Case "ὰ"
                letterToUse = "ᾶ"
            ' Only capitals that carry a breathing are listed. A bare capital such as "Α" falls to
            ' Case Else.
            Case "Ἀ"
                letterToUse = "Ἆ"
            Case "Ἁ"
                letterToUse = "Ἇ"
            Case "ᾈ"
                letterToUse = "ᾎ"
            Case "ᾉ"
                letterToUse = "ᾏ"
            Case "ι"
                letterToUse = "ῖ"
            Case "ἰ"
                letterToUse = "ἶ"
            Case "ἱ"
                letterToUse = "ἷ"
            Case "ῐ"
                letterToUse = "ῖ"
            Case "ῑ"
                letterToUse = "ῖ"
            Case "ὶ"
                letterToUse = "ῖ"
            Case "ί"
                letterToUse = "ῖ"
            Case "Ἰ"
                letterToUse = "Ἶ"
            Case "Ἱ"
                letterToUse = "Ἷ"
            Case "η"
                letterToUse = "ῆ"
            Case "ὴ"
                letterToUse = "ῆ"
            Case "ή"
                letterToUse = "ῆ"
            Case "ῆ"
                letterToUse = "ῆ"
            Case "ἠ"
                letterToUse = "ἦ"
            Case "ἡ"
                letterToUse = "ἧ"
            Case "ῃ"
                letterToUse = "ῇ"
            Case "ᾐ"
                letterToUse = "ᾖ"
            Case "ᾑ"
                letterToUse = "ᾗ"
            Case "Ἠ"
                letterToUse = "Ἦ"
            Case "Ἡ"
                letterToUse = "Ἧ"
            Case "ᾘ"
                letterToUse = "ᾞ"
            Case "ᾙ"
                letterToUse = "ᾟ"
            Case "υ"
                letterToUse = "ῦ"
            Case "ὐ"
                letterToUse = "ὖ"
            Case "ὑ"
                letterToUse = "ὗ"
            Case "ῠ"
                letterToUse = "ῦ"
            Case "ῡ"
                letterToUse = "ῦ"
            Case "Ὑ"
                letterToUse = "Ὗ"
            Case "ω"
                letterToUse = "ῶ"
            Case "ῶ"
                letterToUse = "ῶ"
            Case "ὠ"
                letterToUse = "ὦ"
            Case "ὡ"
                letterToUse = "ὧ"
            Case "ὠ"
                letterToUse = "ὦ"
            Case "ὡ"
                letterToUse = "ὧ"
            Case "ὼ"
                letterToUse = "ῶ"
            Case "ώ"
                letterToUse = "ῶ"
            Case "ῳ"
                letterToUse = "ῷ"
            Case "ᾠ"
                letterToUse = "ᾦ"
            Case "ᾡ"
                letterToUse = "ᾧ"
            Case "Ὠ"
                letterToUse = "Ὦ"
            Case "Ὡ"
                letterToUse = "Ὧ"
            Case "ᾨ"
                letterToUse = "ᾮ"
            Case "ᾩ"
                letterToUse = "ᾯ"
            ' This branch covers vowels with no case here, such as "ε" and "ο", as well as
            ' consonants and any other text.
            Case Else
                Me.showGreekSpecialCharactersShortcutsBox()
        End Select

        ' The caller gets the mapped letter, or the unchanged input after the help box has been
        ' shown.
        Return letterToUse

    End Function

End Class
