''' <summary>
''' Fills the form's labels once at load with the application's name, version, path, data file
''' paths, current culture and the distinct installed input-language names, and closes the form when
''' the close button is clicked.
''' </summary>
Public Class FrmAppInfo

    Private Sub FrmAppInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fio As New FileIO
        Dim languages As New List(Of String)
        Dim languagestext = ""

        Try
            For Each language As InputLanguage In System.Windows.Forms.InputLanguage.InstalledInputLanguages
                ' Several input languages can share one culture, so each English culture name is
                ' kept only once, in first-seen order.
                If languages.Contains(language.Culture.EnglishName) = False Then
                    languages.Add(language.Culture.EnglishName)
                End If
            Next
            Dim countlanguages = 0
            For Each language As String In languages
                languagestext = languagestext + " " + language
                countlanguages = countlanguages + 1
                ' A line break follows every fifth name; with seven names the text holds five
                ' names, a break, then two.
                If countlanguages Mod 5 = 0 Then
                    languagestext = languagestext + vbCrLf
                End If
            Next
            ' Starts the list on a new line below the caption.
            languagestext = vbCrLf & languagestext
            lAppName.Text = "Application Name : " + Application.ProductName
            lAppVersion.Text = "Application Version : " + Application.ProductVersion
            lAppPath.Text = "Application Path : " + Application.ExecutablePath
            lSearchDataPath.Text = "Application Search Data Path : " + Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Synolix\Searches.dat"
            lAppDataPath.Text = "Application Data Path : " + Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Synolix\Synolix.dat"
            lCurrentCulture.Text = "Application Culture : " + Application.CurrentCulture.ToString
            lLanguagesInstalled.Text = "Installed Languages : " + languagestext

        Catch ex As Exception
            ' An exception stops the remaining labels from being set; the stack trace and message
            ' go to reportError instead.
            fio.reportError("Error:" + ex.StackTrace + ". . . ." & vbCrLf + Err.Description + vbCrLf & " Exception:  " + ex.ToString)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
