''' <summary>
''' Options dialog. Changes to the language combos reach the main window at once, while the checkbox
''' values are copied to Properties and written to the INI file only when the form closes.
''' </summary>
Public Class FrmOptions

    Dim genFns As New GeneralFns
    Dim pptys As New DFK
    Dim savedSearchesPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Synolix\Searches.dat"
    Dim FIO As FileIO

    Private Sub FrmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iLang As System.Windows.Forms.InputLanguage
        Dim lst As New List(Of String)

        Try

            Me.Icon = My.Resources.IconSm
            Dim settingsData As New AppData

            ' Read the INI file first so the Properties values used below hold the saved settings.
            settingsData.getApplicationSettingsFromINIFile("")

            Me.cmbLanguage0.Text = Properties.pStrLanguage0
            Me.cmbLanguage1.Text = Properties.pStrLanguage1
            Me.cmbLanguage2.Text = Properties.pStrLanguage2
            Me.chkOpenFromLastLocation.Checked = Properties.pBoolFrmOptionsOpenFromLastLocation
            Me.chkAlwaysUseWhiteBkgForPrint.Checked = Properties.pBoolAlwaysUseWhiteBackgroundColorForPrinting
            Me.chkSetFocusTextboxOnMouseOver.Checked = Properties.pBoolSetfocusOnTextboxOnMouseover
            Me.chkOptOutOfFontChangeWarnings.Checked = Properties.pBoolFrmOptionsOptOutOfFutureChangeFontWarnings
            Me.chkSupressWarningWhenLanguageNotInstalled.Checked = Properties.pBoolSupressWarningWhenLanguageNotInstalled

            ' Populate the comboboxes with the installed languages
            For Each iLang In InputLanguage.InstalledInputLanguages
                ' Several keyboard layouts can share one culture, so the same English name can
                ' appear more than once; the list keeps each name to a single entry per combobox.
                If (Not lst.Contains(iLang.Culture.EnglishName)) Then
                    Me.cmbLanguage0.Items.Add(iLang.Culture.EnglishName)
                    Me.cmbLanguage1.Items.Add(iLang.Culture.EnglishName)
                    Me.cmbLanguage2.Items.Add(iLang.Culture.EnglishName)
                End If
                lst.Add(iLang.Culture.EnglishName)
            Next
            Me.cmbLanguage0.Items.Add("Latin (Ancient)")
            Me.cmbLanguage1.Items.Add("Latin (Ancient)")
            Me.cmbLanguage2.Items.Add("Latin (Ancient)")
            ' Setting Sorted after the items are added also sorts the items already present.
            Me.cmbLanguage0.Sorted = True
            Me.cmbLanguage1.Sorted = True
            Me.cmbLanguage2.Sorted = True

            ' The Text values are assigned again because in a DropDownList combo, Text only
            ' selects a value that matches an existing item, and the items did not exist at the
            ' first assignment. Selecting a matching item raises SelectedIndexChanged, so the
            ' handlers below also run while the form loads.
            Me.cmbLanguage0.Text = Properties.pStrLanguage0
            Me.cmbLanguage1.Text = Properties.pStrLanguage1
            Me.cmbLanguage2.Text = Properties.pStrLanguage2

        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & ControlChars.NewLine _
            & Err.Description & ControlChars.NewLine & " Exception:  " & ex.ToString)
        End Try

    End Sub

    Private Sub cmbLanguage0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLanguage0.SelectedIndexChanged

        Try
            ' If nothing has been selected, do not continue processing
            If (cmbLanguage0.SelectedItem.ToString = "") Then Exit Sub

            ' Ask the parent form about the selected language.
            '   If it says so, do not continue processing.
            If (FrmMain.GetInstalledLanguages(cmbLanguage0.SelectedItem.ToString)) Then
                Exit Sub
            Else
                ' Set the language in the parent form.
                FrmMain.setLanguage(0, cmbLanguage0.SelectedItem.ToString)
                ' The full name, such as "Hebrew (Israel)", is stored here, not the shortened text
                ' shown in the combobox.
                Properties.pStrCurrentLanguage = cmbLanguage0.SelectedItem.ToString
                FrmMain.rbLanguage0.Checked = True

                ' Reformat the name of the language in the combobox of this form
                '   Example:  "Hebrew (Israel)" becomes "Hebrew)".
                Dim strA As String = cmbLanguage0.SelectedItem.ToString
                If InStr(strA, " ") > 0 Then
                    ' InStr is 1-based: for "Hebrew (Israel)" the space is at 7, so LSet keeps 6
                    ' characters, "Hebrew".
                    cmbLanguage0.Text = LSet(strA, InStr(strA, " ") - 1) & ")"

                    ' Reformat the name of the language in the radio button label
                    '   Example:  "Hebrew (Israel)" becomes "Hebrew ".
                    ' The length is InStr itself, so the space is kept: 7 characters, "Hebrew ".
                    FrmMain.rbLanguage0.Text = LSet(strA, InStr(strA, " "))
                End If
                Me.Focus()
            End If

        Catch ex As Exception
            FIO.reportError("Error:" & ex.StackTrace & ". . . ." & ControlChars.NewLine _
            & Err.Description & ControlChars.NewLine & " Exception:  " & ex.ToString)
        End Try

    End Sub

    Private Sub cmbLanguage1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLanguage1.SelectedIndexChanged

        If (cmbLanguage1.SelectedItem.ToString = "") Then Exit Sub
        Dim strA As String
        If (FrmMain.GetInstalledLanguages(cmbLanguage1.SelectedItem.ToString)) Then
            Exit Sub
        Else
            FrmMain.setLanguage(1, cmbLanguage1.SelectedItem.ToString)
            Properties.pStrCurrentLanguage = cmbLanguage1.SelectedItem.ToString
            FrmMain.rbLanguage1.Checked = True
            strA = cmbLanguage1.SelectedItem.ToString
            If InStr(strA, " ") > 0 Then
                cmbLanguage1.Text = LSet(strA, InStr(strA, " ") - 1) & ")"
                FrmMain.rbLanguage1.Text = LSet(strA, InStr(strA, " "))
            End If
            Me.Focus()
        End If
    End Sub

    Private Sub cmbLanguage2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLanguage2.SelectedIndexChanged

        If (cmbLanguage2.SelectedItem.ToString = "") Then Exit Sub
        Dim strA As String
        If (FrmMain.GetInstalledLanguages(cmbLanguage2.SelectedItem.ToString)) Then
            Exit Sub
        Else
            FrmMain.setLanguage(2, cmbLanguage2.SelectedItem.ToString)
            Properties.pStrCurrentLanguage = cmbLanguage2.SelectedItem.ToString
            FrmMain.rbLanguage2.Checked = True
            strA = cmbLanguage2.SelectedItem.ToString
            If InStr(strA, " ") > 0 Then
                cmbLanguage2.Text = LSet(strA, InStr(strA, " ") - 1) & ")"
                FrmMain.rbLanguage2.Text = LSet(strA, InStr(strA, " "))
            End If
            Me.Focus()
        End If

    End Sub
 
    Private Sub FrmOptions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' This only works because KeyPreview is set on the form, which lets the form see the key
        ' before the focused control.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmOptions_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' IMPORTANT!!!
        ' If a display language is not assigned to a object variable, then
        '   the current values will disappear once the form closes. 
        ' Therefore, reassign the current language to all 3 objects variables
        ' The selected item holds the whole name; the combo's text is the shortened one. A combo
        ' with no language selected (its language is not installed here) keeps the old one.

        If cmbLanguage0.SelectedItem IsNot Nothing Then Properties.pStrLanguage0 = cmbLanguage0.SelectedItem.ToString
        ' The label keeps the name up to and including its first space, as in the combobox
        ' handlers, or the whole name and a space where it has none.
        FrmMain.rbLanguage0.Text = LSet(Properties.pStrLanguage0, InStr(Properties.pStrLanguage0 & " ", " "))

        If cmbLanguage1.SelectedItem IsNot Nothing Then Properties.pStrLanguage1 = cmbLanguage1.SelectedItem.ToString
        FrmMain.rbLanguage1.Text = LSet(Properties.pStrLanguage1, InStr(Properties.pStrLanguage1 & " ", " "))

        If cmbLanguage2.SelectedItem IsNot Nothing Then Properties.pStrLanguage2 = cmbLanguage2.SelectedItem.ToString
        FrmMain.rbLanguage2.Text = LSet(Properties.pStrLanguage2, InStr(Properties.pStrLanguage2 & " ", " "))

        ' Set the other miscellaneous checkbox immediately
        Properties.pBoolFrmOptionsOpenFromLastLocation = Me.chkOpenFromLastLocation.Checked
        Properties.pBoolAlwaysUseWhiteBackgroundColorForPrinting = Me.chkAlwaysUseWhiteBkgForPrint.Checked
        Properties.pBoolSetfocusOnTextboxOnMouseover = Me.chkSetFocusTextboxOnMouseOver.Checked
        Properties.pBoolFrmOptionsOptOutOfFutureChangeFontWarnings = Me.chkOptOutOfFontChangeWarnings.Checked
        Properties.pBoolSupressWarningWhenLanguageNotInstalled = Me.chkSupressWarningWhenLanguageNotInstalled.Checked

        Dim settingsData As New AppData
        ' In VB, CInt(True) is -1, so Math.Abs turns the flags into "1" or "0" before they are
        ' stored.
        settingsData.saveAppSettingsToPropertiesOnly("FrmOptionsOpenFromLastLocation", CStr(Math.Abs(CInt(Properties.pBoolFrmOptionsOpenFromLastLocation))))
        settingsData.saveAppSettingsToPropertiesOnly("AlwaysUseWhiteBackgroundColorForPrinting", CStr(Math.Abs(CInt(Properties.pBoolAlwaysUseWhiteBackgroundColorForPrinting))))

        settingsData.saveAppSettingsToPropertiesOnly("FrmOptionsMouseOver", CStr(Math.Abs(CInt(Properties.pBoolSetfocusOnTextboxOnMouseover))))
        settingsData.saveAppSettingsToPropertiesOnly("FrmOptionsOptOutOfFutureChangeFontWarnings", CStr(Math.Abs(CInt(Properties.pBoolFrmOptionsOptOutOfFutureChangeFontWarnings))))
        settingsData.saveAppSettingsToPropertiesOnly("SupressLanguageCheck", CStr(Math.Abs(CInt(Properties.pBoolSupressWarningWhenLanguageNotInstalled))))
        ' The file is written only here, so every saveAppSettingsToPropertiesOnly call must come
        ' before this line to be included.
        settingsData.saveApplicationSettingsToINIFile()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
End Class
