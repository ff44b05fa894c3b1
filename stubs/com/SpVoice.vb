' Stand-in for the COM speech object SAPI.SpVoice, which the payment sound (Play_Sound_Thread)
' creates with CreateObject. There is no COM and no speech engine here: CreateObject finds this
' class by its ProgId, and Speak says nothing.
Imports System.Runtime.InteropServices

Namespace SpeechLib

<ProgId("SAPI.SpVoice")>
Public Class SpVoice

    ''' <summary>Returns the number of the speech stream, as SAPI does; nothing is spoken.</summary>
    Public Function Speak(Text As String, Optional Flags As Integer = 0) As Integer
        Return 1
    End Function

End Class

End Namespace
