' Turns a single vowel into its acute-accented form while keeping its case, by matching it against
' a fixed table of plain and accented variants in one Select Case. Anything the table does not
' list comes back unchanged after showLatinSpecialCharactersShortcutsBox is called.
Partial Public Class GetSpecialCharacters

    ''' <summary>
    ''' Takes the character behind the cursor and returns the character to insert in its place; for
    ''' example, "ë" returns "é" and "Ō" returns "Ó".
    ''' </summary>
    Function changeLatinVowelToAcute(ByVal selectedLetterBehindCursor As String) As String
        Dim letterToInsert As String
        ' Because the input is the default, every unmatched value comes back as it was, including
        ' an empty string or a multi-character string.
        letterToInsert = selectedLetterBehindCursor

        ' Cases are checked from top to bottom, and the first equal string wins. Upper and lower
        ' case need separate cases because the default binary comparison is case-sensitive. Under
        ' Option Compare Text, "A" would match Case "a" first and come back lowercase.
        Select Case selectedLetterBehindCursor

            Case "a"
                letterToInsert = "á"

            ' Letters that are already acute map to themselves, so applying the function twice
            ' gives the same result as applying it once.
            Case "á"
                letterToInsert = "á"

            Case "à"
                letterToInsert = "á"

            Case "ä"
                letterToInsert = "á"

            Case "ă"
                letterToInsert = "á"

            ' This label is its own string literal. If it equals an earlier label, only the
            ' earlier Case runs, and that does no harm because both give the same letter.
            Case "á" 'Unicode 779
                letterToInsert = "á"

            Case "â"
                letterToInsert = "á"

            Case "ā"
                letterToInsert = "á"

            ' Capital vowels follow the lowercase pattern above, and each variant maps to the
            ' capital acute form.
            Case "A"
                letterToInsert = "Á"

            Case "Á"
                letterToInsert = "Á"

            Case "À"
                letterToInsert = "Á"

            Case "Ä"
                letterToInsert = "Á"

            Case "Ă"
                letterToInsert = "Á"

            Case "Á" 'Unicode 779
                letterToInsert = "Á"

            Case "Â"
                letterToInsert = "Á"

            Case "Ā"
                letterToInsert = "Á"



            ' Each vowel group lists the same eight variants, first in lowercase and then in
            ' uppercase: plain, acute, grave, diaeresis, breve, the Unicode 779 form, circumflex
            ' and macron.
            Case "e"
                letterToInsert = "é"

            Case "é"
                letterToInsert = "é"

            Case "è"
                letterToInsert = "é"

            Case "ë"
                letterToInsert = "é"

            Case "ĕ"
                letterToInsert = "é"

            Case "é" 'Unicode 779
                letterToInsert = "é"

            Case "ê"
                letterToInsert = "é"

            Case "ē"
                letterToInsert = "é"

            Case "E"
                letterToInsert = "É"

            Case "É"
                letterToInsert = "É"

            Case "È"
                letterToInsert = "É"

            Case "Ë"
                letterToInsert = "É"

            Case "Ĕ"
                letterToInsert = "É"

            Case "É" 'Unicode 779
                letterToInsert = "É"

            Case "Ê"
                letterToInsert = "É"

            Case "Ē"
                letterToInsert = "É"



            Case "i"
                letterToInsert = "í"

            Case "í"
                letterToInsert = "í"

            Case "ì"
                letterToInsert = "í"

            Case "ï"
                letterToInsert = "í"

            Case "ĭ"
                letterToInsert = "í"

            Case "í" 'Unicode 779
                letterToInsert = "í"

            Case "î"
                letterToInsert = "í"

            Case "ī"
                letterToInsert = "í"

            Case "I"
                letterToInsert = "Í"

            Case "Í"
                letterToInsert = "Í"

            Case "Ì"
                letterToInsert = "Í"

            Case "Ï"
                letterToInsert = "Í"

            Case "Ĭ"
                letterToInsert = "Í"

            Case "Í" 'Unicode 779
                letterToInsert = "Í"

            Case "Î"
                letterToInsert = "Í"

            Case "Ī"
                letterToInsert = "Í"


            Case "o"
                letterToInsert = "ó"

            Case "ó"
                letterToInsert = "ó"

            Case "ò"
                letterToInsert = "ó"

            Case "ö"
                letterToInsert = "ó"

            Case "ŏ"
                letterToInsert = "ó"

            Case "ó" 'Unicode 779
                letterToInsert = "ó"

            Case "ô"
                letterToInsert = "ó"

            Case "ō"
                letterToInsert = "ó"

            Case "O"
                letterToInsert = "Ó"

            Case "Ó"
                letterToInsert = "Ó"

            Case "Ò"
                letterToInsert = "Ó"

            Case "Ö"
                letterToInsert = "Ó"

            Case "Ŏ"
                letterToInsert = "Ó"

            Case "Ó" 'Unicode 779
                letterToInsert = "Ó"

            Case "Ô"
                letterToInsert = "Ó"

            Case "Ō"
                letterToInsert = "Ó"


            ' The u group ends the table, so y and every other letter fall through to Case Else.
            Case "u"
                letterToInsert = "ú"

            Case "ú"
                letterToInsert = "ú"

            Case "ù"
                letterToInsert = "ú"

            Case "ü"
                letterToInsert = "ú"

            Case "ŭ"
                letterToInsert = "ú"

            Case "ú" 'Unicode 779
                letterToInsert = "ú"

            Case "û"
                letterToInsert = "ú"

            Case "ū"
                letterToInsert = "ú"

            Case "U"
                letterToInsert = "Ú"

            Case "Ú"
                letterToInsert = "Ú"

            Case "Ù"
                letterToInsert = "Ú"

            Case "Ü"
                letterToInsert = "Ú"

            Case "Ŭ"
                letterToInsert = "Ú"

            Case "Ú" 'Unicode 779
                letterToInsert = "Ú"

            Case "Û"
                letterToInsert = "Ú"

            Case "Ū"
                letterToInsert = "Ú"

            ' A consonant such as "x" lands here. The shortcuts box routine is called, and "x" is
            ' returned unchanged, so the caller still gets a usable value.
            Case Else
                showLatinSpecialCharactersShortcutsBox()

        End Select
        ' Returns either the mapped acute letter or the untouched input. A caller that needs to
        ' know whether a mapping happened must compare the result with its argument.
        Return letterToInsert
    End Function


End Class
