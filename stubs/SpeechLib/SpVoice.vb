' Stand-in for the SAPI speech library (SpeechLib): there is no speech engine here, so SpVoice
' writes each announcement that would be spoken to standard output.
Namespace Global.SpeechLib
    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
    End Enum

    Public Class SpVoice
        Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
            Console.WriteLine("speak: " & Text)
            Return 0
        End Function
    End Class
End Namespace
