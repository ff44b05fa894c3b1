' Stand-in for the COM object Scripting.FileSystemObject, which MyDevice.OPEN_CASH creates with
' CreateObject to send the cash drawer's command to its port (钱箱端口). There is no COM here:
' CreateObject finds this class by its ProgId. CreateTextFile opens the port or file by name and
' the text stream writes each character as one byte (ISO-8859-1), as the drawer's ESC codes need.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Function CreateTextFile(FileName As String, Optional Overwrite As Boolean = True) As TextStream
        Return New TextStream(New FileStream(FileName, If(Overwrite, FileMode.Create, FileMode.CreateNew), FileAccess.Write))
    End Function

End Class

Public Class TextStream

    Private ReadOnly m_stream As Stream

    Public Sub New(stream As Stream)
        m_stream = stream
    End Sub

    Public Sub WriteLine(Optional Text As String = "")
        Dim bytes As Byte() = System.Text.Encoding.GetEncoding(28591).GetBytes(Text & vbCrLf)
        m_stream.Write(bytes, 0, bytes.Length)
    End Sub

    Public Sub Close()
        m_stream.Close()
    End Sub

End Class

End Namespace
