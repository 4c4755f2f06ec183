' Switches the form between the three stored language slots and reconfigures the on-screen
' special-character buttons to match. Clicking one of the three language radio buttons reads that
' slot's name from Properties, shortens the button's caption, and calls setLanguage. setLanguage
' writes the name back into the slot and into Properties.pStrCurrentLanguage, calls SetKbLayout
' with a culture tag, and then shows, hides, images and tooltips the ten btnSpChar buttons. The
' methods share the Properties language slots, the current language and the index of the last
' focused text box in ActiveTxtBoxList. Each method catches its own exceptions and passes them to
' FIO.reportError, so none reach the caller.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Declarations "

    Private intStaticValue As Integer

#End Region     '  End Declarations ......................................................................................................................


#Region " Set Languages "

    ''' <summary>
    ''' Stores language in slot languageNum (0 to 2) and as the current language, then sets the
    ''' keyboard layout and the ten special-character buttons for that name. The name must match one
    ''' of the Case labels below; any other name is still stored but gets only a message box. A
    ''' languageNum outside 0 to 2 leaves every slot unchanged, and the index write into
    ''' strLanguageArr then raises. That exception lands in the Catch after pStrCurrentLanguage has
    ''' already been changed and before any button is touched.
    ''' </summary>
    Public Sub setLanguage(ByVal languageNum As Integer, ByVal language As String)
        Try
            ' has three language settings. This method allows the user to specify which setting to change.
            ' at present the three languages are not in a list. Hence 3 calls to this function is needed to set the language.
            Dim arrSpChars(9) As Button
            arrSpChars(0) = btnSpChar0
            arrSpChars(1) = btnSpChar1
            arrSpChars(2) = btnSpChar2
            arrSpChars(3) = btnSpChar3
            arrSpChars(4) = btnSpChar4
            arrSpChars(5) = btnSpChar5
            arrSpChars(6) = btnSpChar6
            arrSpChars(7) = btnSpChar7
            arrSpChars(8) = btnSpChar8
            arrSpChars(9) = btnSpChar9

            ' The current language is set before anything that can fail, so it changes even when a
            ' later step raises.
            Properties.pStrCurrentLanguage = language

            Dim strLanguageArr(2) As String
            strLanguageArr(0) = Properties.pStrLanguage0
            strLanguageArr(1) = Properties.pStrLanguage1
            strLanguageArr(2) = Properties.pStrLanguage2

            ' Only values 0, 1 and 2 match a slot; any other value falls through with no slot
            ' changed.
            Select Case languageNum
                Case 0
                    Properties.pStrLanguage0 = language
                Case 1
                    Properties.pStrLanguage1 = language
                Case 2
                    Properties.pStrLanguage2 = language
            End Select

            strLanguageArr(languageNum) = language

            ' Focus goes back to the last used text box before the buttons change. If that index
            ' is not valid in ActiveTxtBoxList, the exception skips the whole button update below.
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
            Dim i As Integer
            ' Resets all ten buttons to visible with no tooltip, so each case only has to hide the
            ' buttons it does not use. Without this, buttons hidden for an earlier language would
            ' stay hidden. Images are not reset, so a visible button keeps its last image unless
            ' the case below sets a new one.
            For i = 0 To 9
                arrSpChars(i).Visible = True
                ToolTip1.SetToolTip(arrSpChars(i), "")
            Next
            Select Case language
                ' Arabic changes only the layout: all ten buttons stay visible, keep the images
                ' from the previous language and have the empty tooltips left by the reset loop.
                Case "Arabic (Egypt)"
                    SetKbLayout("ar-Eg")

                ' English uses seven buttons. The reset loop showed 0 to 9 and this case hides 7
                ' to 9, leaving 0 to 6, each of which gets an image and a tooltip.
                Case "English (United States)"
                    SetKbLayout("en-US")

                    arrSpChars(7).Visible = False
                    arrSpChars(8).Visible = False
                    arrSpChars(9).Visible = False

                    arrSpChars(0).Image = My.Resources.Grave
                    arrSpChars(1).Image = My.Resources.Acute
                    arrSpChars(2).Image = My.Resources.Umlaut
                    arrSpChars(3).Image = My.Resources.AltCircumflex
                    arrSpChars(4).Image = My.Resources.Macron
                    arrSpChars(5).Image = My.Resources._Short
                    arrSpChars(6).Image = My.Resources.FrenchCedilla

                    ' The tooltips only describe the Ctrl shortcuts to the user; this method sets
                    ' no key handling of its own.
                    ToolTip1.SetToolTip(arrSpChars(0), "Keyboard shortcut: Type the vowel then Ctrl \  ---»   ÀÈÌÒÙàèìòù")
                    ToolTip1.SetToolTip(arrSpChars(1), "Keyboard shortcut: Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú")
                    ToolTip1.SetToolTip(arrSpChars(2), "Keyboard shortcut: Type the vowel then Ctrl ;  ---»  ÄËÏÖÜäëïöü")
                    ToolTip1.SetToolTip(arrSpChars(3), "Keyboard shortcut: Type the vowel then Ctrl '  ---»  ÂÊÎÔÛâêîôû")
                    ToolTip1.SetToolTip(arrSpChars(4), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹĒĪŌŪāēīōū")
                    ToolTip1.SetToolTip(arrSpChars(5), "Keyboard shortcut: Type the vowel then Ctrl = for ĂĔĬŎŬăĕĭŏŭ")
                    ToolTip1.SetToolTip(arrSpChars(6), "Keyboard shortcut: Type the C or c then Ctrl ,  ---»  Çç")


                ' French hides no buttons, so all ten get an image and a tooltip. This is one of
                ' the three cases, with Italian and Spanish, that use buttons 7 to 9.
                Case "French (France)"
                    SetKbLayout("fr-FR")
                    arrSpChars(0).Image = My.Resources.Grave
                    arrSpChars(1).Image = My.Resources.Acute
                    arrSpChars(2).Image = My.Resources.Umlaut
                    arrSpChars(3).Image = My.Resources.AltCircumflex
                    arrSpChars(4).Image = My.Resources.Macron
                    arrSpChars(5).Image = My.Resources._Short
                    arrSpChars(6).Image = My.Resources.FrenchCedilla
                    arrSpChars(7).Image = My.Resources.FrenchLQuotationMarks
                    arrSpChars(8).Image = My.Resources.FrenchAE
                    arrSpChars(9).Image = My.Resources.FrenchOE

                    ToolTip1.SetToolTip(arrSpChars(0), "Keyboard shortcut: Type the vowel then Ctrl \  ---»   ÀÈÌÒÙàèìòù")
                    ToolTip1.SetToolTip(arrSpChars(1), "Keyboard shortcut: Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú")
                    ToolTip1.SetToolTip(arrSpChars(2), "Keyboard shortcut: Type the vowel then Ctrl ;  ---»  ÄËÏÖÜäëïöü")
                    ToolTip1.SetToolTip(arrSpChars(3), "Keyboard shortcut: Type the vowel then Ctrl '  ---»  ÂÊÎÔÛâêîôû")
                    ToolTip1.SetToolTip(arrSpChars(4), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹĒĪŌŪāēīōū")
                    ToolTip1.SetToolTip(arrSpChars(5), "Keyboard shortcut: Type the vowel then Ctrl = for ĂĔĬŎŬăĕĭŏŭ")
                    ' Button 6 has the same cedilla image as in English, but its tooltip also
                    ' refers the user to the French keyboard map.
                    ToolTip1.SetToolTip(arrSpChars(6), "Type (C or c) then Ctrl , ---»  Ç or ç  |||  ALSO: See French keyboard map")
                    ToolTip1.SetToolTip(arrSpChars(7), "Type ctrl ( for «     or     type ctrl ) for  »      Don't press shift.")
                    ' Unlike the Ctrl shortcuts above, the æ and œ tooltips tell the user to click
                    ' the button after typing the letter.
                    ToolTip1.SetToolTip(arrSpChars(8), "Type (A or a) then click æ button for ---»  Æ or æ")
                    ToolTip1.SetToolTip(arrSpChars(9), "Type (O or o) then click œ button for ---»  Œ or œ")

                ' German uses the same seven-button set as English, except that button 6 shows the
                ' ß image and its tooltip points to the keyboard map instead of naming a shortcut.
                Case "German (Germany)"
                    SetKbLayout("de-DE")

                    arrSpChars(7).Visible = False
                    arrSpChars(8).Visible = False
                    arrSpChars(9).Visible = False

                    arrSpChars(0).Image = My.Resources.Grave
                    arrSpChars(1).Image = My.Resources.Acute
                    arrSpChars(2).Image = My.Resources.Umlaut
                    arrSpChars(3).Image = My.Resources.AltCircumflex
                    arrSpChars(4).Image = My.Resources.Macron
                    arrSpChars(5).Image = My.Resources._Short
                    arrSpChars(6).Image = My.Resources.GermanScharfs

                    ToolTip1.SetToolTip(arrSpChars(0), "Keyboard shortcut: Type the vowel then Ctrl \  ---»   ÀÈÌÒÙàèìòù")
                    ToolTip1.SetToolTip(arrSpChars(1), "Keyboard shortcut: Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú")
                    ToolTip1.SetToolTip(arrSpChars(2), "Keyboard shortcut: Type the vowel then Ctrl ;  ---»  ÄËÏÖÜäëïöü")
                    ToolTip1.SetToolTip(arrSpChars(3), "Keyboard shortcut: Type the vowel then Ctrl '  ---»  ÂÊÎÔÛâêîôû")
                    ToolTip1.SetToolTip(arrSpChars(4), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹĒĪŌŪāēīōū")
                    ToolTip1.SetToolTip(arrSpChars(5), "Keyboard shortcut: Type the vowel then Ctrl = for ĂĔĬŎŬăĕĭŏŭ")
                    ToolTip1.SetToolTip(arrSpChars(6), "See German keyboard map for ß")

                ' Greek uses nine buttons, 0 to 8. Only button 9 is hidden after the reset loop,
                ' and the button order differs from the Latin-script languages: breathings, iota
                ' and circumflex come before macron and short.
                Case "Greek (Greece)"
                    SetKbLayout("el-GR")

                    arrSpChars(9).Visible = False

                    arrSpChars(0).Image = My.Resources.Grave
                    arrSpChars(1).Image = My.Resources.Acute
                    arrSpChars(2).Image = My.Resources.Smooth
                    arrSpChars(3).Image = My.Resources.Rough
                    arrSpChars(4).Image = My.Resources.Iota
                    arrSpChars(5).Image = My.Resources.Circumflex
                    arrSpChars(6).Image = My.Resources.Dot
                    arrSpChars(7).Image = My.Resources.Macron
                    arrSpChars(8).Image = My.Resources._Short

                    ToolTip1.SetToolTip(arrSpChars(0), "Shortcut key: α, ε, ι, ο, υ and Ctrl \ for ᾺῈῸῚῪὰὲὸὶὺ")
                    ToolTip1.SetToolTip(arrSpChars(1), "Shortcut key: α, ε, ι, ο, υ, and Ctrl / for ΆΈΊΌΎάέίόύ")
                    ToolTip1.SetToolTip(arrSpChars(2), "Shortcut key: a, ε, ι, ο, υ, η, ω, or ρ and Ctrl ,  for ἈἘἸὈἨὨῬἀἐἰὀὐἠὠῤ")
                    ToolTip1.SetToolTip(arrSpChars(3), "Shortcut key: type a vowel or ρ, and Ctrl .  for ἉἙἹὉὙἩὩἁἑἱὁὑἡὡῥ")
                    ToolTip1.SetToolTip(arrSpChars(4), "Shortcut key: a, η, or ω, and Ctrl '  for ᾼῌῼᾳῃῳ")
                    ToolTip1.SetToolTip(arrSpChars(5), "Shortcut key: a, ι, υ, η, or ω and Ctrl ] for ᾶῖῦῆῶ")
                    ToolTip1.SetToolTip(arrSpChars(6), "Shortcut key: Ctrl ; for ·")
                    ToolTip1.SetToolTip(arrSpChars(7), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹΗῙΩῩᾱηῑωῡ")
                    ToolTip1.SetToolTip(arrSpChars(8), "Keyboard shortcut: Type the vowel then Ctrl = for ᾸΕῘΟῨᾰεῐοῠ")

                ' Italian uses all ten buttons. Buttons 8 and 9 carry the section and lira images,
                ' and their tooltips give no shortcut.
                Case "Italian (Italy)"
                    SetKbLayout("it-IT")

                    arrSpChars(0).Image = My.Resources.Grave
                    arrSpChars(1).Image = My.Resources.Acute
                    arrSpChars(2).Image = My.Resources.Umlaut
                    arrSpChars(3).Image = My.Resources.AltCircumflex
                    arrSpChars(4).Image = My.Resources.Macron
                    arrSpChars(5).Image = My.Resources._Short
                    arrSpChars(6).Image = My.Resources.FrenchCedilla
                    arrSpChars(7).Image = My.Resources.FrenchLQuotationMarks
                    arrSpChars(8).Image = My.Resources.Section
                    arrSpChars(9).Image = My.Resources.ItalianLira

                    ToolTip1.SetToolTip(arrSpChars(0), "Keyboard shortcut: Type the vowel then Ctrl \  ---»   ÀÈÌÒÙàèìòù")
                    ToolTip1.SetToolTip(arrSpChars(1), "Keyboard shortcut: Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú")
                    ToolTip1.SetToolTip(arrSpChars(2), "Keyboard shortcut: Type the vowel then Ctrl ;  ---»  ÄËÏÖÜäëïöü")
                    ToolTip1.SetToolTip(arrSpChars(3), "Keyboard shortcut: Type the vowel then Ctrl '  ---»  ÂÊÎÔÛâêîôû")
                    ToolTip1.SetToolTip(arrSpChars(4), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹĒĪŌŪāēīōū")
                    ToolTip1.SetToolTip(arrSpChars(5), "Keyboard shortcut: Type the vowel then Ctrl = for ĂĔĬŎŬăĕĭŏŭ")
                    ToolTip1.SetToolTip(arrSpChars(6), "Keyboard shortcut: Type the C or c then Ctrl ,  ---»  Çç")
                    ToolTip1.SetToolTip(arrSpChars(7), "Type ctrl ( for «     or     type ctrl ) for  »      Don't press shift.")
                    ToolTip1.SetToolTip(arrSpChars(8), "See keyboard map")
                    ToolTip1.SetToolTip(arrSpChars(9), "See keyboard map")
                ' Latin uses the same en-US layout as English and the same seven buttons. The
                ' order is changed so that macron and short come first, at positions 0 and 1, and
                ' the grave to circumflex buttons shift down to 2 to 5.
                Case "Latin (Ancient)"
                    SetKbLayout("en-US")

                    arrSpChars(7).Visible = False
                    arrSpChars(8).Visible = False
                    arrSpChars(9).Visible = False

                    ' Because positions differ from English, each tooltip below must stay paired
                    ' with the image at the same index in this case.
                    arrSpChars(0).Image = My.Resources.Macron
                    arrSpChars(1).Image = My.Resources._Short
                    arrSpChars(2).Image = My.Resources.Grave
                    arrSpChars(3).Image = My.Resources.Acute
                    arrSpChars(4).Image = My.Resources.Umlaut
                    arrSpChars(5).Image = My.Resources.AltCircumflex
                    arrSpChars(6).Image = My.Resources.FrenchCedilla

                    ToolTip1.SetToolTip(arrSpChars(0), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹĒĪŌŪāēīōū")
                    ToolTip1.SetToolTip(arrSpChars(1), "Keyboard shortcut: Type the vowel then Ctrl = for ĂĔĬŎŬăĕĭŏŭ")
                    ToolTip1.SetToolTip(arrSpChars(2), "Keyboard shortcut: Type the vowel then Ctrl \  ---»   ÀÈÌÒÙàèìòù")
                    ToolTip1.SetToolTip(arrSpChars(3), "Keyboard shortcut: Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú")
                    ToolTip1.SetToolTip(arrSpChars(4), "Keyboard shortcut: Type the vowel then Ctrl ;  ---»  ÄËÏÖÜäëïöü")
                    ToolTip1.SetToolTip(arrSpChars(5), "Keyboard shortcut: Type the vowel then Ctrl '  ---»  ÂÊÎÔÛâêîôû")
                    ToolTip1.SetToolTip(arrSpChars(6), "Keyboard shortcut: Type the C or c then Ctrl ,  ---»  Çç")

                ' Portuguese matches English in buttons, images and tooltips; only the culture tag
                ' differs.
                Case "Portuguese (Portugal)"
                    SetKbLayout("pt-PT")

                    arrSpChars(7).Visible = False
                    arrSpChars(8).Visible = False
                    arrSpChars(9).Visible = False

                    arrSpChars(0).Image = My.Resources.Grave
                    arrSpChars(1).Image = My.Resources.Acute
                    arrSpChars(2).Image = My.Resources.Umlaut
                    arrSpChars(3).Image = My.Resources.AltCircumflex
                    arrSpChars(4).Image = My.Resources.Macron
                    arrSpChars(5).Image = My.Resources._Short
                    arrSpChars(6).Image = My.Resources.FrenchCedilla

                    ToolTip1.SetToolTip(arrSpChars(0), "Keyboard shortcut: Type the vowel then Ctrl \  ---»   ÀÈÌÒÙàèìòù")
                    ToolTip1.SetToolTip(arrSpChars(1), "Keyboard shortcut: Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú")
                    ToolTip1.SetToolTip(arrSpChars(2), "Keyboard shortcut: Type the vowel then Ctrl ;  ---»  ÄËÏÖÜäëïöü")
                    ToolTip1.SetToolTip(arrSpChars(3), "Keyboard shortcut: Type the vowel then Ctrl '  ---»  ÂÊÎÔÛâêîôû")
                    ToolTip1.SetToolTip(arrSpChars(4), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹĒĪŌŪāēīōū")
                    ToolTip1.SetToolTip(arrSpChars(5), "Keyboard shortcut: Type the vowel then Ctrl = for ĂĔĬŎŬăĕĭŏŭ")
                    ToolTip1.SetToolTip(arrSpChars(6), "Keyboard shortcut: Type the C or c then Ctrl ,  ---»  Çç")


                ' Russian uses six buttons, 0 to 5. Buttons 6 to 9 are hidden, so no cedilla
                ' button is shown.
                Case "Russian (Russia)"
                    SetKbLayout("ru-RU")

                    arrSpChars(6).Visible = False
                    arrSpChars(7).Visible = False
                    arrSpChars(8).Visible = False
                    arrSpChars(9).Visible = False

                    arrSpChars(0).Image = My.Resources.Grave
                    arrSpChars(1).Image = My.Resources.Acute
                    arrSpChars(2).Image = My.Resources.Umlaut
                    arrSpChars(3).Image = My.Resources.AltCircumflex
                    arrSpChars(4).Image = My.Resources.Macron
                    arrSpChars(5).Image = My.Resources._Short

                    ' The tooltips for buttons 0 to 3 list a shorter set of vowels than in the
                    ' other languages. Buttons 4 and 5 keep the common macron and short lists.
                    ToolTip1.SetToolTip(arrSpChars(0), "Keyboard shortcut: Type the vowel then Ctrl \  ---»   ÀÈÒàèò")
                    ToolTip1.SetToolTip(arrSpChars(1), "Keyboard shortcut: Type the vowel then Ctrl /  ---»  ÁÉÓáéó")
                    ToolTip1.SetToolTip(arrSpChars(2), "Keyboard shortcut: Type the vowel then Ctrl ;  ---»  ÄËÖäëö")
                    ToolTip1.SetToolTip(arrSpChars(3), "Keyboard shortcut: Type the vowel then Ctrl '  ---»  ÂÊÔâêô")
                    ToolTip1.SetToolTip(arrSpChars(4), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹĒĪŌŪāēīōū")
                    ToolTip1.SetToolTip(arrSpChars(5), "Keyboard shortcut: Type the vowel then Ctrl = for ĂĔĬŎŬăĕĭŏŭ")

                ' Spanish uses all ten buttons. Button 6 shows the inverted question mark, 8 the ñ
                ' image and 9 the inverted exclamation mark. Buttons 6, 8 and 9 send the user to
                ' the keyboard map instead of naming a shortcut.
                Case "Spanish (Spain, International Sort)"
                    SetKbLayout("es-ES")

                    arrSpChars(0).Image = My.Resources.Grave
                    arrSpChars(1).Image = My.Resources.Acute
                    arrSpChars(2).Image = My.Resources.Umlaut
                    arrSpChars(3).Image = My.Resources.AltCircumflex
                    arrSpChars(4).Image = My.Resources.Macron
                    arrSpChars(5).Image = My.Resources._Short
                    arrSpChars(6).Image = My.Resources.QMarkUpsideDown
                    arrSpChars(7).Image = My.Resources.FrenchLQuotationMarks
                    arrSpChars(8).Image = My.Resources.SpanisNTrema
                    arrSpChars(9).Image = My.Resources.ExclMarkUpsideDown

                    ToolTip1.SetToolTip(arrSpChars(0), "Keyboard shortcut: Type the vowel then Ctrl \  ---»   ÀÈÌÒÙàèìòù")
                    ToolTip1.SetToolTip(arrSpChars(1), "Keyboard shortcut: Type the vowel then Ctrl /  ---»  ÁÉÍÓÚáéíóú")
                    ToolTip1.SetToolTip(arrSpChars(2), "Keyboard shortcut: Type the vowel then Ctrl ;  ---»  ÄËÏÖÜäëïöü")
                    ToolTip1.SetToolTip(arrSpChars(3), "Keyboard shortcut: Type the vowel then Ctrl '  ---»  ÂÊÎÔÛâêîôû")
                    ToolTip1.SetToolTip(arrSpChars(4), "Keyboard shortcut: Type the vowel then Ctrl - for ᾹĒĪŌŪāēīōū")
                    ToolTip1.SetToolTip(arrSpChars(5), "Keyboard shortcut: Type the vowel then Ctrl = for ĂĔĬŎŬăĕĭŏŭ")

                    ToolTip1.SetToolTip(arrSpChars(6), "See Spanish keyboard. Press F12 or on drop-down menu select Help > Keyboard Map")
                    ToolTip1.SetToolTip(arrSpChars(7), "Type ctrl ( for «     or     type ctrl ) for  »      Don't press shift.")
                    ToolTip1.SetToolTip(arrSpChars(8), "See Spanish keyboard. Press F12 or on drop-down menu select Help > Keyboard Map")
                    ToolTip1.SetToolTip(arrSpChars(9), "See Spanish keyboard. Press F12 or on drop-down menu select Help > Keyboard Map")
                ' For an unknown name, SetKbLayout is not called, and all ten buttons stay visible
                ' with their old images and empty tooltips. The slot and the current language
                ' already hold the unknown name.
                Case Else
                    MsgBox("This language " & language & " is presently not supported.")

            End Select


        Catch ex As Exception
            ' The report joins the stack trace, Err.Description (which Visual Basic fills from the
            ' caught exception) and the full exception text.
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbNewLine & " Exception:  " & ex.ToString)
        End Try

    End Sub

#End Region     '  End Set Languages ......................................................................................................................


#Region " Click on a language ID and select this one "

    ''' <summary>
    ''' Selects slot 0: shortens the radio button caption, applies the slot's language through
    ''' setLanguage, marks the button checked and returns focus to the last text box.
    ''' </summary>
    Private Sub rbLanguage0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLanguage0.Click
        Try
            ' The label shows only the part before the region. InStr gives the 1-based position of
            ' " (" and LSet cuts or pads to that length, so "French (France)" with " (" at 7
            ' becomes "French " with its trailing space. A name without " (" is searched with " ("
            ' on its end, so "French" becomes "French ".
            rbLanguage0.Text = LSet(Properties.pStrLanguage0, InStr(Properties.pStrLanguage0 & " (", " ("))

            ' Passes the slot's own stored name, so setLanguage writes back the same value and the
            ' stored name does not change.
            setLanguage(0, Properties.pStrLanguage0)
            ' This repeats the assignment that setLanguage makes at its start, so the current
            ' language equals slot 0's name after the call.
            Properties.pStrCurrentLanguage = Properties.pStrLanguage0
            rbLanguage0.Checked = True
            ' If setLanguage already stopped at its own focus call, this is the same
            ' ActiveTxtBoxList lookup again. An invalid index here is caught below.
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbNewLine & " Exception:  " & ex.ToString)
        End Try
        ' This check sits outside the Try, so it runs even after an error above. Reading
        ' My.Forms.FrmColor creates the default instance if there is none yet.
        If My.Forms.FrmColor.Visible = True Then
            My.Forms.FrmColor.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as rbLanguage0_Click, for slot 1.
    ''' </summary>
    Private Sub rbLanguage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLanguage1.Click
        Try
            ' For example, a stored "German (Germany)" with " (" at position 7 becomes the caption
            ' "German ".
            rbLanguage1.Text = LSet(Properties.pStrLanguage1, InStr(Properties.pStrLanguage1 & " (", " ("))

            setLanguage(1, Properties.pStrLanguage1)
            Properties.pStrCurrentLanguage = Properties.pStrLanguage1
            rbLanguage1.Checked = True
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
            ' Here the color-form check is inside the Try, so an earlier exception skips bringing
            ' that form to the front.
            If My.Forms.FrmColor.Visible = True Then
                My.Forms.FrmColor.BringToFront()
            End If
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbNewLine & " Exception:  " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as rbLanguage1_Click, for slot 2, including the color-form check inside the Try.
    ''' </summary>
    Private Sub rbLanguage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLanguage2.Click
        Try
            rbLanguage2.Text = LSet(Properties.pStrLanguage2, InStr(Properties.pStrLanguage2 & " (", " ("))
            setLanguage(2, Properties.pStrLanguage2)
            Properties.pStrCurrentLanguage = Properties.pStrLanguage2
            rbLanguage2.Checked = True
            ActiveTxtBoxList(Properties.pIntTxtBoxLastFocusedOn).Focus()
            If My.Forms.FrmColor.Visible = True Then
                My.Forms.FrmColor.BringToFront()
            End If
        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & vbCrLf & Err.Description & vbNewLine & " Exception:  " & ex.ToString)
        End Try
    End Sub

#End Region     '  End Click on a language ID and select this one ......................................................................................................................

#Region " Handles "

    ''' <summary>
    ''' Hands each KeyPress raised on the form to GeneralFns.keyPressOnFrmsKludge together with its
    ''' event arguments. Any change that routine makes to e applies to this keypress.
    ''' </summary>
    Private Sub FrmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        GeneralFns.keyPressOnFrmsKludge(e)
    End Sub

#End Region     '  End Handles ......................................................................................................................

End Class
