Partial Public Class GetSpecialCharacters


#Region "Get Special Characters: Greek Module"


#Region "Greek Transformation Schemes"

 

    ''' <summary>
    ''' Returns the long form of one vowel. Any input that no Case matches, including an empty
    ''' string, comes back unchanged after the shortcuts help is shown.
    ''' </summary>
    Public Function changeGreekVowelToLong(ByVal selectedLetterBehindCursor As String) As String

        Dim VowelLong As String = selectedLetterBehindCursor
        Select Case selectedLetterBehindCursor

            ' Accents, breathings and iota subscript are dropped, since the macron letter carries
            ' none of them.
            Case "α" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            ' Letters that are already long map to themselves, so pressing again leaves them as
            ' they are and shows no help.
            Case "ᾱ" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            Case "ᾰ" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            Case "ὰ" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            Case "ἀ" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            Case "ά" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            Case "ἁ" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            Case "ᾶ" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            Case "ᾳ" : VowelLong = "ᾱ" 'alpha converted to alpha with macron
            Case "ᾱ" : VowelLong = "ᾱ" 'alpha converted to alpha with macron

            Case "Α" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron
            Case "Ᾱ" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron
            Case "Ᾰ" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron
            Case "Ὰ" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron
            Case "Ἀ" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron
            Case "Ά" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron
            Case "Ἁ" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron
            Case "ᾶ" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron
            Case "Ᾱ" : VowelLong = "Ᾱ" 'alpha converted to alpha with macron


            ' Only bare epsilon and omicron are lengthened. Their accented or breathing forms fall
            ' through to Case Else.
            Case "ε" : VowelLong = "η" 'epsilon converted to eta
            Case "Ε" : VowelLong = "Η" 'epsilon converted to eta

            Case "ι" : VowelLong = "ῑ"
            Case "ῑ" : VowelLong = "ῑ"
            Case "ῐ" : VowelLong = "ῑ"
            Case "ὶ" : VowelLong = "ῑ"
            Case "ὶ" : VowelLong = "ῑ"
            Case "ἰ" : VowelLong = "ῑ"
            Case "ί" : VowelLong = "ῑ"

            Case "Ι" : VowelLong = "Ῑ"
            Case "Ῑ" : VowelLong = "Ῑ"
            Case "Ῐ" : VowelLong = "Ῑ"
            Case "Ὶ" : VowelLong = "Ῑ"
            Case "Ὶ" : VowelLong = "Ῑ"
            Case "Ἰ" : VowelLong = "Ῑ"
            Case "Ί" : VowelLong = "Ῑ"

            Case "υ" : VowelLong = "ῡ"
            Case "ῡ" : VowelLong = "ῡ"
            Case "ῠ" : VowelLong = "ῡ"
            Case "ύ" : VowelLong = "ῡ"
            Case "ὺ" : VowelLong = "ῡ"
            Case "ῦ" : VowelLong = "ῡ"
            Case "ὑ" : VowelLong = "ῡ"
            Case "ὒ" : VowelLong = "ῡ"
            Case "ὓ" : VowelLong = "ῡ"
            Case "ὔ" : VowelLong = "ῡ"
            Case "ὕ" : VowelLong = "ῡ"
            Case "ὖ" : VowelLong = "ῡ"
            Case "ὗ" : VowelLong = "ῡ"
            Case "ὐ" : VowelLong = "ῡ"

            Case "Υ" : VowelLong = "Ῡ"
            Case "Ῡ" : VowelLong = "Ῡ"
            Case "Ῠ" : VowelLong = "Ῡ"
            Case "Ύ" : VowelLong = "Ῡ"
            Case "Ὺ" : VowelLong = "Ῡ"
            Case "Ὑ" : VowelLong = "Ῡ"
            Case "Ὓ" : VowelLong = "Ῡ"
            Case "Ὕ" : VowelLong = "Ῡ"
            Case "Ὗ" : VowelLong = "Ῡ"


            Case "ο" : VowelLong = "ω" 'omicron converted to omega
            Case "Ο" : VowelLong = "Ω" 'omicron converted to omega

            ' The help box is only a side effect; the caller still gets the original letter back.
            Case Else
                showGreekSpecialCharactersShortcutsBox()
        End Select

        Return VowelLong
    End Function
#End Region

 

#End Region


End Class
