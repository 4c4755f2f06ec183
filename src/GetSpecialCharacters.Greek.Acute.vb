Partial Public Class GetSpecialCharacters
    ''' <summary>
    ''' Returns the form of one Greek vowel with the acute accent in place of any grave, circumflex,
    ''' macron or breve. Any breathing mark and iota subscript are kept. For any input not listed
    ''' below, the shortcuts help box is shown and the input comes back as it was.
    ''' </summary>
    Public Function changeGreekVowelToAcute(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input means every path that does not set a new value returns the input
        ' unchanged. This covers Case Else, where the box is shown.
        Dim retStr As String = selectedLetterBehindCursor
        ' Only the first Case that matches runs. When entries are added or reordered, the earliest
        ' entry for a letter decides its result.
        Select Case selectedLetterBehindCursor
            Case "α" 'Greek alpha 
                retStr = "ά" 'Greek alpha with acute
            ' A letter that already has the acute maps to itself, so calling this twice on the
            ' same letter gives the same result. No help box is shown in that case.
            Case "ά" 'Greek alpha with acute
                retStr = "ά" 'Greek alpha with acute
            ' The grave (varia) is replaced, not stacked, so the result carries just one accent.
            ' For example, ὰ gives ά.
            Case "ὰ" 'Greek alpha with varia
                retStr = "ά" 'Greek alpha with acute
            ' The breathing mark is kept and only the accent is added. For example, ἁ gives ἅ, not
            ' plain ά.
            Case "ἁ" 'Greek alpha with dasia 
                retStr = "ἅ" 'Greek alpha with dasia acute
            Case "ἀ" 'Greek alpha with psili
                retStr = "ἄ" 'Greek alpha with psili acute
            ' Breathing plus grave becomes breathing plus acute. The grave is dropped while the
            ' psili stays.
            Case "ἂ" 'Greek alpha with psili varia
                retStr = "ἄ" 'Greek alpha with psili acute
            Case "ἃ" 'Greek alpha with dasia varia
                retStr = "ἅ" 'Greek alpha with dasia acute
            ' The vowel-length marks (vrachy and macron) are dropped, because the result is the
            ' plain acute form. The length mark is lost after this call.
            Case "ᾰ" 'Greek alpha with vrachy
                retStr = "ά" 'Greek alpha with acute
            Case "ᾱ" 'Greek alpha with macron
                retStr = "ά" 'Greek alpha with acute
            ' The circumflex (perispomeni) is replaced by the acute rather than combined with it.
            ' For example, ᾶ gives ά.
            Case "ᾶ" 'Greek alpha with perispomeni
                retStr = "ά" 'Greek alpha with acute
            ' The iota subscript (ypogegrammeni) is kept, so ᾳ gives ᾴ. The subscript forms below
            ' follow the same rule, also keeping any breathing.
            Case "ᾳ" 'Greek alpha with ypogegrammeni
                retStr = "ᾴ" 'Greek alpha with ypogegrammeni acute
            Case "ᾀ" 'Greek alpha with ypogegrammeni psili
                retStr = "ᾄ" 'Greek alpha with ypogegrammeni psili acute
            Case "ᾁ" 'Greek alpha with ypogegrammeni dasia
                retStr = "ᾅ" 'Greek alpha with ypogegrammeni dasia acute
            Case "ᾂ" 'Greek alpha with ypogegrammeni psili varia
                retStr = "ᾄ" 'Greek alpha with ypogegrammeni psili acute
            Case "ᾃ" 'Greek alpha with ypogegrammeni dasia varia
                retStr = "ᾅ" 'Greek alpha with ypogegrammeni dasia acute
            Case "ᾲ" 'Greek alpha with ypogegrammeni varia
                retStr = "ᾴ" 'Greek alpha with ypogegrammeni acute
            ' Circumflex with subscript becomes acute with subscript. The circumflex is dropped
            ' while the subscript stays.
            Case "ᾷ" 'Greek alpha with ypogegrammeni perispomeni
                retStr = "ᾴ" 'Greek alpha with ypogegrammeni acute
            ' Capitals follow the same rules as the small letters. Case is never changed, so a
            ' capital input always gives a capital result.
            Case "Α" 'Greek capital alpha 
                retStr = "Ά" 'Greek capital alpha with acute
            Case "Ά" 'Greek capital alpha with acute
                retStr = "Ά" 'Greek capital alpha with acute
            Case "Ὰ" 'Greek capital alpha with varia
                retStr = "Ά" 'Greek capital alpha with acute
            Case "Ἁ" 'Greek capital alpha with dasia 
                retStr = "Ἅ" 'Greek capital alpha with dasia acute
            Case "Ἀ" 'Greek capital alpha with psili
                retStr = "Ἄ" 'Greek capital alpha with psili acute
            Case "Ἂ" 'Greek capital alpha with psili varia
                retStr = "Ἄ" 'Greek capital alpha with psili acute
            Case "Ἃ" 'Greek capital alpha with dasia varia
                retStr = "Ἅ" 'Greek capital alpha with dasia acute
            Case "Ᾰ" 'Greek capital alpha with vrachy
                retStr = "Ά" 'Greek capital alpha with acute
            Case "Ᾱ" 'Greek capital alpha with macron
                retStr = "Ά" 'Greek capital alpha with acute
            ' On capitals the iota is written beside the letter (prosgegrammeni). It is kept
            ' together with the breathing, so ᾈ gives ᾌ.
            Case "ᾈ" 'Greek capital alpha with psili prosgegrammeni
                retStr = "ᾌ" 'Greek capital alpha with psili acute prosgegrammeni
            Case "ᾉ" 'Greek capital alpha with dasia prosgegrammeni
                retStr = "ᾍ" 'Greek capital alpha with dasia acute prosgegrammeni
            Case "ᾊ" 'Greek capital alpha with psili varia prosgegrammeni
                retStr = "ᾌ" 'Greek capital alpha with psili acute prosgegrammeni
            Case "ᾋ" 'Greek capital alpha with dasia varia prosgegrammeni
                retStr = "ᾍ" 'Greek capital alpha with dasia acute prosgegrammeni
            ' Epsilon and omicron have no iota-subscript entries. Only the plain, breathing and
            ' grave forms are listed for them.
            Case "ε" 'Greek epsilon 
                retStr = "έ" 'Greek epsilon with acute
            Case "ὲ" 'Greek epsilon with varia
                retStr = "έ" 'Greek epsilon with acute 
            Case "ἐ" 'Greek epsilon with psili
                retStr = "ἔ" 'Greek epsilon with psili acute
            Case "ἑ" 'Greek epsilon with dasia
                retStr = "ἕ" 'Greek epsilon with dasia acute
            Case "ἒ" 'Greek epsilon with varia psili
                retStr = "ἔ" 'Greek epsilon psili acute
            Case "ἓ" 'Greek epsilon varia dasia
                retStr = "ἕ" 'Greek epsilon dasia acute
            Case "Ε" 'Greek capital epsilon
                retStr = "Έ" 'Greek capital epsilon acute
            Case "Ἐ" 'Greek capital epsilon with psili
                retStr = "Ἔ" 'Greek capital epsilon with psili acute
            Case "Ἑ" 'Greek capital epsilon with dasia
                retStr = "Ἕ" 'Greek capital epsilon with dasia acute
            Case "Ἒ" 'Greek capital epsilon with psili varia
                retStr = "Ἔ" 'Greek capital epsilon with psili acute
            Case "Ἓ" 'Greek capital epsilon with dasia varia
                retStr = "Ἕ" 'Greek capital epsilon with dasia acute
            Case "η" 'Greek eta 
                retStr = "ή" 'Greek eta with acute
            Case "ἠ" 'Greek eta with psili
                retStr = "ἤ" 'Greek eta with psili acute
            Case "ἡ" 'Greek eta with dasia
                retStr = "ἥ" 'Greek eta with dasia acute
            Case "ἢ" 'Greek eta with psili varia
                retStr = "ἤ" 'Greek eta psili acute
            Case "ἣ" 'Greek eta with dasia varia
                retStr = "ἥ" 'Greek eta dasia acute
            Case "ῆ" 'Greek eta with perispomeni
                retStr = "ή" 'Greek eta with acute
            Case "ὴ" 'Greek eta with varia
                retStr = "ή" 'Greek eta with acute
            Case "ῃ" 'Greek eta with ypogegrammeni
                retStr = "ῄ" 'Greek eta with ypogegrammeni acute
            ' An eta that already has the acute and subscript maps to itself, like the other
            ' already-accented entries.
            Case "ῄ" 'Greek eta with ypogegrammeni acute
                retStr = "ῄ" 'Greek eta with ypogegrammeni acute
            Case "ᾐ" 'Greek eta with ypogegrammeni psili
                retStr = "ᾔ" 'Greek eta with ypogegrammeni psili acute
            Case "ᾑ" 'Greek eta with ypogegrammeni dasia
                retStr = "ᾕ" 'Greek eta with ypogegrammeni dasia acute
            Case "ᾒ" 'Greek eta with ypogegrammeni psili varia
                retStr = "ᾔ" 'Greek eta with ypogegrammeni psili acute
            Case "ᾓ" 'Greek eta with ypogegrammeni dasia varia
                retStr = "ᾕ" 'Greek eta with ypogegrammeni dasia acute
            Case "ῂ" 'Greek eta with ypogegrammeni varia
                retStr = "ῄ" 'Greek eta with ypogegrammeni acute
            Case "ῇ" 'Greek eta with ypogegrammeni perispomeni
                retStr = "ῄ" 'Greek eta with ypogegrammeni acute
            Case "Η" 'Greek capital eta 
                retStr = "Ή" 'Greek capital eta with acute
            Case "Ὴ" 'Greek capital eta with varia
                retStr = "Ή" 'Greek capital eta with acute
            Case "Ἡ" 'Greek capital eta with dasia
                retStr = "Ἥ" 'Greek capital eta with dasia acute
            Case "Ἢ" 'Greek capital eta with psili varia
                retStr = "Ἤ" 'Greek capital eta with psili acute
            Case "Ἣ" 'Greek capital eta with dasia varia
                retStr = "Ἥ" 'Greek capital eta with dasia acute
            Case "ᾘ" 'Greek capital eta with psili prosgegrammeni
                retStr = "ᾜ" 'Greek capital eta with psili acute prosgegrammeni
            Case "ᾙ" 'Greek capital eta with dasia prosgegrammeni
                retStr = "ᾝ" 'Greek capital eta with dasia acute prosgegrammeni
            ' Iota and ypsilon with a diaeresis have no entry here. They fall through to Case Else
            ' and bring up the help box.
            Case "ι" 'Greek iota 
                retStr = "ί" 'Greek iota with acute
            Case "ί" 'Greek iota with tonos
                retStr = "ί" 'Greek iota with acute
            Case "ὶ" 'Greek iota with varia
                retStr = "ί" 'Greek iota with acute
            Case "ἰ" 'Greek iota with psili
                retStr = "ἴ" 'Greek iota with psili acute
            Case "ἱ" 'Greek iota with dasia
                retStr = "ἵ" 'Greek iota with dasia acute
            Case "ἲ" 'Greek iota with psili varia
                retStr = "ἴ" 'Greek iota with psili acute
            Case "ἳ" 'Greek iota with dasia varia
                retStr = "ἵ" 'Greek iota with dasia acute
            Case "ῐ" 'Greek iota with vrachy
                retStr = "ί" 'Greek iota with acute
            Case "ῑ" 'Greek iota with macron
                retStr = "ί" 'Greek iota with acute
            Case "ῖ" 'Greek iota with perispomeni
                retStr = "ί" 'Greek iota with acute
            Case "Ι" 'Greek capital iota
                retStr = "Ί" 'Greek capital iota with acute
            Case "Ἰ" 'Greek capital iota with psili 
                retStr = "Ἴ" 'Greek capital iota with psili acute
            Case "Ἱ" 'Greek capital iota with dasia
                retStr = "Ἵ" 'Greek capital iota with dasia acute
            Case "Ἲ" 'Greek capital iota with psili varia
                retStr = "Ἴ" 'Greek capital iota with psili acute
            Case "Ἳ" 'Greek capital iota with dasia varia
                retStr = "Ἵ" 'Greek capital iota with dasia acute
            Case "Ῐ" 'Greek capital iota with vrachy
                retStr = "Ί" 'Greek capital iota with acute
            Case "Ῑ" 'Greek capital iota with macron
                retStr = "Ί" 'Greek capital iota with acute
            Case "ο" 'Greek omicron
                retStr = "ό" 'Greek omicron with acute 
            Case "ὸ" 'Greek omicron with varia
                retStr = "ό" 'Greek omicron with acute
            Case "ὀ" 'Greek omicron with psili
                retStr = "ὄ" 'Greek omicron with psili acute
            Case "ὁ" 'Greek omicron with dasia
                retStr = "ὅ" 'Greek omicron with dasia acute
            Case "ὂ" 'Greek omicron with psili varia
                retStr = "ὄ" 'Greek omicron with psili acute
            Case "ὃ" 'Greek omicron with dasia varia
                retStr = "ὅ" 'Greek omicron with dasia acute
            Case "Ο" 'Greek capital omicron 
                retStr = "Ό" 'Greek capital omicron with acute
            Case "Ὸ" 'Greek capital omicron with varia
                retStr = "Ό" 'Greek capital omicron with acute
            Case "Ὀ" 'Greek capital omicron with psili
                retStr = "Ὄ" 'Greek capital omicron with psili acute
            Case "Ὁ" 'Greek capital omicron with dasia
                retStr = "Ὅ" 'Greek capital omicron with dasia acute
            Case "Ὂ" 'Greek capital omicron with psili varia
                retStr = "Ὄ" 'Greek capital omicron with psili acute
            Case "Ὃ" 'Greek capital omicron with dasia varia
                retStr = "Ὅ" 'Greek capital omicron with dasia acute
            Case "υ" 'Greek ypsilon 
                retStr = "ύ" 'Greek ypsilon with tonos
            Case "ὺ" 'Greek ypsilon with varia
                retStr = "ύ" 'Greek ypsilon with acute
            Case "ὐ" 'Greek ypsilon with psili
                retStr = "ὔ" 'Greek ypsilon with psili acute
            Case "ὑ" 'Greek ypsilon with dasia
                retStr = "ὕ" 'Greek ypsilon with dasia acute
            Case "ὒ" 'Greek ypsilon with psili varia
                retStr = "ὔ" 'Greek ypsilon with psili acute
            Case "ὓ" 'Greek ypsilon with dasia varia
                retStr = "ὕ" 'Greek ypsilon with dasia acute
            Case "ῠ" 'Greek ypsilon with vrachy
                retStr = "ύ" 'Greek ypsilon with tonos
            Case "ῡ" 'Greek ypsilon with macron
                retStr = "ύ" 'Greek ypsilon with tonos
            Case "Υ" 'Greek capital ypsilon
                retStr = "Ύ" 'Greek capital ypsilon with acute
            Case "Ὺ" 'Greek capital ypsilon with varia
                retStr = "Ύ" 'Greek capital ypsilon with acute
            Case "Ὑ" 'Greek capital ypsilon with dasia
                retStr = "Ὕ" 'Greek capital ypsilon with dasia acute
            Case "Ὺ" 'Greek capital ypsilon with varia
                retStr = "Ύ" 'Greek capital ypsilon with acute
            Case "Ῠ" 'Greek capital ypsilon with vrachy
                retStr = "Ύ" 'Greek capital ypsilon with acute
            Case "Ῡ" 'Greek capital ypsilon with macron
                retStr = "Ύ" 'Greek capital ypsilon with acute
            Case "ω" 'Greek omega 
                retStr = "ώ" 'Greek omega with acute
            Case "ώ" 'Greek omega with tonos
                retStr = "ώ" 'Greek omega with acute
            Case "ὠ" 'Greek omega with psili
                retStr = "ὤ" 'Greek omega with psili acute
            Case "ὡ" 'Greek omega with dasia
                retStr = "ὥ" 'Greek omega with dasia acute
            Case "ὢ" 'Greek omega with psili varia
                retStr = "ὤ" 'Greek omega with psili acute
            Case "ὣ" 'Greek omega with dasia varia
                retStr = "ὥ" 'Greek omega with dasia acute
            Case "ὼ" 'Greek omega with varia
                retStr = "ώ" 'Greek omega with acute
            Case "ῶ" 'Greek omega with perispomeni
                retStr = "ώ" 'Greek omega with acute
            Case "ῳ" 'Greek omega with ypogegrammeni
                retStr = "ῴ" 'Greek omega with ypogegrammeni acute
            Case "ᾠ" 'Greek omega with ypogegrammeni psili
                retStr = "ᾤ" 'Greek omega with ypogegrammeni psili acute
            Case "ᾡ" 'Greek omega with ypogegrammeni dasia 
                retStr = "ᾥ" 'Greek omega with ypogegrammeni dasia acute
            Case "ᾢ" 'Greek omega with ypogegrammeni psili varia
                retStr = "ᾤ" 'Greek omega with ypogegrammeni psili acute
            Case "ᾣ" 'Greek omega with ypogegrammeni dasia varia
                retStr = "ᾥ" 'Greek omega with ypogegrammeni dasia acute
            Case "Ω" 'Greek capital omega
                retStr = "Ώ" 'Greek capital omega with acute
            Case "Ὠ" 'Greek capital omega with psili
                retStr = "Ὤ" 'Greek capital omega with psili acute
            Case "Ὡ" 'Greek capital omega with dasia
                retStr = "Ὥ" 'Greek capital omega with dasia acute
            Case "Ὢ" 'Greek capital omega with psili varia
                retStr = "Ὤ" 'Greek capital omega with psili acute 
            Case "Ὣ" 'Greek capital omega with dasia varia
                retStr = "Ὥ" 'Greek capital omega with dasia acute
            Case "Ὼ" 'Greek capital omega with varia
                retStr = "Ώ" 'Greek capital omega with acute
            Case "ᾨ" 'Greek capital omega with psili prosgegrammeni
                retStr = "ᾬ" 'Greek capital omega with psili acute prosgegrammeni
            Case "ᾩ" 'Greek capital omega with dasia prosgegrammeni
                retStr = "ᾭ" 'Greek capital omega with dasia acute prosgegrammeni
            Case "ᾪ" 'Greek capital omega with psili varia prosgegrammeni
                retStr = "ᾬ" 'Greek capital omega with psili acute prosgegrammeni
            Case "ᾫ" 'Greek capital omega with dasia varia prosgegrammeni
                retStr = "ᾭ" 'Greek capital omega with dasia acute prosgegrammeni
            ' Everything not listed above reaches this branch. That includes consonants, Latin
            ' letters, punctuation, strings longer than one character, an empty string, and
            ' Nothing, which VB compares as equal to an empty string.
            Case Else
                ' The help box is a side effect of this call. Callers cannot tell this branch
                ' apart from an already-accented letter by comparing the result with the input,
                ' because both return the input unchanged.
                showGreekSpecialCharactersShortcutsBox()
        End Select
        ' The single return point means callers always get a string back. That string is either
        ' the mapped vowel or the original input, including Nothing when Nothing was passed in.
        Return retStr
    End Function
End Class
