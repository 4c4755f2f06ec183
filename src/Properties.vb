Public Class Properties
    Public Shared pBoolPrintPagesMode As Boolean

    ''' <summary>
    ''' Separate array from pColor_ColorPanel0 to 7. Its entries from index 3 on have different
    ''' defaults, and changing one set never changes the other.
    ''' </summary>
    Public Shared pColorArry_FrmMain_ColorPanel() As Color = {Color.Red, Color.DarkGreen, Color.DarkBlue, Color.Brown, Color.LightSkyBlue, Color.LightSeaGreen, Color.SlateBlue, Color.Gold}

    ''' <summary>
    ''' Starts as RichTextBoxFinds.None, the value 0, until assigned.
    ''' </summary>
    Public Shared pRichTextBoxFinds_GFindMode As RichTextBoxFinds

    ''' <summary>
    ''' 0 until assigned.
    ''' </summary>
    Public Shared pSingle_FontSize As Single
    Public Shared pColor_BackColor As Color = Color.Silver
    ''' <summary>
    ''' Holds the text form Color.ToString gives for pColor_BackColor, so change both together to
    ''' keep them matching.
    ''' </summary>
    Public Shared pStr_BackColor As String = "Color [Silver]"
    Public Shared pStrCurrentLanguage As String = ""

    Public Shared pStrLanguage0 As String = "English (United States)"
    Public Shared pStrLanguage1 As String = "Greek (Greece)"
    Public Shared pStrLanguage2 As String = "Russian (Russia)"


    Public Shared pIntColorReplaceModes As Integer = 10000000
    Public Shared pIntTextReplaceModes As Integer = 11000000
    ''' <summary>
    ''' The main window's place and size. The ones saved for the next start are kept in My.Settings.
    ''' </summary>
    Public Shared pIntFrmMainXLocation As Integer = 90
    ''' <summary>
    ''' Starting values used until a saved choice is loaded.
    ''' </summary>
    Public Shared pIntFrmMainYLocation As Integer = 100
    Public Shared pIntFrmMainWidth As Integer = 1080
    Public Shared pIntFrmMainHeight As Integer = 900
    Public Shared pIntFrmMainRTBSelectionStart As Integer = 0
    Public Shared pBoolFrmMainWordWrap As Boolean = True

    Public Shared pLongRTBSpellCheckIndex As Long

    Public Shared pColor_ColorPanel0 As Color = Color.Red
    Public Shared pColor_ColorPanel1 As Color = Color.DarkGreen
    Public Shared pColor_ColorPanel2 As Color = Color.DarkBlue
    Public Shared pColor_ColorPanel3 As Color = Color.Chocolate
    Public Shared pColor_ColorPanel4 As Color = Color.DarkMagenta
    Public Shared pColor_ColorPanel5 As Color = Color.LightSeaGreen
    Public Shared pColor_ColorPanel6 As Color = Color.SlateBlue
    Public Shared pColor_ColorPanel7 As Color = Color.SaddleBrown

    Public Shared pStrFrmColorLabel0 As String = ""
    Public Shared pStrFrmColorLabel1 As String = ""
    Public Shared pStrFrmColorLabel2 As String = ""
    Public Shared pStrFrmColorLabel3 As String = ""
    Public Shared pStrFrmColorLabel4 As String = ""
    Public Shared pStrFrmColorLabel5 As String = ""
    Public Shared pStrFrmColorLabel6 As String = ""
    Public Shared pStrFrmColorLabel7 As String = ""


    ''' <summary>
    ''' Separate copies with the same defaults as pColor_ColorPanel0 to 7. Neither set updates the
    ''' other.
    ''' </summary>
    Public Shared pColor_ColorArray0 As Color = Color.Red
    Public Shared pColor_ColorArray1 As Color = Color.DarkGreen
    Public Shared pColor_ColorArray2 As Color = Color.DarkBlue
    Public Shared pColor_ColorArray3 As Color = Color.Chocolate
    Public Shared pColor_ColorArray4 As Color = Color.DarkMagenta
    Public Shared pColor_ColorArray5 As Color = Color.LightSeaGreen
    Public Shared pColor_ColorArray6 As Color = Color.SlateBlue
    Public Shared pColor_ColorArray7 As Color = Color.SaddleBrown

    ''' <summary>
    ''' These are for storing key press flags needed for shortcuts and hotkeys.
    ''' </summary>
    Public Shared pBoolControlKeyDown As Boolean = False
    Public Shared pBoolAltKeyDown As Boolean = False
    Public Shared pBoolUpArrowKeyDown As Boolean = False
    Public Shared pBoolDownArrowKeyDown As Boolean = False

    Public Shared pBoolLanguageJustChanged As Boolean = False
    Public Shared pBoolShiftKeyDown As Boolean = False

    Public Shared pBoolFrmOptionsOpenFromLastLocation As Boolean = True
    Public Shared pBoolSetfocusOnTextboxOnMouseover As Boolean = False


   

    Public Shared pStrSetUserAgreed As String = ""

    Public Shared pIntLastBackUpCount As Integer = 0

    Public Shared pBoolFrmOptionsOptOutOfFutureChangeFontWarnings As Boolean = False


    Public Shared pBoolSupressWarningWhenLanguageNotInstalled As Boolean = False

    ''' <summary>
    ''' This holds which textbox has last had focus. NOTE: Can contain the menu position index o a main menu item to use as reference to a specific frmMain textbox.
    ''' </summary>
    Public Shared pIntTxtBoxLastFocusedOn As Integer = 0

    Public Shared pStrNameOfSearchTable As String = ""
    Public Shared pStrLastOpenTable As String = ""


    ''' <summary>
    ''' Starting position until a saved position is loaded.
    ''' </summary>
    Public Shared pIntFrmColorXLocation As Integer = 50
    Public Shared pIntFrmColorYLocation As Integer = 50

    Public Shared pBoolChkAutoFindNext As Boolean = True

    Public Shared pIntSuffixPrefixAllOrBlacklist As Integer = 0

    Public Shared pBoolCaseSensitive As Boolean = False
    Public Shared pBoolWordOnly As Boolean = False
    Public Shared pIntReplaceAll_LMEndPoint As Integer = 0
    Public Shared pIntScrollPostition As Integer = 0
    Public Shared pStrCurrentFilePath As String = ""
    Public Shared pBoolSectionSearchInProgress As Boolean = False
    Public Shared pStrMarkedText As String = ""
    Public Shared pBoolCursorState As Boolean = False
    ''' <summary>
    ''' Public backing field for pIntCursorPosition. Writing it directly skips the clamp, which only
    ''' runs when the property is read.
    ''' </summary>
    Public Shared intPosition As Integer

    '(for frmSectionSearchCombo)
    Public Shared pIntFrmSectionXLocation As Integer = 60
    Public Shared pIntFrmSectionYLocation As Integer = 60
    ''' <summary>
    ''' Starting size until a saved size is loaded.
    ''' </summary>
    Public Shared pIntFrmSectionWidth As Integer = 200
    Public Shared pIntFrmSectionHeight As Integer = 300

    Public Shared pIntReplaceAll_LMStartPoint As Integer = 0

    Public Shared pStr_SearchString As String = ""
    Public Shared pBoolFrmColorSearchSaved As Boolean = True


    Public Shared pBoolAlwaysUseWhiteBackgroundColorForPrinting As Boolean = True
    Public Shared pBoolNewFileNameAlreadyExistsButHasBeenSaved As Boolean = True
    Public Shared pBoolRTBModified As Boolean = False

    Public Shared pBoolFileOpenCancelled As Boolean = False

    Public Shared pBoolImportingTitles As Boolean = False

    Public Shared pBoolDestinationIsRTB As Boolean = False

    Public Shared pBoolDeleteEntryFromDataFileCancelled As Boolean = False

    ''' <summary>
    ''' Nothing until assigned.
    ''' </summary>
    Public Shared pStrBuildDateTime As String

    ''' <summary>
    ''' Nothing until assigned.
    ''' </summary>
    Public Shared pDataObject As System.Windows.Forms.IDataObject

    ''' <summary>
    ''' Declared without New, so it is Nothing until a collection is assigned.
    ''' </summary>
    Public Shared pStringCollection_Dictionary As System.Collections.Specialized.StringCollection

    ''' <summary>
    ''' Nothing until assigned, like pStringCollection_Dictionary.
    ''' </summary>
    Public Shared pStringCollection_ScNotFound As System.Collections.Specialized.StringCollection

#Region "Volume and Rate Properties"

    ''' <summary>
    ''' This property stores the cursor position (generally an integer value) in a main textbox.
    ''' </summary>
    ''' <returns>The character position of the cursor as an integer.</returns>
    ''' <remarks>This property is used in the header checker called caret crawler.
    ''' it allows the system to keep track of where the user is in the textbox for found searches in particular.</remarks>
    Public Shared Property pIntCursorPosition() As Integer
        Get
            ' Negative positions read back as 0, and the getter also writes that 0 into the shared
            ' field. The setter stores any value unchecked, so after setting -5 a read returns 0.
            If intPosition < 0 Then
                intPosition = 0
            End If
            Return intPosition
        End Get


        Set(ByVal value As Integer)
            intPosition = value

        End Set
    End Property

    ''' <summary>
    ''' Instance field, unlike the shared fields around it, so each Properties object holds its own
    ''' volume and the property needs an instance.
    ''' </summary>
    Private intSpeakerVolume As Integer
    ''' <summary>
    ''' Sets the property to the volume of the text to speech generator.
    ''' </summary>
    ''' <value> A value between 0 and 99 will cause the value to be kept, 
    ''' otherwise the value is set to zero (0).</value>
    ''' <returns>Returns the volume when called within code.</returns>
    ''' <remarks>This variable stores the user selected volume.</remarks>
    Public Property pIntSpeakerVolume() As Integer

        Get
            Return intSpeakerVolume
        End Get


        Set(ByVal value As Integer)
            ' Only 0 to 99 is kept. Anything else, including 100 or -1, becomes 0 rather than the
            ' nearest bound, so setting 150 leaves the volume at 0.
            If value > -1 And value < 100 Then
                intSpeakerVolume = value
            Else
                intSpeakerVolume = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' Instance field, like intSpeakerVolume, so the rate is per object, not shared.
    ''' </summary>
    Private intSpeakerRate As Integer
    ''' <summary>
    ''' Sets the text to speech generator's speed of comprhensible delivery rate. Acceptable values are between +10 and -10.
    ''' </summary>
    ''' <value>Integers +10 to -10.</value>
    ''' <returns>Returns the generator's delivery rate as an integer.</returns>
    ''' <remarks>If the property is set outside of the acceptable values, the property will default to 0 (zero).</remarks>
    Public Property pIntSpeakerRate() As Integer
        Get
            Return intSpeakerRate
        End Get


        Set(ByVal value As Integer)
            ' Only -10 to 10 is kept. Anything else becomes 0 rather than the nearest bound, so
            ' setting 11 gives 0, not 10.
            If value > -11 And value < 11 Then
                intSpeakerRate = value
            Else
                intSpeakerRate = 0
            End If
        End Set
    End Property

#End Region


End Class
