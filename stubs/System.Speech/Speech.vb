' Stand-in for System.Speech, which Mono lacks, with only the members SynoLix calls: one en-US
' voice, and a synthesizer that speaks with Debian's espeak-ng and writes each text it hands on to
' standard output.

Namespace System.Speech.AudioFormat
    Public Enum EncodingFormat
        Pcm = 1
    End Enum

    Public Class SpeechAudioFormatInfo
        Public ReadOnly Property EncodingFormat As EncodingFormat = EncodingFormat.Pcm
    End Class
End Namespace

Namespace System.Speech.Synthesis
    Public Enum SynthesizerState
        Ready
        Speaking
        Paused
    End Enum

    Public Enum VoiceGender
        Neutral = 3
    End Enum

    Public Enum VoiceAge
        Adult = 30
    End Enum

    Public Class VoiceInfo
        Public ReadOnly Property Name As String = "Stand-in Voice"
        Public ReadOnly Property Culture As CultureInfo = New CultureInfo("en-US")
        Public ReadOnly Property Age As VoiceAge = VoiceAge.Adult
        Public ReadOnly Property Gender As VoiceGender = VoiceGender.Neutral
        Public ReadOnly Property Description As String = "Speaks with espeak-ng"
        Public ReadOnly Property Id As String = "StandIn_enUS"
        Public ReadOnly Property SupportedAudioFormats As New ReadOnlyCollection(Of System.Speech.AudioFormat.SpeechAudioFormatInfo)({New System.Speech.AudioFormat.SpeechAudioFormatInfo()})
        Public ReadOnly Property AdditionalInfo As IDictionary(Of String, String) = New Dictionary(Of String, String)
    End Class

    Public Class InstalledVoice
        Public ReadOnly Property VoiceInfo As New VoiceInfo
        Public ReadOnly Property Enabled As Boolean = True
    End Class

    ''' <summary>
    ''' Each text is spoken by an espeak-ng process at 175 + 8 * Rate words a minute (95 to 255;
    ''' 175 is espeak-ng's default) and at amplitude Volume (0 to 100; espeak-ng's default is 100).
    ''' Pause and Resume stop and continue that process, and cancelling kills it. A new text
    ''' replaces speech that is still running or paused instead of queueing behind it. espeak-ng's
    ''' own output is discarded; with no sound device it ends at once.
    ''' </summary>
    Public Class SpeechSynthesizer
        Public Property Rate As Integer
        Public Property Volume As Integer = 100
        Private speaker As Process
        Private paused As Boolean

        Public ReadOnly Property State As SynthesizerState
            Get
                If speaker Is Nothing OrElse speaker.HasExited Then Return SynthesizerState.Ready
                Return If(paused, SynthesizerState.Paused, SynthesizerState.Speaking)
            End Get
        End Property

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Return New ReadOnlyCollection(Of InstalledVoice)({New InstalledVoice()})
        End Function

        Public Function GetInstalledVoices(ByVal culture As CultureInfo) As ReadOnlyCollection(Of InstalledVoice)
            Return New ReadOnlyCollection(Of InstalledVoice)(GetInstalledVoices().Where(Function(v) v.VoiceInfo.Culture.Equals(culture)).ToList())
        End Function

        Public Sub SpeakAsync(ByVal textToSpeak As String)
            Console.WriteLine("[speech rate=" & Rate & " volume=" & Volume & "] " & textToSpeak)
            SpeakAsyncCancelAll()
            Dim start As New ProcessStartInfo("espeak-ng", "--stdin -s " & (175 + 8 * Rate) & " -a " & Volume)
            start.UseShellExecute = False
            start.RedirectStandardInput = True
            start.RedirectStandardOutput = True
            start.RedirectStandardError = True
            speaker = Process.Start(start)
            speaker.BeginOutputReadLine()
            speaker.BeginErrorReadLine()
            ' The text goes to standard input, as UTF-8, so none of it is read as an option.
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(textToSpeak)
            Try
                speaker.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
                speaker.StandardInput.Close()
            Catch ex As IOException
                ' espeak-ng ended before reading it all, e.g. for want of a sound device.
            End Try
        End Sub

        Public Sub Pause()
            If State = SynthesizerState.Speaking Then
                Process.Start("kill", "-STOP " & speaker.Id).WaitForExit()
                paused = True
            End If
        End Sub

        Public Sub [Resume]()
            If State = SynthesizerState.Paused Then
                Process.Start("kill", "-CONT " & speaker.Id).WaitForExit()
                paused = False
            End If
        End Sub

        Public Sub SpeakAsyncCancelAll()
            If State <> SynthesizerState.Ready Then
                Try
                    speaker.Kill()
                Catch ex As Exception When speaker.HasExited
                    ' It ended on its own meanwhile.
                End Try
            End If
            speaker = Nothing
            paused = False
        End Sub

        ''' <summary>Ends speech that is still running or paused.</summary>
        Public Sub Dispose()
            SpeakAsyncCancelAll()
        End Sub
    End Class
End Namespace
