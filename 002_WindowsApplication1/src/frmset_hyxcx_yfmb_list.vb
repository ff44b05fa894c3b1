''' <summary>
''' Declares a public class that adds no members, fields or behavior here.
''' </summary>
Public Class frmset_hyxcx_yfmb_list

End Class
