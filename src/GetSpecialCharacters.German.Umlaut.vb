Partial Public Class GetSpecialCharacters

#Region "Get German Umlaut"

    ''' <summary>
    ''' Maps one vowel, plain or accented, to the umlaut letter of the same case: "a", "à" or "â"
    ''' give "ä", "A" gives "Ä". The whole string is compared, so only a single listed character
    ''' matches. Empty text, Nothing, longer text or any other letter falls to Case Else.
    ''' </summary>
    Function changeGermanVowelToUmlaut(ByVal selectedLetterBehindCursor As String) As String


        '================================================================================================================
        'Variables
        Dim murmur As String = selectedLetterBehindCursor
        ' murmur already holds the input, so any path without an assignment returns the letter
        ' unchanged.
        Select Case selectedLetterBehindCursor

            '------------------------Lowercase--------------------------------------
            Case "a"
                ' ChrW takes a UTF-16 code: 228 is U+00E4 "ä" and 196 is U+00C4 "Ä". Every case in
                ' this group returns one of these two letters.
                murmur = ChrW(228) ' was ä = ChrW(228)
            ' The literal letters in the Cases only match if the source file is read in the
            ' encoding it was saved in.
            Case "ä"
                murmur = "ä"
            Case "à"
                murmur = ChrW(228) ' was à = ChrW(224)
            Case "ä" ' was ä = ChrW(228)
                murmur = ChrW(228) ' was (ä = ChrW(228)) 
            Case "ă"
                murmur = ChrW(228) ' was (ä = ChrW(228)) 
            Case "á"
                murmur = ChrW(228) ' was (ä = ChrW(228)) 
            Case "â"
                murmur = ChrW(228) ' was (ä = ChrW(228)) 
            Case "ā"
                murmur = ChrW(228) ' was (ä = ChrW(228)) 

            'Uppercase
            Case "A"
                murmur = ChrW(196) ' was Ä = ChrW(196)
            Case "Ä"
                murmur = "Ä"
            Case "À"
                murmur = ChrW(196) ' was À = ChrW(192)
            Case "Ä"
                murmur = ChrW(196) ' was Ä = ChrW(196)
            Case "Ă"
                murmur = ChrW(196) ' was Ä = ChrW(196)
            Case "Á"
                murmur = ChrW(196) ' was Ä = ChrW(196)
            Case "Â"
                murmur = ChrW(196) ' was Ä = ChrW(196)
            Case "Ā"
                murmur = ChrW(196) ' was Ä = ChrW(196)

            'Current SC ë changed to AltGr+z
            Case "e"
                ' The e group works the same way: lower case gives ChrW(235) "ë" and upper case
                ' gives ChrW(203) "Ë".
                murmur = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ë"
                murmur = ChrW(235)
            Case "è"
                murmur = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ë"
                murmur = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ĕ"
                murmur = ChrW(235) ' was (ë = ChrW(235), z)
            Case "é"
                murmur = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ê"
                murmur = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ē"
                murmur = ChrW(235) ' was (ë = ChrW(235), z)

            'Uppercase
            Case "E"
                murmur = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ë"
                murmur = ChrW(203)
            Case "È"
                murmur = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ë"
                murmur = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ĕ"
                murmur = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "É"
                murmur = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ê"
                murmur = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ē"
                murmur = ChrW(203) ' was (Ë = ChrW(203), Z)

            'was (ï = ChrW(239), u))
            Case "i"
                ' The i group gives ChrW(239) "ï" and ChrW(207) "Ï".
                murmur = ChrW(239) ' was (ï = ChrW(239), u)
            Case "ï"
                murmur = ChrW(239)
            Case "ì"
                murmur = ChrW(239) ' was (ï = ChrW(239), u)
            Case "ï"
                murmur = ChrW(239) ' was (ï = ChrW(239), u)
            Case "ĭ"
                murmur = ChrW(239) ' was (ï = ChrW(239), u)
            Case "í"
                murmur = ChrW(239) ' was (ï = ChrW(239), u)
            Case "î"
                murmur = ChrW(239) ' was (ï = ChrW(239), u)
            Case "ī"
                murmur = ChrW(239) ' was (ï = ChrW(239), u)

            'Uppercase
            Case "I"
                murmur = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Ï"
                murmur = ChrW(207)
            Case "Ì"
                murmur = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Ï"
                murmur = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Ĭ"
                murmur = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Í"
                murmur = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Î"
                murmur = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Ī"
                murmur = ChrW(207) ' was (Ï = ChrW(207), U)

                'was o = ChrW(246)
            Case "o"
                ' 246 is "ö", 214 is "Ö", 252 is "ü" and 220 is "Ü". Upper and lower case are
                ' separate Cases, so each input keeps its case.
                murmur = ChrW(246)
            Case "ö"
                murmur = ChrW(246)
            Case "ò"
                murmur = ChrW(246) ' was o = ChrW(246)            
            Case "ö"
                murmur = ChrW(246) ' was oe = ChrW(244)
            Case "ŏ"
                murmur = ChrW(246) ' was o = ChrW(246)
            Case "ó"
                murmur = ChrW(246) ' was o = ChrW(246)
            Case "ô"
                murmur = ChrW(246) ' was o = ChrW(246)
            Case "ō"
                murmur = ChrW(246) ' was o = ChrW(246)

            'Uppercase
            Case "O"
                murmur = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ö"
                murmur = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ò"
                murmur = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ö"
                murmur = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ŏ"
                murmur = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ó"
                murmur = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ô"
                murmur = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ō"
                murmur = ChrW(214) '  was (Ö = ChrW(214), c)  

                'u
            Case "u"
                murmur = ChrW(252)
            Case "ü"
                murmur = "ü"
            Case "ù"
                murmur = ChrW(252) '  was (ü = ChrW(252), c)
            Case "ü"
                murmur = ChrW(252) '  was (ü = ChrW(252), c)
            Case "ŭ"
                murmur = ChrW(252) 'was (ü = ChrW(252), c) 
            Case "ú"
                murmur = ChrW(252) 'was (ü = ChrW(252), c)
            Case "û"
                murmur = ChrW(252) 'was (ü = ChrW(252), c)
            Case "ū"
                murmur = ChrW(252) ' was (ü = ChrW(252), c)

                'Uppercase
            Case "U"
                murmur = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ü"
                murmur = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ù"
                murmur = ChrW(220) '  was (Ü = ChrW(220), m) 
            Case "Ü"
                murmur = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ŭ"
                murmur = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ú"
                murmur = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Û"
                murmur = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ū"
                murmur = ChrW(220) '  was (Ü = ChrW(220), m)

            ' The help box opens on every unmatched call, even for a space or digit, and the
            ' caller still gets the input back unchanged.
            Case Else
                showGermanSpecialCharactersShortcutsBox()
        End Select
        '================================================================================================================
        Return murmur

    End Function

#End Region

End Class
