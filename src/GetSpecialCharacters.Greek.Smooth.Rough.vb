Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Returns the smooth-breathing form of a single Greek letter, keeping its accent and iota
    ''' subscript where the table has one. Input with no Case opens the shortcuts box and comes back
    ''' unchanged.
    ''' </summary>
    Public Function changeGreekVowelToSmooth(ByVal selectedLetterBehindCursor As String) As String
        ' Starting from the input lets the Case Else path return the letter as it was passed in,
        ' with no second assignment.
        Dim smoothLetter As String = selectedLetterBehindCursor
        ' Select Case uses the first Case whose string matches and skips any later Case with the
        ' same string. Moving an entry higher can change what a letter returns.
        Select Case selectedLetterBehindCursor
            ' Trace for plain alpha: "α" matches this first case, smoothLetter becomes "ἀ", no
            ' later case is tried, and the function returns that one character without opening the
            ' help box.
            Case "α" : smoothLetter = "ἀ"
            ' Letters that already carry smooth breathing map to themselves. They return as they
            ' are instead of falling to Case Else and opening the help box.
            Case "ἀ" : smoothLetter = "ἀ"
            ' Grave and acute on a bare alpha are kept and the smooth breathing is added, so "ὰ"
            ' gives "ἂ" and "ά" gives "ἄ".
            Case "ὰ" : smoothLetter = "ἂ"
            Case "ά" : smoothLetter = "ἄ"
            ' Rough breathing is swapped for smooth and any accent is kept, so rough plus acute
            ' becomes smooth plus acute.
            Case "ἁ" : smoothLetter = "ἀ"
            Case "ἃ" : smoothLetter = "ἂ"
            Case "ἅ" : smoothLetter = "ἄ"
            ' An alpha with smooth breathing and acute is returned as it is, so it does not fall
            ' through to Case Else and open the box.
            Case "ἄ" : smoothLetter = "ἄ"
            Case "ἇ" : smoothLetter = "ἆ"
            ' Rough alpha with iota subscript keeps the subscript and any accent, and only the
            ' breathing changes, e.g. "ᾅ" gives "ᾄ" and "ᾇ" gives "ᾆ".
            Case "ᾁ" : smoothLetter = "ᾀ"
            Case "ᾃ" : smoothLetter = "ᾂ"
            Case "ᾅ" : smoothLetter = "ᾄ"
            Case "ᾇ" : smoothLetter = "ᾆ"
            Case "ᾁ" : smoothLetter = "ᾀ"

            ' Length marks are dropped, so both "ᾱ" and "ᾰ" give the plain smooth "ἀ". A
            ' circumflex is kept instead, so "ᾶ" gives "ἆ".
            Case "ᾱ" : smoothLetter = "ἀ"
            Case "ᾰ" : smoothLetter = "ἀ"
            Case "ᾶ" : smoothLetter = "ἆ"
            ' Alpha with iota subscript and no breathing gains smooth breathing and keeps the
            ' subscript and any accent: "ᾳ" gives "ᾀ" and "ᾴ" gives "ᾄ".
            Case "ᾳ" : smoothLetter = "ᾀ"
            Case "ᾲ" : smoothLetter = "ᾂ"
            Case "ᾴ" : smoothLetter = "ᾄ"
            Case "ᾇ" : smoothLetter = "ᾆ"

            ' Capitals map to capitals, so case is kept: "Ά" gives "Ἄ", and rough "Ἅ" gives smooth
            ' "Ἄ".
            Case "Α" : smoothLetter = "Ἀ"
            Case "A" : smoothLetter = "Ἀ"
            Case "Ὰ" : smoothLetter = "Ἂ"
            Case "Ά" : smoothLetter = "Ἄ"
            Case "Ἁ" : smoothLetter = "Ἀ"
            Case "Ἃ" : smoothLetter = "Ἂ"
            Case "Ἅ" : smoothLetter = "Ἄ"
            Case "Ἇ" : smoothLetter = "Ἆ"

            ' Iota subscripts
            Case "ᾼ" : smoothLetter = "ᾈ"
            ' Capital alpha with iota and rough breathing keeps the iota and the accent, so "ᾍ"
            ' gives "ᾌ".
            Case "ᾉ" : smoothLetter = "ᾈ"
            Case "ᾋ" : smoothLetter = "ᾊ"
            Case "ᾍ" : smoothLetter = "ᾌ"
            Case "ᾏ" : smoothLetter = "ᾎ"

            ' Epsilon appears in this table only with plain, grave, acute and rough forms, and has
            ' no circumflex or iota subscript case.
            Case "ε" : smoothLetter = "ἐ"
            Case "έ" : smoothLetter = "ἔ"
            Case "ὲ" : smoothLetter = "ἒ"
            Case "ἑ" : smoothLetter = "ἐ"
            Case "ἓ" : smoothLetter = "ἒ"
            Case "ἕ" : smoothLetter = "ἔ"

            ' Consonants have no precomposed breathing form, so a mark is appended and the result
            ' is two characters: "β" in gives "βʼ" out. Callers that replace exactly one character
            ' must allow for the longer string.
            Case "Β" : smoothLetter = "Βʼ"
            ' Each lowercase consonant follows its capital, and both get the same appended mark,
            ' so "δ" gives "δʼ" and "Δ" gives "Δʼ".
            Case "β" : smoothLetter = "βʼ"
            Case "Γ" : smoothLetter = "Γʼ"
            Case "γ" : smoothLetter = "γʼ"
            Case "Δ" : smoothLetter = "Δʼ"
            Case "δ" : smoothLetter = "δʼ"
            Case "Ζ" : smoothLetter = "Ζʼ"
            Case "ζ" : smoothLetter = "ζʼ"
            Case "Θ" : smoothLetter = "Θʼ"
            Case "θ" : smoothLetter = "θʼ"
            Case "Κ" : smoothLetter = "Κʼ"
            Case "κ" : smoothLetter = "κʼ"
            Case "Λ" : smoothLetter = "Λʼ"
            Case "λ" : smoothLetter = "λʼ"
            Case "Μ" : smoothLetter = "Μʼ"
            Case "μ" : smoothLetter = "μʼ"
            Case "Ν" : smoothLetter = "Νʼ"
            Case "ν" : smoothLetter = "νʼ"
            Case "Π" : smoothLetter = "Πʼ"
            Case "π" : smoothLetter = "πʼ"
            ' Capital rho takes the appended mark like the other consonants. Lowercase rho has its
            ' own case near the end of the Select and gets the one-character "ῤ".
            Case "Ρ" : smoothLetter = "Ρʼ"
            Case "Σ" : smoothLetter = "Σʼ"
            Case "σ" : smoothLetter = "σʼ"
            Case "Τ" : smoothLetter = "Τʼ"
            Case "τ" : smoothLetter = "τʼ"
            Case "Φ" : smoothLetter = "Φʼ"
            Case "φ" : smoothLetter = "φʼ"
            Case "Χ" : smoothLetter = "Χʼ"
            Case "χ" : smoothLetter = "χʼ"
            Case "Ψ" : smoothLetter = "Ψʼ"
            Case "ψ" : smoothLetter = "ψʼ"

            ' Capital epsilon follows the same plain, grave, acute and rough pattern as the
            ' lowercase block above, e.g. "Ἕ" gives "Ἔ".
            Case "Ε" : smoothLetter = "Ἐ"
            Case "Ὲ" : smoothLetter = "Ἒ"
            Case "Έ" : smoothLetter = "Ἔ"
            Case "Ἑ" : smoothLetter = "Ἐ"
            Case "Ἓ" : smoothLetter = "Ἒ"
            Case "Ἕ" : smoothLetter = "Ἔ"

            ' Eta's plain, grave, acute, circumflex, rough and iota-subscript forms all lead to a
            ' smooth eta, with the other marks kept.
            Case "η" : smoothLetter = "ἠ"
            Case "ἠ" : smoothLetter = "ἠ"
            Case "ὴ" : smoothLetter = "ἢ"
            Case "ή" : smoothLetter = "ἤ"
            Case "ἡ" : smoothLetter = "ἠ"
            Case "ἣ" : smoothLetter = "ἢ"
            Case "ἥ" : smoothLetter = "ἤ"
            Case "ῆ" : smoothLetter = "ἦ"
            Case "ἧ" : smoothLetter = "ἦ"
            ' Without a breathing, the iota-subscript forms gain smooth breathing and keep their
            ' accent: "ῄ" gives "ᾔ".
            Case "ῃ" : smoothLetter = "ᾐ"
            Case "ῂ" : smoothLetter = "ᾒ"
            Case "ῄ" : smoothLetter = "ᾔ"

            ' Rough eta with iota subscript swaps only the breathing, so "ᾕ" gives "ᾔ".
            Case "ᾑ" : smoothLetter = "ᾐ"
            Case "ᾓ" : smoothLetter = "ᾒ"
            Case "ᾕ" : smoothLetter = "ᾔ"

            ' Rough circumflex eta with iota subscript follows the same rule: "ᾗ" gives "ᾖ".
            Case "ᾗ" : smoothLetter = "ᾖ"

            ' Capital eta mirrors the lowercase set, with its iota forms listed separately below;
            ' "Ή" gives "Ἤ".
            Case "Η" : smoothLetter = "Ἠ"
            Case "Ὴ" : smoothLetter = "Ἢ"
            Case "Ή" : smoothLetter = "Ἤ"
            Case "Ἡ" : smoothLetter = "Ἠ"
            Case "Ἣ" : smoothLetter = "Ἢ"
            Case "Ἥ" : smoothLetter = "Ἤ"
            Case "Ἧ" : smoothLetter = "Ἦ"

            ' Iota subscripts
            Case "ᾙ" : smoothLetter = "ᾘ"
            Case "ᾛ" : smoothLetter = "ᾚ"
            Case "ᾝ" : smoothLetter = "ᾜ"
            Case "ᾟ" : smoothLetter = "ᾞ"

            ' As with alpha, the length-marked "ῐ" and "ῑ" lose their mark and give plain "ἰ".
            ' Grave, acute and circumflex are kept, so "ῖ" gives "ἶ".
            Case "ι" : smoothLetter = "ἰ"
            Case "ἰ" : smoothLetter = "ἰ"
            Case "ὶ" : smoothLetter = "ἲ"
            Case "ί" : smoothLetter = "ἴ"
            Case "ἵ" : smoothLetter = "ἴ"
            Case "ῖ" : smoothLetter = "ἶ"
            Case "ἱ" : smoothLetter = "ἰ"
            Case "ἳ" : smoothLetter = "ἲ"
            Case "ἵ" : smoothLetter = "ἴ"
            Case "ἷ" : smoothLetter = "ἶ"
            Case "ῐ" : smoothLetter = "ἰ"
            Case "ῑ" : smoothLetter = "ἰ"
            Case "ῖ" : smoothLetter = "ἰ"
            Case "ἲ" : smoothLetter = "ἲ"

            ' Capital iota mirrors the lowercase block, including the length-marked "Ῐ" and "Ῑ",
            ' which give "Ἰ".
            Case "Ι" : smoothLetter = "Ἰ"
            Case "Ἰ" : smoothLetter = "Ἰ"
            Case "Ὶ" : smoothLetter = "Ἲ"
            Case "Ί" : smoothLetter = "Ἴ"
            Case "Ἱ" : smoothLetter = "Ἰ"
            Case "Ἳ" : smoothLetter = "Ἲ"
            Case "Ἵ" : smoothLetter = "Ἴ"
            Case "Ἷ" : smoothLetter = "Ἶ"
            Case "Ῐ" : smoothLetter = "Ἰ"
            Case "Ῑ" : smoothLetter = "Ἰ"
            Case "Ἲ" : smoothLetter = "Ἲ"
            Case "Ἵ" : smoothLetter = "Ἴ"

            ' Omicron, like epsilon, has only plain, grave, acute and rough cases; "ὅ" gives "ὄ".
            Case "ο" : smoothLetter = "ὀ"
            Case "ὸ" : smoothLetter = "ὂ"
            Case "ό" : smoothLetter = "ὄ"
            Case "ὁ" : smoothLetter = "ὀ"
            Case "ὃ" : smoothLetter = "ὂ"
            Case "ὅ" : smoothLetter = "ὄ"

            Case "Ο" : smoothLetter = "Ὀ"
            Case "Ὸ" : smoothLetter = "Ὂ"
            Case "Ό" : smoothLetter = "Ὄ"
            Case "Ὁ" : smoothLetter = "Ὀ"
            Case "Ὃ" : smoothLetter = "Ὂ"
            Case "Ὅ" : smoothLetter = "Ὄ"

            ' Only lowercase upsilon has cases in this function, so a capital "Υ" reaches Case
            ' Else and comes back unchanged.
            Case "υ" : smoothLetter = "ὐ"
            Case "ὺ" : smoothLetter = "ὒ"
            Case "ύ" : smoothLetter = "ὔ"
            Case "ῦ" : smoothLetter = "ὖ"

            Case "ὑ" : smoothLetter = "ὐ"
            Case "ὓ" : smoothLetter = "ὒ"
            Case "ὕ" : smoothLetter = "ὔ"
            Case "ὗ" : smoothLetter = "ὖ"

            ' Omega covers plain, accented, rough and iota-subscript forms. Subscripts are kept,
            ' so "ῳ" gives "ᾠ" and "ῴ" gives "ᾤ".
            Case "ω" : smoothLetter = "ὠ"
            Case "ὠ" : smoothLetter = "ὠ"
            Case "ώ" : smoothLetter = "ὤ"
            Case "ῶ" : smoothLetter = "ὦ"
            Case "ῳ" : smoothLetter = "ᾠ"
            Case "ὼ" : smoothLetter = "ὢ"
            Case "ώ" : smoothLetter = "ὤ"
            Case "ὡ" : smoothLetter = "ὠ"
            Case "ὣ" : smoothLetter = "ὢ"
            Case "ὥ" : smoothLetter = "ὤ"
            Case "ὧ" : smoothLetter = "ὦ"
            Case "ῳ" : smoothLetter = "ᾠ"
            Case "ᾡ" : smoothLetter = "ᾠ"
            Case "ᾣ" : smoothLetter = "ᾢ"
            Case "ᾥ" : smoothLetter = "ᾤ"
            Case "ῲ" : smoothLetter = "ᾢ"
            Case "ῴ" : smoothLetter = "ᾤ"
            Case "ᾧ" : smoothLetter = "ᾦ"
            Case "ῶ" : smoothLetter = "ὦ"

            ' For capital omega, plain, accented and rough forms become smooth, and the iota forms
            ' keep their iota, e.g. "ῼ" gives "ᾨ".
            Case "Ω" : smoothLetter = "Ὠ"
            Case "Ὼ" : smoothLetter = "Ὢ"
            Case "Ω" : smoothLetter = "Ὠ"
            Case "Ὼ" : smoothLetter = "Ὢ"
            Case "Ώ" : smoothLetter = "Ὤ"
            Case "ῼ" : smoothLetter = "ᾨ"
            Case "Ὼ" : smoothLetter = "ᾪ"
            Case "Ὡ" : smoothLetter = "Ὠ"
            Case "Ὣ" : smoothLetter = "Ὢ"
            Case "Ὥ" : smoothLetter = "Ὤ"
            Case "Ὧ" : smoothLetter = "Ὦ"
            Case "ᾩ" : smoothLetter = "ᾨ"
            Case "ᾫ" : smoothLetter = "ᾪ"
            Case "ᾭ" : smoothLetter = "ᾬ"
            Case "ᾯ" : smoothLetter = "ᾮ"
            Case "ῼ" : smoothLetter = "ᾨ"

            ' Lowercase rho gets a precomposed smooth form one character long, and rough "ῥ" is
            ' turned into smooth "ῤ" as well.
            Case "ρ" : smoothLetter = "ῤ"
            Case "ῥ" : smoothLetter = "ῤ"

            Case Else
                ' Also reached for non-Greek text and for strings longer than one character. The
                ' box opens on every such call.
                showGreekSpecialCharactersShortcutsBox()
        End Select
        ' Returns one character for a matched vowel, two for a matched consonant, or the input
        ' unchanged.
        Return smoothLetter
    End Function

    ''' <summary>
    ''' Returns the rough-breathing form of a single Greek letter, keeping its accent and iota
    ''' subscript where the table has one; ρ and Ρ give ῥ and Ῥ. Input with no Case opens the
    ''' shortcuts box and comes back unchanged.
    ''' </summary>
    Public Function changeGreekVowelToRough(ByVal selectedLetterBehindCursor As String) As String
        ' This follows the smooth function: the input is the default result, and Case Else returns
        ' it unchanged after the help box closes.
        Dim roughLetter As String = selectedLetterBehindCursor
        ' The first matching case wins here as well, so adding a case above an existing one with
        ' the same string would change what that letter returns.
        Select Case selectedLetterBehindCursor
            Case "α" : roughLetter = "ἁ"
            ' Letters that already carry rough breathing map to themselves.
            Case "ἁ" : roughLetter = "ἁ"
            ' The accent is kept and rough breathing is added: "ὰ" gives "ἃ" and "ά" gives "ἅ".
            Case "ὰ" : roughLetter = "ἃ"
            Case "ά" : roughLetter = "ἅ"
            ' Smooth breathing is swapped for rough and any accent is kept.
            Case "ἀ" : roughLetter = "ἁ"
            Case "ἂ" : roughLetter = "ἃ"
            Case "ἄ" : roughLetter = "ἅ"
            ' Rough-acute alpha maps to itself, so it is returned as it is and does not open the
            ' help box.
            Case "ἅ" : roughLetter = "ἅ"
            Case "ἆ" : roughLetter = "ἇ"
            ' Smooth alpha with iota subscript keeps the subscript: "ᾀ" gives "ᾁ" and "ᾄ" gives
            ' "ᾅ".
            Case "ᾀ" : roughLetter = "ᾁ"
            Case "ᾂ" : roughLetter = "ᾃ"
            Case "ᾄ" : roughLetter = "ᾅ"
            Case "ᾆ" : roughLetter = "ᾇ"

            ' Length marks are dropped here too, so "ᾱ" and "ᾰ" both give "ἁ". The circumflex on
            ' "ᾶ" is kept, giving "ἇ".
            Case "ᾱ" : roughLetter = "ἁ"
            Case "ᾰ" : roughLetter = "ἁ"
            Case "ᾶ" : roughLetter = "ἇ"
            Case "ᾳ" : roughLetter = "ᾁ"
            Case "ᾲ" : roughLetter = "ᾃ"
            Case "ᾴ" : roughLetter = "ᾅ"

            ' Capital alpha forms keep their case and accent; "Ἄ" gives "Ἅ".
            Case "Α" : roughLetter = "Ἁ"
            Case "A" : roughLetter = "Ἁ"
            Case "Ὰ" : roughLetter = "Ἃ"
            Case "Ά" : roughLetter = "Ἅ"
            Case "Ἀ" : roughLetter = "Ἁ"
            Case "Ἂ" : roughLetter = "Ἃ"
            Case "Ἄ" : roughLetter = "Ἅ"
            Case "Ἆ" : roughLetter = "Ἇ"

            ' Iota subscripts
            Case "ᾼ" : roughLetter = "ᾉ"
            Case "ᾈ" : roughLetter = "ᾉ"
            Case "ᾊ" : roughLetter = "ᾋ"
            Case "ᾌ" : roughLetter = "ᾍ"
            Case "ᾎ" : roughLetter = "ᾏ"

            ' Smooth epsilon forms swap to rough and the accent stays, so "ἔ" gives "ἕ".
            Case "ε" : roughLetter = "ἑ"
            Case "έ" : roughLetter = "ἕ"
            Case "ὲ" : roughLetter = "ἓ"
            Case "ἐ" : roughLetter = "ἑ"
            Case "ἒ" : roughLetter = "ἓ"
            Case "ἔ" : roughLetter = "ἕ"

            ' Consonants other than rho have no precomposed breathing form, so a mark is appended
            ' and the result is two characters: "β" in gives "βʽ" out.
            Case "Β" : roughLetter = "Βʽ"
            Case "β" : roughLetter = "βʽ"
            Case "Γ" : roughLetter = "Γʽ"
            Case "γ" : roughLetter = "γʽ"
            Case "Δ" : roughLetter = "Δʽ"
            Case "δ" : roughLetter = "δʽ"
            Case "Ζ" : roughLetter = "Ζʽ"
            Case "ζ" : roughLetter = "ζʽ"
            Case "Θ" : roughLetter = "Θʽ"
            Case "θ" : roughLetter = "θʽ"
            Case "Κ" : roughLetter = "Κʽ"
            Case "κ" : roughLetter = "κʽ"
            Case "Λ" : roughLetter = "Λʽ"
            Case "λ" : roughLetter = "λʽ"
            Case "Μ" : roughLetter = "Μʽ"
            Case "μ" : roughLetter = "μʽ"
            Case "Ν" : roughLetter = "Νʽ"
            Case "ν" : roughLetter = "νʽ"
            Case "Π" : roughLetter = "Πʽ"
            Case "π" : roughLetter = "πʽ"
            ' Unlike the smooth function, both rho cases get a precomposed rough letter, so "Ρ"
            ' gives "Ῥ" and the result stays one character long.
            Case "Ρ" : roughLetter = "Ῥ"
            Case "ρ" : roughLetter = "ῥ"
            Case "Σ" : roughLetter = "Σʽ"
            Case "σ" : roughLetter = "σʽ"
            Case "Τ" : roughLetter = "Τʽ"
            Case "τ" : roughLetter = "τʽ"
            Case "Φ" : roughLetter = "Φʽ"
            Case "φ" : roughLetter = "φʽ"
            Case "Χ" : roughLetter = "Χʽ"
            Case "χ" : roughLetter = "χʽ"
            Case "Ψ" : roughLetter = "Ψʽ"
            Case "ψ" : roughLetter = "ψʽ"

            Case "Ε" : roughLetter = "Ἑ"
            Case "Ὲ" : roughLetter = "Ἓ"
            Case "Έ" : roughLetter = "Ἕ"
            Case "Ἐ" : roughLetter = "Ἑ"
            Case "Ἒ" : roughLetter = "Ἓ"
            Case "Ἔ" : roughLetter = "Ἕ"

            ' Eta, with or without an accent or smooth breathing, becomes rough eta with the
            ' accent kept: "ἤ" gives "ἥ" and "ῆ" gives "ἧ".
            Case "η" : roughLetter = "ἡ"
            Case "ἡ" : roughLetter = "ἡ"
            Case "ὴ" : roughLetter = "ἣ"
            Case "ή" : roughLetter = "ἥ"
            Case "ἠ" : roughLetter = "ἡ"
            Case "ἢ" : roughLetter = "ἣ"
            Case "ἤ" : roughLetter = "ἥ"
            Case "ῆ" : roughLetter = "ἧ"
            Case "ἦ" : roughLetter = "ἧ"
            ' Eta with iota subscript keeps the subscript and gains rough breathing, so "ῂ" gives
            ' "ᾓ".
            Case "ῃ" : roughLetter = "ᾑ"
            Case "ῂ" : roughLetter = "ᾓ"
            Case "ῄ" : roughLetter = "ᾕ"

            Case "ᾐ" : roughLetter = "ᾑ"
            Case "ᾒ" : roughLetter = "ᾓ"
            Case "ᾔ" : roughLetter = "ᾕ"

            Case "ᾖ" : roughLetter = "ᾗ"

            Case "Η" : roughLetter = "Ἡ"
            Case "Ὴ" : roughLetter = "Ἣ"
            Case "Ή" : roughLetter = "Ἥ"
            Case "Ἠ" : roughLetter = "Ἡ"
            Case "Ἢ" : roughLetter = "Ἣ"
            Case "Ἤ" : roughLetter = "Ἥ"
            Case "Ἦ" : roughLetter = "Ἧ"

            ' Iota subscripts
            Case "ᾘ" : roughLetter = "ᾙ"
            Case "ᾚ" : roughLetter = "ᾛ"
            Case "ᾜ" : roughLetter = "ᾝ"
            Case "ᾞ" : roughLetter = "ᾟ"

            ' Iota follows the alpha rules. The length marks on "ῐ" and "ῑ" are dropped, giving
            ' "ἱ", while "ἶ" keeps its circumflex and gives "ἷ".
            Case "ι" : roughLetter = "ἱ"
            Case "ἱ" : roughLetter = "ἱ"
            Case "ὶ" : roughLetter = "ἳ"
            Case "ί" : roughLetter = "ἵ"
            Case "ἴ" : roughLetter = "ἵ"
            Case "ῖ" : roughLetter = "ἷ"
            Case "ἰ" : roughLetter = "ἱ"
            Case "ἲ" : roughLetter = "ἳ"
            Case "ἶ" : roughLetter = "ἷ"
            Case "ῐ" : roughLetter = "ἱ"
            Case "ῑ" : roughLetter = "ἱ"
            Case "ἳ" : roughLetter = "ἳ"

            ' Capital iota mirrors the lowercase block; "Ἴ" gives "Ἵ".
            Case "Ι" : roughLetter = "Ἱ"
            Case "Ἱ" : roughLetter = "Ἱ"
            Case "Ὶ" : roughLetter = "Ἳ"
            Case "Ί" : roughLetter = "Ἵ"
            Case "Ἰ" : roughLetter = "Ἱ"
            Case "Ἲ" : roughLetter = "Ἳ"
            Case "Ἴ" : roughLetter = "Ἵ"
            Case "Ἶ" : roughLetter = "Ἷ"
            Case "Ῐ" : roughLetter = "Ἱ"
            Case "Ῑ" : roughLetter = "Ἱ"
            Case "Ἳ" : roughLetter = "Ἳ"

            ' Omicron has only plain, grave, acute and smooth cases; "ὄ" gives "ὅ".
            Case "ο" : roughLetter = "ὁ"
            Case "ὸ" : roughLetter = "ὃ"
            Case "ό" : roughLetter = "ὅ"
            Case "ὀ" : roughLetter = "ὁ"
            Case "ὂ" : roughLetter = "ὃ"
            Case "ὄ" : roughLetter = "ὅ"

            Case "Ο" : roughLetter = "Ὁ"
            Case "Ὸ" : roughLetter = "Ὃ"
            Case "Ό" : roughLetter = "Ὅ"
            Case "Ὀ" : roughLetter = "Ὁ"
            Case "Ὂ" : roughLetter = "Ὃ"
            Case "Ὄ" : roughLetter = "Ὅ"

            ' For lowercase upsilon, plain and accented forms gain rough breathing and smooth
            ' forms swap to rough, e.g. "ὖ" gives "ὗ".
            Case "υ" : roughLetter = "ὑ"
            Case "ὺ" : roughLetter = "ὓ"
            Case "ύ" : roughLetter = "ὕ"
            Case "ῦ" : roughLetter = "ὗ"

            Case "ὐ" : roughLetter = "ὑ"
            Case "ὒ" : roughLetter = "ὓ"
            Case "ὔ" : roughLetter = "ὕ"
            Case "ὖ" : roughLetter = "ὗ"

            ' Capital upsilon has cases only in this function, not in the smooth one. Only plain,
            ' grave and acute forms are listed, so "Υ" gives "Ὑ".
            Case "Υ" : roughLetter = "Ὑ"
            Case "Ὺ" : roughLetter = "Ὓ"
            Case "Ύ" : roughLetter = "Ὕ"

            ' Omega keeps any accent and iota subscript while the breathing becomes rough: "ὤ"
            ' gives "ὥ" and "ῳ" gives "ᾡ".
            Case "ω" : roughLetter = "ὡ"
            Case "ὡ" : roughLetter = "ὡ"
            Case "ὼ" : roughLetter = "ὣ"
            Case "ώ" : roughLetter = "ὥ"
            Case "ῶ" : roughLetter = "ὧ"
            Case "ῳ" : roughLetter = "ᾡ"
            Case "ὠ" : roughLetter = "ὡ"
            Case "ὢ" : roughLetter = "ὣ"
            Case "ὤ" : roughLetter = "ὥ"
            Case "ὦ" : roughLetter = "ὧ"
            Case "ᾠ" : roughLetter = "ᾡ"
            Case "ᾢ" : roughLetter = "ᾣ"
            Case "ᾤ" : roughLetter = "ᾥ"
            ' Iota-subscript omega without a breathing also gains rough breathing: "ῲ" gives "ᾣ"
            ' and "ῴ" gives "ᾥ".
            Case "ῲ" : roughLetter = "ᾣ"
            Case "ῴ" : roughLetter = "ᾥ"
            Case "ᾦ" : roughLetter = "ᾧ"

            ' Capital omega includes its iota forms: "ῼ" gives "ᾩ" and "ᾮ" gives "ᾯ".
            Case "Ω" : roughLetter = "Ὡ"
            Case "Ὼ" : roughLetter = "Ὣ"
            Case "Ώ" : roughLetter = "Ὥ"
            Case "ῼ" : roughLetter = "ᾩ"
            Case "Ὠ" : roughLetter = "Ὡ"
            Case "Ὢ" : roughLetter = "Ὣ"
            Case "Ὤ" : roughLetter = "Ὥ"
            Case "Ὦ" : roughLetter = "Ὧ"
            Case "ᾨ" : roughLetter = "ᾩ"
            Case "ᾪ" : roughLetter = "ᾫ"
            Case "ᾬ" : roughLetter = "ᾭ"
            Case "ᾮ" : roughLetter = "ᾯ"

            ' Smooth rho becomes rough. The smooth function turns "ῥ" into "ῤ", so the two
            ' functions switch a rho between its two breathings.
            Case "ῤ" : roughLetter = "ῥ"

            ' This is the same fallback as in the smooth function: the modal box opens and
            ' roughLetter still holds the input, which is then returned.
            Case Else
                showGreekSpecialCharactersShortcutsBox()
        End Select
        ' The result is one character for vowels and rho, two for other consonants, or the
        ' unchanged input.
        Return roughLetter
    End Function

End Class
