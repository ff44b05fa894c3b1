' Constructs the designer-built form, then applies the shared icon through SetIcon.
Imports WindowsApplication1.MyProg

Public Class FrmDbUpdate
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
    End Sub
End Class
