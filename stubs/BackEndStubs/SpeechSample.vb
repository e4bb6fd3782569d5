' Stand-in for the speech sample form (SpeechSample.frmSpeechSample) around the speech engine, a
' device that can't be had here: Speak writes the text it would say to standard output.
Namespace SpeechSample

    Public Class frmSpeechSample
        Inherits Form

        Public Sub Speak(ByVal text As String)
            Console.WriteLine(text)
        End Sub
    End Class

End Namespace
