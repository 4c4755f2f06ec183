''' <summary>
''' Shared, program-wide strings: fixed key names ending in "=", two eight-character mode strings,
''' and eight colour panel strings. None of them is ReadOnly or Const, so any code can reassign
''' them, and every reader then sees the new value.
''' </summary>
Public Class DFK

    ' "Holder" Section
    Public Shared keyStr_FrmOptionsOpenFromLastLocation As String = "FrmOptionsOpenFromLastLocation="

    ''' <summary>
    ''' Each key keeps its trailing "=" so a value can be appended directly; changing a key's
    ''' spelling or casing, such as "setUserAgreed=", changes the exact text any comparison sees.
    ''' </summary>
    Public Shared keyStr_FrmOptionsMouseOver As String = "FrmOptionsMouseOver="
    Public Shared keyStr_SetUserAgreed As String = "setUserAgreed="
    Public Shared keyStr_FrmOptionsOptOutOfFutureChangeFontWarnings As String = "FrmOptionsOptOutOfFutureChangeFontWarnings="
    Public Shared keyStr_LastBackUpCount As String = "lastBackUpCount="
    Public Shared keyStr_SupressLanguageCheck As String = "supressLanguageCheck="
    Public Shared keyStr_AlwaysUseWhiteBackgroundColorForPrinting As String = "AlwaysUseWhiteBackgroundColorForPrinting="


    ''' <summary>
    ''' Position and size keys come in X/Y and Width/Height groups for each form; the colour form
    ''' has only location keys.
    ''' </summary>
    Public Shared keyStr_FrmMainXLocation As String = "FrmMainXLocation="
    Public Shared keyStr_FrmMainYLocation As String = "FrmMainYLocation="
    Public Shared keyStr_FrmMainWidth As String = "FrmMainWidth="
    Public Shared keyStr_FrmMainHeight As String = "FrmMainHeight="
    Public Shared keyStr_FrmMainRTBSelectionStart As String = "FrmMainRTBSelectionStart="
    Public Shared keyStr_FrmMainRTBBackColor As String = "FrmMainRTBBackColor="

    Public Shared keyStr_FrmColorXLocation As String = "FrmColorXLocation="
    Public Shared keyStr_FrmColorYLocation As String = "FrmColorYLocation="

    Public Shared keyStr_FrmSectionXLocation As String = "FrmSectionXLocation="
    Public Shared keyStr_FrmSectionYLocation As String = "FrmSectionYLocation="
    Public Shared keyStr_FrmSectionWidth As String = "FrmSectionWidth="
    Public Shared keyStr_FrmSectionHeight As String = "FrmSectionHeight="

    '**************************************************************************

    Public Shared keyStr_ColorReplaceModes As String = "10000000"
    ''' <summary>
    ''' Both mode strings are eight characters of 0s and 1s and differ only in the second character.
    ''' </summary>
    Public Shared keyStr_TextReplaceModes As String = "11000000"


    '#########################################
    'For Color Swatch Form
    '#########################################

    Public Shared pStrColorPanel0 As String = ""
    ''' <summary>
    ''' Panels 0 through 7 each start empty and are shared rather than per instance, so a value set
    ''' from one form persists for the life of the program.
    ''' </summary>
    Public Shared pStrColorPanel1 As String = ""
    Public Shared pStrColorPanel2 As String = ""
    Public Shared pStrColorPanel3 As String = ""
    Public Shared pStrColorPanel4 As String = ""
    Public Shared pStrColorPanel5 As String = ""
    Public Shared pStrColorPanel6 As String = ""
    Public Shared pStrColorPanel7 As String = ""

End Class
