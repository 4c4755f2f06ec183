Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' btnSpChar0 to btnSpChar9: the letter behind the caret in the last focused box is replaced by
    ''' what the current language's function for that button returns (the buttons' order is the one
    ''' setLanguage gives their pictures). A language or button with no function does nothing.
    ''' </summary>
    Private Sub btnSpChar_Click(sender As Object, e As EventArgs) Handles btnSpChar0.Click, btnSpChar1.Click, btnSpChar2.Click, btnSpChar3.Click, btnSpChar4.Click, btnSpChar5.Click, btnSpChar6.Click, btnSpChar7.Click, btnSpChar8.Click, btnSpChar9.Click
        ' Any failure in the handler, such as a sender whose name does not end in a number, goes
        ' to the error report instead of escaping the click event.
        Try
            ' Every AddressOf in the table below binds to this one object, so each button's
            ' function runs on the same instance that getSpecialCharacter returned.
            Dim g As GetSpecialCharacters = getSpecialCharacter
            ' Button 7 of French, Italian and Spanish: « after the letter, or » with Shift held.
            Dim quote As Func(Of String, String) = Function(s) s & If(Properties.pBoolShiftKeyDown, "»", "«")
            ' Keys must match Properties.pStrCurrentLanguage exactly, and the position in each
            ' array is the button number. The arrays hold 6 to 10 functions: Russian has 6,
            ' English, German, Latin and Portuguese 7, Greek 9, and French, Italian and Spanish
            ' 10. Latin puts long and short first, so its buttons 0 and 1 do different things from
            ' the same buttons in English. Italian's last two entries only append § or ₤ after the
            ' letter and do not change it.
            Dim table As New Dictionary(Of String, Func(Of String, String)()) From {
                {"English (United States)", {AddressOf g.changeEnglishVowelToGrave, AddressOf g.changeEnglishVowelToAcute, AddressOf g.changeEnglishVowelToUmlaut, AddressOf g.changeEnglishVowelToCircumflex, AddressOf g.changeEnglishVowelToLong, AddressOf g.changeEnglishVowelToShort, AddressOf g.changeEnglishLetterToCedilla}},
                {"French (France)", {AddressOf g.changeFrenchVowelToGrave, AddressOf g.changeFrenchVowelToAcute, AddressOf g.changeFrenchVowelToUmlaut, AddressOf g.changeFrenchVowelToCircumflex, AddressOf g.changeFrenchVowelToLong, AddressOf g.changeFrenchVowelToShort, AddressOf g.changeFrenchLetterToCedilla, quote, AddressOf g.changeFrenchVowelToAE, AddressOf g.changeFrenchVowelToOE}},
                {"German (Germany)", {AddressOf g.changeGermanVowelToGrave, AddressOf g.changeGermanVowelToAcute, AddressOf g.changeGermanVowelToUmlaut, AddressOf g.changeGermanVowelToCircumflex, AddressOf g.changeGermanVowelToLong, AddressOf g.changeGermanVowelToShort, AddressOf g.addGermanScharfs}},
                {"Greek (Greece)", {AddressOf g.changeGreekVowelToGrave, AddressOf g.changeGreekVowelToAcute, AddressOf g.changeGreekVowelToSmooth, AddressOf g.changeGreekVowelToRough, AddressOf g.changeGreekVowelToIotaSubscript, AddressOf g.changeGreekVowelToCircumflex, AddressOf g.insertGreekRaisedDot, AddressOf g.changeGreekVowelToLong, AddressOf g.changeGreekVowelToShort}},
                {"Italian (Italy)", {AddressOf g.changeItalianVowelToGrave, AddressOf g.changeItalianVowelToAcute, AddressOf g.changeItalianVowelToUmlaut, AddressOf g.changeItalianVowelToCircumflex, AddressOf g.changeItalianVowelToLong, AddressOf g.changeItalianVowelToShort, AddressOf g.changeItalianLetterToCedilla, quote, Function(s) s & "§", Function(s) s & "₤"}},
                {"Latin (Ancient)", {AddressOf g.changeLatinVowelToLong, AddressOf g.changeLatinVowelToShort, AddressOf g.changeLatinVowelToGrave, AddressOf g.changeLatinVowelToAcute, AddressOf g.changeLatinVowelToUmlaut, AddressOf g.changeLatinVowelToCircumflex, AddressOf g.changeLatinLetterToCedilla}},
                {"Portuguese (Portugal)", {AddressOf g.changePortugueseVowelToGrave, AddressOf g.changePortugueseVowelToAcute, AddressOf g.changePortugueseVowelToUmlaut, AddressOf g.changePortugueseVowelToCircumflex, AddressOf g.changePortugueseVowelToLong, AddressOf g.changePortugueseVowelToShort, AddressOf g.changePortugueseLetterToCedilla}},
                {"Russian (Russia)", {AddressOf g.changeRussianVowelToGrave, AddressOf g.changeRussianVowelToAcute, AddressOf g.changeRussianVowelToUmlaut, AddressOf g.changeRussianVowelToCircumflex, AddressOf g.changeRussianVowelToLong, AddressOf g.changeRussianVowelToShort}},
                {"Spanish (Spain, International Sort)", {AddressOf g.changeSpanishVowelToGrave, AddressOf g.changeSpanishVowelToAcute, AddressOf g.changeSpanishVowelToUmlaut, AddressOf g.changeSpanishVowelToCircumflex, AddressOf g.changeSpanishVowelToLong, AddressOf g.changeEnglishVowelToShort, AddressOf g.addUpsideDownQuestionMark, quote, AddressOf g.changeSpanishLetterToTilde, AddressOf g.addUpsideDownExclamationMark}}}
            ' TryGetValue fills this only when the language is in the table.
            Dim fns As Func(Of String, String)() = Nothing
            ' The nine characters of "btnSpChar" are dropped and the rest is read as the index, so
            ' btnSpChar7 gives 7.
            Dim n As Integer = CInt(CType(sender, Button).Name.Substring(9))
            ' The check comes before the letter behind the caret is selected, so a language that
            ' is not in the table leaves the text and selection unchanged. So does a button beyond
            ' its array, such as Russian's btnSpChar6 to btnSpChar9 or Greek's btnSpChar9.
            If Not table.TryGetValue(Properties.pStrCurrentLanguage, fns) OrElse n >= fns.Length Then Exit Sub
            ' Replacing the selected letter leaves the caret after what was put back.
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).SelectedText = fns(n)(getAndSelectLetterBehindCursor())
            ' Clicking the button took focus away, so it goes back to the box that was edited and
            ' typing carries on after the inserted text.
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
        Catch ex As Exception
            ' The stack trace, Err.Description and the full exception text are joined into one
            ' report.
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " & ex.ToString())
        End Try
    End Sub

End Class
