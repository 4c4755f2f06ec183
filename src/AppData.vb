
''' <summary>
''' Converts the shared p* settings to and from the key=value text file. The file is read from
''' iniFilePath but written to FrmMain.Synolix_INI_Path.
''' </summary>
Public Class AppData
    Dim genFns As GeneralFns = New GeneralFns
    Dim FIO As FileIO = New FileIO
    ''' <summary>
    ''' Built from the machine-wide common application data folder, so all users of the computer
    ''' share one settings file; in this class only getApplicationSettingsFromINIFile reads from
    ''' this path.
    ''' </summary>
    Dim iniFilePath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Synolix\Synolix.ini"
    Dim folderName As String = "Synolix"
    Dim iniFileName As String = "Synolix.ini"
    Dim AppDataDictionary As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
    Public ListOfSettings As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Builds the full text from the current p* values rather than editing the existing file, so a
    ''' value must be set in memory, for example through saveAppSettingsToPropertiesOnly, before
    ''' this call to be saved.
    ''' </summary>
    Public Sub saveApplicationSettingsToINIFile()
        Dim configDataFromKeys As String = ""
        Dim showOrHide As String = ""
        Dim backColor As String = ""
        Dim keyStr As String
        ' Written as its own line with no "=", so getApplicationSettingsFromINIFile skips it when
        ' the file is read back.
        keyStr = "Eº§" & vbCrLf
        Try
            pStrBuildDateTime = System.DateTime.Today.ToShortDateString & "  " & System.DateTime.Now.ToLongTimeString & vbCrLf
            Dim buildDateTimeString As String = "BuildDateTime=2/11/2013  5:38:32 PM"
            ' The stored value is the whole key=value text, so pStrBuildDateTime holds the
            ' "BuildDateTime=" prefix as well as the stamp until the file is read again, when only
            ' the part after the first "=" is kept.
            pStrBuildDateTime = buildDateTimeString

            ' Booleans go out as 1 or 0: CInt(True) is -1 in VB, and Math.Abs turns it into 1,
            ' while False stays 0.
            DFK.keyStr_FrmOptionsOpenFromLastLocation = "FrmOptionsOpenFromLastLocation=" & (Math.Abs(CInt(pBoolFrmOptionsOpenFromLastLocation))) & vbCrLf
            DFK.keyStr_AlwaysUseWhiteBackgroundColorForPrinting = "AlwaysUseWhiteBackgroundColorForPrinting=" & (Math.Abs(CInt(pBoolAlwaysUseWhiteBackgroundColorForPrinting))) & vbCrLf
            DFK.keyStr_FrmOptionsMouseOver = "FrmOptionsMouseOver=" & (Math.Abs(CInt(pBoolSetfocusOnTextboxOnMouseover))) & vbCrLf
            DFK.keyStr_FrmOptionsOptOutOfFutureChangeFontWarnings = "FrmOptionsOptOutOfFutureChangeFontWarnings=" & (Math.Abs(CInt(pBoolFrmOptionsOptOutOfFutureChangeFontWarnings))) & vbCrLf
            DFK.keyStr_LastBackUpCount = "LastBackUpCount=" & pIntLastBackUpCount & vbCrLf
            DFK.keyStr_SupressLanguageCheck = "SupressLanguageCheck=" & (Math.Abs(CInt(pBoolSupressWarningWhenLanguageNotInstalled))) & vbCrLf
            DFK.keyStr_SetUserAgreed = "SetUserAgreed=" & pStrSetUserAgreed & vbCrLf
            ' The concatenation captures the DFK strings as they are now, so the later
            ' reassignment of keyStr_LastBackUpCount does not change this block, and the count is
            ' written twice.
            showOrHide = DFK.keyStr_FrmOptionsOpenFromLastLocation & DFK.keyStr_AlwaysUseWhiteBackgroundColorForPrinting & DFK.keyStr_FrmOptionsMouseOver & DFK.keyStr_FrmOptionsOptOutOfFutureChangeFontWarnings & DFK.keyStr_LastBackUpCount & DFK.keyStr_SupressLanguageCheck & DFK.keyStr_SetUserAgreed

            DFK.keyStr_FrmMainRTBBackColor = "FrmMainRTBBackColor=" & pColor_BackColor.ToString & vbCrLf
            DFK.keyStr_FrmColorXLocation = "FrmColorXLocation=" & pIntFrmColorXLocation & vbCrLf
            DFK.keyStr_FrmColorYLocation = "FrmColorYLocation=" & pIntFrmColorYLocation & vbCrLf
            DFK.keyStr_FrmSectionXLocation = "FrmSectionXLocation=" & pIntFrmSectionXLocation & vbCrLf
            DFK.keyStr_FrmSectionYLocation = "FrmSectionYLocation=" & pIntFrmSectionYLocation & vbCrLf
            DFK.keyStr_FrmSectionWidth = "FrmSectionWidth=" & pIntFrmSectionWidth & vbCrLf
            DFK.keyStr_FrmSectionHeight = "FrmSectionHeight=" & pIntFrmSectionHeight & vbCrLf
            ' This second count line uses the key spelling "LastBackupCount", which differs in
            ' letter case from the "LastBackUpCount" case label the reader matches.
            DFK.keyStr_LastBackUpCount = "LastBackupCount=" & pIntLastBackUpCount & vbCrLf
            backColor = DFK.keyStr_FrmMainRTBBackColor & DFK.keyStr_FrmColorXLocation & DFK.keyStr_FrmColorYLocation & DFK.keyStr_FrmSectionXLocation & DFK.keyStr_FrmSectionYLocation & DFK.keyStr_FrmSectionWidth & DFK.keyStr_FrmSectionHeight & DFK.keyStr_LastBackUpCount
            ' The stamp gets its own line, so keyStr does not become the tail of its value.
            backColor &= buildDateTimeString & vbCrLf
            ' The file holds, in order, the boolean and agreement block, the color and window
            ' block ending with the build stamp, then keyStr; keyStr already ends in vbCrLf, so
            ' the file ends with an empty line.
            configDataFromKeys = showOrHide & backColor & keyStr & vbCrLf
            FIO.createDirectoryIfItDoesNotExist(FrmMain.Synolix_INI_Path)
            FIO.writeFile(FrmMain.Synolix_INI_Path, configDataFromKeys, False)
        Catch ex As Exception
            ' Errors are reported and not rethrown, so a caller cannot tell the save failed; VB
            ' fills Err from the caught exception, so the report repeats the message alongside the
            ' stack trace and full exception text.
            FIO.reportError("Error:" + ex.StackTrace + ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every line, or with key set only the line whose name equals key, and assigns the
    ''' matching p* value; a name with an empty value restores that setting's built-in default.
    ''' </summary>
    Public Sub getApplicationSettingsFromINIFile(Optional ByVal key As String = "")
        Dim tmpStrData As String = ""
        Dim configDataFromIniFile As List(Of String) = New List(Of String)
        Dim thisNameValuePair As String = ""
        Dim equalPosition As Integer
        Dim X As String = ""
        Dim Y As String = ""
        Dim clrFns As ColorFns
        ' This local FileIO hides the class field for the rest of the method, including the error
        ' report in its Catch.
        Dim FIO As FileIO = New FileIO
        Try
            tmpStrData = FIO.readFile(iniFilePath, True)
            ' Lines are split only on vbCrLf, so a file saved with bare line feeds is seen as one
            ' long line.
            configDataFromIniFile = Split(Trim(tmpStrData), vbCrLf).ToList

            For Each line In configDataFromIniFile
                ' Empty pieces, such as the blank line left after the trailing keyStr line, are
                ' skipped here.
                If line.Length > 0 Then
                    equalPosition = InStr(line, "=")
                    ' InStr is 1-based and returns 0 when "=" is missing, so this test skips lines
                    ' with no "=" and lines that begin with it.
                    If equalPosition - 1 > 0 Then
                        X = Left(line, equalPosition - 1)
                        ' Only the first "=" splits the line: for "FrmSectionWidth=250",
                        ' equalPosition is 16, X takes 15 characters and Y the last 19 - 16 = 3,
                        ' "250"; any later "=" stays in Y.
                        Y = Right(line, line.Length - equalPosition)
                        ' With a key, every other name becomes "xxx", which falls to Case Else and
                        ' is ignored, so only that setting changes.
                        If key.Length > 0 And X <> key Then X = "xxx"
                        Select Case X
                            Case "FrmOptionsOpenFromLastLocation"
                                If Y.Length > 0 Then
                                    ' Any nonzero number becomes True; a value CInt cannot read
                                    ' throws, and the Catch ends the whole loop, leaving later
                                    ' lines of the file unapplied.
                                    pBoolFrmOptionsOpenFromLastLocation = Math.Abs(CInt(Y))
                                Else
                                    pBoolFrmOptionsOpenFromLastLocation = True
                                End If
                            Case "AlwaysUseWhiteBackgroundColorForPrinting"
                                If Y.Length > 0 Then
                                    pBoolAlwaysUseWhiteBackgroundColorForPrinting = Math.Abs(CInt(Y))
                                Else
                                    pBoolAlwaysUseWhiteBackgroundColorForPrinting = True
                                End If
                            Case "FrmOptionsMouseOver"
                                If Y.Length > 0 Then pBoolSetfocusOnTextboxOnMouseover = Math.Abs(CInt(Y)) Else pBoolSetfocusOnTextboxOnMouseover = False
                            Case "FrmOptionsOptOutOfFutureChangeFontWarnings"
                                If Y.Length > 0 Then pBoolFrmOptionsOptOutOfFutureChangeFontWarnings = Math.Abs(CInt(Y)) Else pBoolFrmOptionsOptOutOfFutureChangeFontWarnings = False
                            Case "SupressLanguageCheck"
                                If Y.Length > 0 Then pBoolSupressWarningWhenLanguageNotInstalled = Math.Abs(CInt(Y)) Else pBoolSupressWarningWhenLanguageNotInstalled = False
                            Case "SetUserAgreed"
                                If Y.Length > 0 Then pStrSetUserAgreed = Y Else pStrSetUserAgreed = ""
                            Case "FrmMainRTBBackColor"
                                If Y.Length > 0 Then
                                    clrFns = New ColorFns
                                    ' The value is the Color.ToString text written by
                                    ' saveApplicationSettingsToINIFile; turning it back into a
                                    ' Color is left to ColorFns.interpretColorString.
                                    pColor_BackColor = clrFns.interpretColorString(Y, -1)
                                Else
                                    pColor_BackColor = Color.LightGray
                                End If
                            Case "FrmColorXLocation"
                                ' Positions keep their sign, so a window left of or above the
                                ' primary screen goes back there; Math.Abs makes sizes positive.
                                If Y.Length > 0 Then pIntFrmColorXLocation = CInt(Y) Else pIntFrmColorXLocation = 40
                            Case "FrmColorYLocation"
                                If Y.Length > 0 Then pIntFrmColorYLocation = CInt(Y) Else pIntFrmColorYLocation = 40
                            Case "FrmSectionXLocation"
                                If Y.Length > 0 Then pIntFrmSectionXLocation = CInt(Y) Else pIntFrmSectionXLocation = 200
                            Case "FrmSectionYLocation"
                                If Y.Length > 0 Then pIntFrmSectionYLocation = CInt(Y) Else pIntFrmSectionYLocation = 100
                            Case "FrmSectionWidth"
                                ' A stored "-250" gives a width of 250, while the same text for
                                ' FrmSectionXLocation above stays -250.
                                If Y.Length > 0 Then pIntFrmSectionWidth = Math.Abs(CInt(Y)) Else pIntFrmSectionWidth = 200
                            Case "FrmSectionHeight"
                                If Y.Length > 0 Then pIntFrmSectionHeight = Math.Abs(CInt(Y)) Else pIntFrmSectionHeight = 300
                            Case "LastBackUpCount"
                                If Y.Length > 0 Then pIntLastBackUpCount = Math.Abs(CInt(Y)) Else pIntLastBackUpCount = 0
                            Case "BuildDateTime"
                                If Y.Length > 0 Then pStrBuildDateTime = Y Else pStrBuildDateTime = ""
                            ' Unknown names, the "xxx" of a key filter, and any name not matching
                            ' a case label exactly land here and change nothing.
                            Case Else

                        End Select

                    End If
                End If
            Next


        Catch ex As Exception
            FIO.reportError("Error:" + ex.StackTrace + ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " + ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the agreement marker and rewrites the file at once, so every other current p* value is
    ''' saved with it.
    ''' </summary>
    Public Sub setAppUserAgreed()
        Try
            pStrSetUserAgreed = "согласен"
            saveApplicationSettingsToINIFile()
        Catch ex As Exception
            FIO.reportError("Error:" + ex.StackTrace + ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same names and empty-value defaults as the reader but only updates memory; nothing
    ''' reaches the file until saveApplicationSettingsToINIFile runs, and names not listed match no
    ''' case and are ignored.
    ''' </summary>
    Public Sub saveAppSettingsToPropertiesOnly(ByVal attributeName As String, ByVal attributeValue As String)
        Dim clrFns As ColorFns
        Try
            Select Case attributeName
                Case "FrmOptionsOpenFromLastLocation"
                    ' A Nothing value fails on .Length with a NullReferenceException, which the
                    ' Catch below reports without changing the setting.
                    If attributeValue.Length > 0 Then
                        pBoolFrmOptionsOpenFromLastLocation = Math.Abs(CInt(attributeValue))
                    Else
                        pBoolFrmOptionsOpenFromLastLocation = True
                    End If
                Case "AlwaysUseWhiteBackgroundColorForPrinting"
                    If attributeValue.Length > 0 Then
                        pBoolAlwaysUseWhiteBackgroundColorForPrinting = Math.Abs(CInt(attributeValue))
                    Else
                        pBoolAlwaysUseWhiteBackgroundColorForPrinting = True
                    End If
                Case "FrmOptionsMouseOver"
                    If attributeValue.Length > 0 Then pBoolSetfocusOnTextboxOnMouseover = Math.Abs(CInt(attributeValue)) Else pBoolSetfocusOnTextboxOnMouseover = False
                Case "FrmOptionsOptOutOfFutureChangeFontWarnings"
                    If attributeValue.Length > 0 Then pBoolFrmOptionsOptOutOfFutureChangeFontWarnings = Math.Abs(CInt(attributeValue)) Else pBoolFrmOptionsOptOutOfFutureChangeFontWarnings = False
                Case "SupressLanguageCheck"
                    If attributeValue.Length > 0 Then pBoolSupressWarningWhenLanguageNotInstalled = Math.Abs(CInt(attributeValue)) Else pBoolSupressWarningWhenLanguageNotInstalled = False
                Case "SetUserAgreed"
                    If attributeValue.Length > 0 Then pStrSetUserAgreed = attributeValue Else pStrSetUserAgreed = ""
                Case "FrmMainRTBBackColor"
                    If attributeValue.Length > 0 Then
                        clrFns = New ColorFns
                        pColor_BackColor = clrFns.interpretColorString(attributeValue, -1)
                    Else
                        pColor_BackColor = Color.LightGray
                    End If
                Case "FrmColorXLocation"
                    If attributeValue.Length > 0 Then pIntFrmColorXLocation = CInt(attributeValue) Else pIntFrmColorXLocation = 40
                Case "FrmColorYLocation"
                    If attributeValue.Length > 0 Then pIntFrmColorYLocation = CInt(attributeValue) Else pIntFrmColorYLocation = 40
                Case "FrmSectionXLocation"
                    If attributeValue.Length > 0 Then pIntFrmSectionXLocation = CInt(attributeValue) Else pIntFrmSectionXLocation = 200
                Case "FrmSectionYLocation"
                    If attributeValue.Length > 0 Then pIntFrmSectionYLocation = CInt(attributeValue) Else pIntFrmSectionYLocation = 100
                Case "FrmSectionWidth"
                    If attributeValue.Length > 0 Then pIntFrmSectionWidth = Math.Abs(CInt(attributeValue)) Else pIntFrmSectionWidth = 200
                Case "FrmSectionHeight"
                    If attributeValue.Length > 0 Then pIntFrmSectionHeight = Math.Abs(CInt(attributeValue)) Else pIntFrmSectionHeight = 300
                Case "LastBackUpCount"
                    If attributeValue.Length > 0 Then pIntLastBackUpCount = Math.Abs(CInt(attributeValue)) Else pIntLastBackUpCount = 0
                Case "BuildDateTime"
                    If attributeValue.Length > 0 Then pStrBuildDateTime = attributeValue Else pStrBuildDateTime = ""
            End Select
        Catch ex As Exception
            FIO.reportError("Error:" + ex.StackTrace + ". . . ." & vbCrLf & Err.Description & vbCrLf & " Exception:  " + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' str1 is passed ByVal, so the caller's variable is unchanged; only the returned string holds
    ''' both parts, and VB's &amp; treats a Nothing part as empty.
    ''' </summary>
    Public Function appendStrings(ByVal str1 As String, ByVal str2 As String) As String
        str1 &= str2
        Return str1
    End Function
End Class
