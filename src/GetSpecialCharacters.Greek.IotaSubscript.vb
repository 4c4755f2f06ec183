' Converts a single Greek vowel into its precomposed form carrying an iota subscript, covering
' alpha, eta and omega in lower and upper case with their breathing and accent marks. The one
' function is a lookup: a Select Case compares the whole input string against literal letters and
' swaps in the matching subscripted letter. Anything it cannot convert is returned as given, and
' the class's Greek shortcuts box is opened instead.
Partial Public Class GetSpecialCharacters

#Region "Greek Text Characters"

    ''' <summary>
    ''' Returns the subscripted letter for a recognised vowel, or the input unchanged otherwise; for
    ''' example "ἀ" gives "ᾀ", while "ε" gives "ε" after the shortcuts box is shown.
    ''' </summary>
    Public Function changeGreekVowelToIotaSubscript(ByVal selectedLetterBehindCursor As String) As String

        ' Seeding the result with the input is what makes every unmatched case, including an empty
        ' string or a multi-character selection, come back unchanged.
        Dim wholeLetterBehindCursor As String = selectedLetterBehindCursor

        ' Matching is on the entire string, so the caller must pass exactly one precomposed
        ' letter; a letter written as a base plus combining marks matches no case.
        Select Case selectedLetterBehindCursor
            Case "α"
                wholeLetterBehindCursor = "ᾳ"
            ' A letter that already carries the subscript maps to itself, so applying the
            ' conversion to "α" twice yields "ᾳ" both times rather than reaching the shortcuts
            ' box.
            Case "ᾳ"
                wholeLetterBehindCursor = "ᾳ"
            Case "ἀ"
                wholeLetterBehindCursor = "ᾀ"
            Case "ἁ"
                wholeLetterBehindCursor = "ᾁ"
            Case "ἂ"
                wholeLetterBehindCursor = "ᾂ"
            Case "ἃ"
                wholeLetterBehindCursor = "ᾃ"
            Case "ἄ"
                wholeLetterBehindCursor = "ᾄ"
            Case "ἅ"
                wholeLetterBehindCursor = "ᾅ"
            Case "ἆ"
                wholeLetterBehindCursor = "ᾆ"
            Case "ἇ"
                wholeLetterBehindCursor = "ᾇ"
            Case "ὰ"
                wholeLetterBehindCursor = "ᾲ"
            Case "ά"
                wholeLetterBehindCursor = "ᾴ"
            Case "ᾶ"
                wholeLetterBehindCursor = "ᾷ"
            ' Alpha marked short or long loses its length mark, because both "ᾰ" and "ᾱ" become
            ' plain "ᾳ".
            Case "ᾰ"
                wholeLetterBehindCursor = "ᾳ"
            Case "ᾱ"
                wholeLetterBehindCursor = "ᾳ"
            ' Capitals follow the lowercase pattern, for example "Ἀ" becomes "ᾈ".
            Case "Α"
                wholeLetterBehindCursor = "ᾼ"
            Case "ᾼ"
                wholeLetterBehindCursor = "ᾼ"
            Case "Ἀ"
                wholeLetterBehindCursor = "ᾈ"
            Case "Ἁ"
                wholeLetterBehindCursor = "ᾉ"
            Case "Ἂ"
                wholeLetterBehindCursor = "ᾊ"
            Case "Ἄ"
                wholeLetterBehindCursor = "ᾌ"
            Case "Ἅ"
                wholeLetterBehindCursor = "ᾍ"
            Case "Ἃ"
                wholeLetterBehindCursor = "ᾋ"
            Case "Ἆ"
                wholeLetterBehindCursor = "ᾎ"
            Case "Ἇ"
                wholeLetterBehindCursor = "ᾏ"
            ' As with lowercase, capital short and long alpha both collapse to "ᾼ".
            Case "Ᾰ"
                wholeLetterBehindCursor = "ᾼ"
            Case "Ᾱ"
                wholeLetterBehindCursor = "ᾼ"

            ' Eta follows the alpha pattern: the plain, circumflex, breathing and grave or acute
            ' forms each map to their subscripted counterpart.
            Case "η"
                wholeLetterBehindCursor = "ῃ"
            Case "ῃ"
                wholeLetterBehindCursor = "ῃ"
            Case "ῆ"
                wholeLetterBehindCursor = "ῇ"
            Case "ἠ"
                wholeLetterBehindCursor = "ᾐ"
            Case "ἡ"
                wholeLetterBehindCursor = "ᾑ"
            Case "ἢ"
                wholeLetterBehindCursor = "ᾒ"
            Case "ἣ"
                wholeLetterBehindCursor = "ᾓ"
            Case "ἤ"
                wholeLetterBehindCursor = "ᾔ"
            Case "ἥ"
                wholeLetterBehindCursor = "ᾕ"
            Case "ἦ"
                wholeLetterBehindCursor = "ᾖ"
            Case "ἧ"
                wholeLetterBehindCursor = "ᾗ"
            Case "ὴ"
                wholeLetterBehindCursor = "ῂ"
            Case "ή"
                wholeLetterBehindCursor = "ῄ"
            Case "ῆ"
                wholeLetterBehindCursor = "ῇ"
            Case "Η"
                wholeLetterBehindCursor = "ῌ"
            Case "ῌ"
                wholeLetterBehindCursor = "ῌ"

            Case "Ἠ"
                wholeLetterBehindCursor = "ᾘ"
            Case "Ἡ"
                wholeLetterBehindCursor = "ᾙ"
            Case "Ἢ"
                wholeLetterBehindCursor = "ᾚ"
            Case "Ἣ"
                wholeLetterBehindCursor = "ᾛ"
            Case "Ἤ"
                wholeLetterBehindCursor = "ᾜ"
            Case "Ἥ"
                wholeLetterBehindCursor = "ᾝ"
            Case "Ἦ"
                wholeLetterBehindCursor = "ᾞ"
            Case "Ἧ"
                wholeLetterBehindCursor = "ᾟ"

            '' omega
            Case "ω"
                ' Omega is the last vowel handled, so epsilon, iota, omicron and upsilon have no
                ' cases here and reach Case Else.
                wholeLetterBehindCursor = "ῳ"
            Case "ῳ"
                wholeLetterBehindCursor = "ῳ"
            Case "ὠ"
                wholeLetterBehindCursor = "ᾠ"
            Case "ὡ"
                wholeLetterBehindCursor = "ᾡ"
            Case "ὢ"
                wholeLetterBehindCursor = "ᾢ"
            Case "ὤ"
                wholeLetterBehindCursor = "ᾤ"
            Case "ὣ"
                wholeLetterBehindCursor = "ᾣ"
            Case "ὥ"
                wholeLetterBehindCursor = "ᾥ"
            Case "ὦ"
                wholeLetterBehindCursor = "ᾦ"
            Case "ὧ"
                wholeLetterBehindCursor = "ᾧ"
            Case "ῶ"
                wholeLetterBehindCursor = "ῷ"
            Case "ὼ"
                wholeLetterBehindCursor = "ῲ"
            Case "ώ"
                wholeLetterBehindCursor = "ῴ"
            Case "Ω"
                wholeLetterBehindCursor = "ῼ"
            Case "ῼ"
                wholeLetterBehindCursor = "ῼ"
            Case "Ὠ"
                wholeLetterBehindCursor = "ᾨ"
            Case "Ὡ"
                wholeLetterBehindCursor = "ᾩ"
            Case "Ὢ"
                wholeLetterBehindCursor = "ᾪ"
            Case "Ὣ"
                wholeLetterBehindCursor = "ᾫ"
            Case "Ὤ"
                wholeLetterBehindCursor = "ᾬ"
            Case "Ὥ"
                wholeLetterBehindCursor = "ᾭ"
            Case "Ὦ"
                wholeLetterBehindCursor = "ᾮ"
            Case "Ὧ"
                wholeLetterBehindCursor = "ᾯ"
            ' Unrecognised input raises no error; it opens the Greek shortcuts box and leaves the
            ' result equal to the input.
            Case Else
                Me.showGreekSpecialCharactersShortcutsBox()
        End Select

        ' One string comes back in every case, either the converted letter or the original input.
        Return wholeLetterBehindCursor

    End Function

#End Region

End Class
