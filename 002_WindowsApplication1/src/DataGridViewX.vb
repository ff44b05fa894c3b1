''' <summary>
''' 自定义的DataGridView
''' </summary>
''' <remarks></remarks>
Public Class DataGridViewX
    Inherits DataGridView

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into a Tab keystroke so it moves to the next cell; returning True stops
        ' the default Enter handling.
        If msg.WParam.ToInt32() = Keys.Enter Then
            SendKeys.Send("{TAB}")
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function
End Class
