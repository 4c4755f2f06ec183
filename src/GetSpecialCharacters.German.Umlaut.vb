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
        Dim umlautLetter As String = selectedLetterBehindCursor
        ' umlautLetter already holds the input, so any path without an assignment returns the letter
        ' unchanged.
        Select Case selectedLetterBehindCursor

            '------------------------Lowercase--------------------------------------
            Case "a"
                ' ChrW takes a UTF-16 code: 228 is U+00E4 "ä" and 196 is U+00C4 "Ä". Every case in
                ' this group returns one of these two letters.
                umlautLetter = ChrW(228) ' was ä = ChrW(228)
            ' The literal letters in the Cases only match if the source file is read in the
            ' encoding it was saved in.
            Case "ä"
                umlautLetter = "ä"
            Case "à"
                umlautLetter = ChrW(228) ' was à = ChrW(224)
            Case "ä" ' was ä = ChrW(228)
                umlautLetter = ChrW(228) ' was (ä = ChrW(228)) 
            Case "ă"
                umlautLetter = ChrW(228) ' was (ä = ChrW(228)) 
            Case "á"
                umlautLetter = ChrW(228) ' was (ä = ChrW(228)) 
            Case "â"
                umlautLetter = ChrW(228) ' was (ä = ChrW(228)) 
            Case "ā"
                umlautLetter = ChrW(228) ' was (ä = ChrW(228)) 

            'Uppercase
            Case "A"
                umlautLetter = ChrW(196) ' was Ä = ChrW(196)
            Case "Ä"
                umlautLetter = "Ä"
            Case "À"
                umlautLetter = ChrW(196) ' was À = ChrW(192)
            Case "Ä"
                umlautLetter = ChrW(196) ' was Ä = ChrW(196)
            Case "Ă"
                umlautLetter = ChrW(196) ' was Ä = ChrW(196)
            Case "Á"
                umlautLetter = ChrW(196) ' was Ä = ChrW(196)
            Case "Â"
                umlautLetter = ChrW(196) ' was Ä = ChrW(196)
            Case "Ā"
                umlautLetter = ChrW(196) ' was Ä = ChrW(196)

            'Current SC ë changed to AltGr+z
            Case "e"
                ' The e group works the same way: lower case gives ChrW(235) "ë" and upper case
                ' gives ChrW(203) "Ë".
                umlautLetter = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ë"
                umlautLetter = ChrW(235)
            Case "è"
                umlautLetter = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ë"
                umlautLetter = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ĕ"
                umlautLetter = ChrW(235) ' was (ë = ChrW(235), z)
            Case "é"
                umlautLetter = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ê"
                umlautLetter = ChrW(235) ' was (ë = ChrW(235), z)
            Case "ē"
                umlautLetter = ChrW(235) ' was (ë = ChrW(235), z)

            'Uppercase
            Case "E"
                umlautLetter = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ë"
                umlautLetter = ChrW(203)
            Case "È"
                umlautLetter = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ë"
                umlautLetter = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ĕ"
                umlautLetter = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "É"
                umlautLetter = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ê"
                umlautLetter = ChrW(203) ' was (Ë = ChrW(203), Z)
            Case "Ē"
                umlautLetter = ChrW(203) ' was (Ë = ChrW(203), Z)

            'was (ï = ChrW(239), u))
            Case "i"
                ' The i group gives ChrW(239) "ï" and ChrW(207) "Ï".
                umlautLetter = ChrW(239) ' was (ï = ChrW(239), u)
            Case "ï"
                umlautLetter = ChrW(239)
            Case "ì"
                umlautLetter = ChrW(239) ' was (ï = ChrW(239), u)
            Case "ï"
                umlautLetter = ChrW(239) ' was (ï = ChrW(239), u)
            Case "ĭ"
                umlautLetter = ChrW(239) ' was (ï = ChrW(239), u)
            Case "í"
                umlautLetter = ChrW(239) ' was (ï = ChrW(239), u)
            Case "î"
                umlautLetter = ChrW(239) ' was (ï = ChrW(239), u)
            Case "ī"
                umlautLetter = ChrW(239) ' was (ï = ChrW(239), u)

            'Uppercase
            Case "I"
                umlautLetter = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Ï"
                umlautLetter = ChrW(207)
            Case "Ì"
                umlautLetter = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Ï"
                umlautLetter = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Ĭ"
                umlautLetter = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Í"
                umlautLetter = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Î"
                umlautLetter = ChrW(207) ' was (Ï = ChrW(207), U)
            Case "Ī"
                umlautLetter = ChrW(207) ' was (Ï = ChrW(207), U)

                'was o = ChrW(246)
            Case "o"
                ' 246 is "ö", 214 is "Ö", 252 is "ü" and 220 is "Ü". Upper and lower case are
                ' separate Cases, so each input keeps its case.
                umlautLetter = ChrW(246)
            Case "ö"
                umlautLetter = ChrW(246)
            Case "ò"
                umlautLetter = ChrW(246) ' was o = ChrW(246)            
            Case "ö"
                umlautLetter = ChrW(246) ' was oe = ChrW(244)
            Case "ŏ"
                umlautLetter = ChrW(246) ' was o = ChrW(246)
            Case "ó"
                umlautLetter = ChrW(246) ' was o = ChrW(246)
            Case "ô"
                umlautLetter = ChrW(246) ' was o = ChrW(246)
            Case "ō"
                umlautLetter = ChrW(246) ' was o = ChrW(246)

            'Uppercase
            Case "O"
                umlautLetter = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ö"
                umlautLetter = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ò"
                umlautLetter = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ö"
                umlautLetter = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ŏ"
                umlautLetter = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ó"
                umlautLetter = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ô"
                umlautLetter = ChrW(214) ' was (Ö = ChrW(214), c)
            Case "Ō"
                umlautLetter = ChrW(214) '  was (Ö = ChrW(214), c)  

                'u
            Case "u"
                umlautLetter = ChrW(252)
            Case "ü"
                umlautLetter = "ü"
            Case "ù"
                umlautLetter = ChrW(252) '  was (ü = ChrW(252), c)
            Case "ü"
                umlautLetter = ChrW(252) '  was (ü = ChrW(252), c)
            Case "ŭ"
                umlautLetter = ChrW(252) 'was (ü = ChrW(252), c) 
            Case "ú"
                umlautLetter = ChrW(252) 'was (ü = ChrW(252), c)
            Case "û"
                umlautLetter = ChrW(252) 'was (ü = ChrW(252), c)
            Case "ū"
                umlautLetter = ChrW(252) ' was (ü = ChrW(252), c)

                'Uppercase
            Case "U"
                umlautLetter = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ü"
                umlautLetter = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ù"
                umlautLetter = ChrW(220) '  was (Ü = ChrW(220), m) 
            Case "Ü"
                umlautLetter = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ŭ"
                umlautLetter = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ú"
                umlautLetter = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Û"
                umlautLetter = ChrW(220) '  was (Ü = ChrW(220), m)
            Case "Ū"
                umlautLetter = ChrW(220) '  was (Ü = ChrW(220), m)

            ' The help box opens on every unmatched call, even for a space or digit, and the
            ' caller still gets the input back unchanged.
            Case Else
                showGermanSpecialCharactersShortcutsBox()
        End Select
        '================================================================================================================
        Return umlautLetter

    End Function

#End Region

End Class
