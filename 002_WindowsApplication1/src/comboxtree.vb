''' <summary>
''' Both constructors run InitializeComponent, and the container overload also adds the component to
''' the given container.
''' </summary>
Friend Class comboxtree
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Registering with the container lets it dispose this component.
        MyClass.New()
        ' When Nothing is passed, the component is still built but stays unregistered.
        If container IsNot Nothing Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
