' Stand-in for System.Speech, which Mono lacks: one en-US voice, and a synthesizer that writes the
' text it would speak to standard output and keeps its state through pause, resume and cancel.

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
        NotSet
        Male
        Female
        Neutral
    End Enum

    Public Enum VoiceAge
        NotSet
        Child = 10
        Teen = 15
        Adult = 30
        Senior = 65
    End Enum

    Public Class VoiceInfo
        Public ReadOnly Property Name As String = "Stand-in Voice"
        Public ReadOnly Property Culture As CultureInfo = New CultureInfo("en-US")
        Public ReadOnly Property Age As VoiceAge = VoiceAge.Adult
        Public ReadOnly Property Gender As VoiceGender = VoiceGender.Neutral
        Public ReadOnly Property Description As String = "Writes the spoken text to standard output"
        Public ReadOnly Property Id As String = "StandIn_enUS"
        Public ReadOnly Property SupportedAudioFormats As New ReadOnlyCollection(Of System.Speech.AudioFormat.SpeechAudioFormatInfo)({New System.Speech.AudioFormat.SpeechAudioFormatInfo()})
        Public ReadOnly Property AdditionalInfo As IDictionary(Of String, String) = New Dictionary(Of String, String)
    End Class

    Public Class InstalledVoice
        Public ReadOnly Property VoiceInfo As New VoiceInfo
        Public ReadOnly Property Enabled As Boolean = True
    End Class

    Public Class SpeechSynthesizer
        Implements IDisposable

        Public Property Rate As Integer
        Public Property Volume As Integer = 100
        Public ReadOnly Property State As SynthesizerState = SynthesizerState.Ready

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Return New ReadOnlyCollection(Of InstalledVoice)({New InstalledVoice()})
        End Function

        Public Function GetInstalledVoices(ByVal culture As CultureInfo) As ReadOnlyCollection(Of InstalledVoice)
            Return New ReadOnlyCollection(Of InstalledVoice)(GetInstalledVoices().Where(Function(v) v.VoiceInfo.Culture.Equals(culture)).ToList())
        End Function

        Public Sub SpeakAsync(ByVal textToSpeak As String)
            Console.WriteLine("[speech rate=" & Rate & " volume=" & Volume & "] " & textToSpeak)
            _State = SynthesizerState.Speaking
        End Sub

        Public Sub Pause()
            If _State = SynthesizerState.Speaking Then _State = SynthesizerState.Paused
        End Sub

        Public Sub [Resume]()
            If _State = SynthesizerState.Paused Then _State = SynthesizerState.Speaking
        End Sub

        Public Sub SpeakAsyncCancelAll()
            _State = SynthesizerState.Ready
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
