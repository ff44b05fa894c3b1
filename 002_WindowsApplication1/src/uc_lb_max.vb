''' <summary>
''' Empty class body that declares no members, handlers or behaviour.
''' </summary>
Public Class uc_lb_max

End Class
