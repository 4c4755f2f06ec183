' Shortens a Greek vowel for a shortcut, appends a raised dot, and shows a help message listing
' the Greek vowel shortcuts. changeGreekVowelToShort takes the letter behind the cursor and
' returns its short form. For any letter without a short form it opens the help box and returns
' the letter unchanged. insertGreekRaisedDot appends the dot, and
' showGreekSpecialCharactersShortcutsBox is the help box.
Partial Public Class GetSpecialCharacters

#Region "Greek vowels special cases"
    ''' <summary>
    ''' The lookup is an exact match on the whole string, so only a single precomposed character
    ''' matches. Breathings, accents, circumflex and iota subscript are all discarded, so "ἥ" is not
    ''' listed but "ή" → "ε" and "ῆ" → "ε".
    ''' </summary>
    Function changeGreekVowelToShort(ByVal selectedLetterBehindCursor As String) As String
        ' The input is preassigned as the result, so every unmatched case, including Case Else,
        ' returns the string as given; for example "β" → "β".
        changeGreekVowelToShort = selectedLetterBehindCursor 'start here to be returned if not an empty string.
        Select Case selectedLetterBehindCursor
            ' Every listed lowercase alpha form collapses to the bare short alpha, including long
            ' ᾱ and ᾳ with iota subscript. Because ᾰ maps to itself, pressing the shortcut again
            ' leaves the letter as it is.
            Case "α" : changeGreekVowelToShort = "ᾰ"
            Case "ᾰ" : changeGreekVowelToShort = "ᾰ"
            Case "ᾱ" : changeGreekVowelToShort = "ᾰ"
            Case "ᾶ" : changeGreekVowelToShort = "ᾰ"
            Case "ἁ" : changeGreekVowelToShort = "ᾰ"
            Case "ἀ" : changeGreekVowelToShort = "ᾰ"
            Case "ά" : changeGreekVowelToShort = "ᾰ"
            Case "ὰ" : changeGreekVowelToShort = "ᾰ"
            Case "ᾳ" : changeGreekVowelToShort = "ᾰ"

            Case "Α" : changeGreekVowelToShort = "Ᾰ"
            Case "Ᾰ" : changeGreekVowelToShort = "Ᾰ"
            Case "Ᾱ" : changeGreekVowelToShort = "Ᾰ"
            Case "Ἁ" : changeGreekVowelToShort = "Ᾰ"
            Case "Ἀ" : changeGreekVowelToShort = "Ᾰ"
            Case "Ά" : changeGreekVowelToShort = "Ᾰ"
            Case "Ὰ" : changeGreekVowelToShort = "Ᾰ"


            ' Eta has no breve form, so its short counterpart is epsilon; as the help text notes,
            ' η becomes ε rather than gaining a mark. Lowercase forms go to ε and capital forms to
            ' Ε.
            Case "η" : changeGreekVowelToShort = "ε"
            Case "ή" : changeGreekVowelToShort = "ε"
            Case "ὴ" : changeGreekVowelToShort = "ε"
            Case "ἡ" : changeGreekVowelToShort = "ε"
            Case "ἠ" : changeGreekVowelToShort = "ε"
            Case "ῆ" : changeGreekVowelToShort = "ε"
            Case "ῃ" : changeGreekVowelToShort = "ε"
            Case "ῄ" : changeGreekVowelToShort = "ε"
            Case "ῂ" : changeGreekVowelToShort = "ε"
            Case "Η" : changeGreekVowelToShort = "Ε"
            Case "Ή" : changeGreekVowelToShort = "Ε"
            Case "Ὴ" : changeGreekVowelToShort = "Ε"
            Case "Ἡ" : changeGreekVowelToShort = "Ε"
            Case "ῌ" : changeGreekVowelToShort = "Ε"
            Case "Ἠ" : changeGreekVowelToShort = "Ε"


            ' Iota works like alpha: the short, long, accented and breathing forms all become the
            ' bare short ῐ, or Ῐ for capitals.
            Case "ι" : changeGreekVowelToShort = "ῐ"
            Case "ῐ" : changeGreekVowelToShort = "ῐ"
            Case "ῑ" : changeGreekVowelToShort = "ῐ"
            Case "ῖ" : changeGreekVowelToShort = "ῐ"
            Case "ὶ" : changeGreekVowelToShort = "ῐ"
            Case "ἱ" : changeGreekVowelToShort = "ῐ"
            Case "ί" : changeGreekVowelToShort = "ῐ"
            Case "ἰ" : changeGreekVowelToShort = "ῐ"

            Case "Ι" : changeGreekVowelToShort = "Ῐ"
            Case "Ῐ" : changeGreekVowelToShort = "Ῐ"
            Case "Ῑ" : changeGreekVowelToShort = "Ῐ"
            Case "Ὶ" : changeGreekVowelToShort = "Ῐ"
            Case "Ἱ" : changeGreekVowelToShort = "Ῐ"
            Case "Ί" : changeGreekVowelToShort = "Ῐ"
            Case "Ἰ" : changeGreekVowelToShort = "Ῐ"

            ' The lowercase upsilon list also covers combined breathing-plus-accent forms such as
            ' ὕ and ὖ; all of them become ῠ.
            Case "υ" : changeGreekVowelToShort = "ῠ"
            Case "ῠ" : changeGreekVowelToShort = "ῠ"
            Case "ῡ" : changeGreekVowelToShort = "ῠ"
            Case "ύ" : changeGreekVowelToShort = "ῠ"
            Case "ὺ" : changeGreekVowelToShort = "ῠ"
            Case "ῦ" : changeGreekVowelToShort = "ῠ"
            Case "ὑ" : changeGreekVowelToShort = "ῠ"
            Case "ὒ" : changeGreekVowelToShort = "ῠ"
            Case "ὓ" : changeGreekVowelToShort = "ῠ"
            Case "ὔ" : changeGreekVowelToShort = "ῠ"
            Case "ὕ" : changeGreekVowelToShort = "ῠ"
            Case "ὖ" : changeGreekVowelToShort = "ῠ"
            Case "ὗ" : changeGreekVowelToShort = "ῠ"
            Case "ὐ" : changeGreekVowelToShort = "ῠ"

            Case "Υ" : changeGreekVowelToShort = "Ῠ"
            Case "Ῠ" : changeGreekVowelToShort = "Ῠ"
            Case "Ῡ" : changeGreekVowelToShort = "Ῠ"
            Case "Ύ" : changeGreekVowelToShort = "Ῠ"
            Case "Ὺ" : changeGreekVowelToShort = "Ῠ"
            Case "Ὑ" : changeGreekVowelToShort = "Ῠ"
            Case "Ὓ" : changeGreekVowelToShort = "Ῠ"
            Case "Ὕ" : changeGreekVowelToShort = "Ῠ"
            Case "Ὗ" : changeGreekVowelToShort = "Ῠ"

            ' Omega becomes omicron, mirroring eta to epsilon; ῳ and ῲ lose their iota subscript.
            Case "ω" : changeGreekVowelToShort = "ο"
            Case "ὠ" : changeGreekVowelToShort = "ο"
            Case "ὡ" : changeGreekVowelToShort = "ο"
            Case "ῶ" : changeGreekVowelToShort = "ο"
            Case "ώ" : changeGreekVowelToShort = "ο"
            Case "ῳ" : changeGreekVowelToShort = "ο"
            Case "ῲ" : changeGreekVowelToShort = "ο"

            Case "Ω" : changeGreekVowelToShort = "Ο"
            Case "Ὠ" : changeGreekVowelToShort = "Ο"
            Case "Ὡ" : changeGreekVowelToShort = "Ο"
            Case "Ώ" : changeGreekVowelToShort = "Ο"
            Case "ῼ" : changeGreekVowelToShort = "Ο"

            ' Anything not listed, including ε and ο themselves, consonants, strings longer than
            ' one character and an empty string, only pops up the help. The caller still gets the
            ' input back unchanged.
            Case Else
                showGreekSpecialCharactersShortcutsBox()
        End Select

    End Function

    ''' <summary>
    ''' Appends "·" without checking the input, so "λ" returns "λ·" and an empty string returns "·"
    ''' alone.
    ''' </summary>
    Function insertGreekRaisedDot(ByVal selectedLetterBehindCursor As String) As String
        insertGreekRaisedDot = selectedLetterBehindCursor & "·"
    End Function

    ''' <summary>
    ''' MsgBox is modal, so the shortcut action that triggered it waits until the user closes the
    ''' box. Each line pairs a key combination with the vowel forms it produces.
    ''' </summary>
    Sub showGreekSpecialCharactersShortcutsBox()
        MsgBox("Language must be set to Greek (Greece) to make this change.  Place the cursor immediately after the vowel you want to change. If the vowel form does not exist in Greek, no change can be made." & vbNewLine &
               "vowel then control / --» ᾺῈῸῚῪὰὲὸὶὺ" & vbNewLine &
               "vowel then control \ --» ΆΈΊΌΎάέίόύ" & vbNewLine &
               "vowel then control comma --» ἈἘἸὈἨὨῬἀἐἰὀὐἠὠῤ" & vbNewLine &
               "vowel then control . --»  ἉἙἹὉὙἩὩἁἑἱὁὑἡὡῥ" & vbNewLine &
               "vowel then Ctrl -  ---»  ᾱ ε-η, ῑ ο-ω, ῡ  NOTE: ε and ο change to η and ω to form the long vowel" & vbNewLine &
               "vowel then Ctrl =   ---»  ᾰ, η-ε, ῐ, ω-ο, ῠ  NOTE: η and ω change to ε and ο to form the short vowel" & vbNewLine &
               "vowel then control ] --» ᾶῖῦῆῶ" & vbNewLine &
               "vowel then control ' --»  ᾼῌῼᾳῃῳ" & vbNewLine &
               "control ; --» inserts ·" & vbNewLine)
    End Sub

#End Region

End Class
