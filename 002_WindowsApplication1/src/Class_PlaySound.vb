Imports System.Runtime.InteropServices

Public Class Class_PlaySound
    '播放声音
    Private Declare Function PlaySound Lib "winmm.dll" Alias "PlaySound" (ByVal _
    lpszSoundName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As _
    Integer

    Private Const SND_FILENAME = &H20000 ' name is a file name
    Private Const SND_ALIAS = &H10000     ' name is a WIN.INI [sounds] entry
    Private Const SND_SYNC = 0               ' play synchronously (default)
    Private Const SND_ASYNC = 1              ' play asynchronously
    Private Const SND_LOOP = 8               ' loop the sound until next sndPlaySound

   
    Public Sub PlayWav(ByVal SoundFn As String)
        '声音异步播放
        Try
            ' Returns at once; a later PlaySound call cuts this sound off. hModule is 0 because
            ' the name is not a resource.
            PlaySound(SoundFn, 0, SND_ASYNC)
        Catch ex As Exception
            MessageBox.Show("播放声音失败！" & vbCrLf & ex.Message)
        End Try
    End Sub
    Public Sub PlayWav_SYNC(ByVal SoundFn As String)
        '声音同步播放
        Try
            ' Blocks the calling thread until the sound ends, so a form stays unresponsive
            ' meanwhile.
            PlaySound(SoundFn, 0, SND_SYNC)
        Catch ex As Exception
            MessageBox.Show("播放声音失败！" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
