' Matches the serial read from MyLiv.living against a fixed table, then uses the result to gate
' two data areas named "kh" and "qtsr". OEM_NORLEREL_soft_start_check_dogser must run first. Until
' it sets the flag, every check returns True and the hide routines do nothing. Once the flag is
' set, each routine follows the permission flag for its area; both flags start False and this
' module only reads them.
Option Compare Text
Namespace OEM_NORLEREL
Module Mdl_OEM_NORLEREL
    Public OEM_NORLEREL_yes As Boolean = False
    Public OEM_NORLEREL_int_qx_look_kh As Boolean = False
    Public OEM_NORLEREL_int_qx_look_qtsr As Boolean = False
    Public OEM_NORLEREL_dogser As String() = New String() {"05557962", "05557930", "06027992", "06028025", "05557955", "05557959", "05557966", "05557941"}
    Public Sub OEM_NORLEREL_soft_start_check_dogser()

        ' The flag is cleared first so that a repeat call recomputes it; any match in the loop
        ' sets it, and nothing later in the loop clears it.
        OEM_NORLEREL_yes = False
        For iloop As Integer = 0 To OEM_NORLEREL_dogser.GetUpperBound(0)
            If OEM_NORLEREL_dogser(iloop) = WindowsApplication1.MyLiv.living.DOG_Serieal_NO Then OEM_NORLEREL_yes = True
        Next

    End Sub

    Public Function QEM_NORLEREL_Check_look_kh_qx() As Boolean
        If OEM_NORLEREL_yes = False Then Return True
        Return OEM_NORLEREL_int_qx_look_kh
    End Function
    Public Function QEM_NORLEREL_Check_look_qtsr_qx() As Boolean
        If OEM_NORLEREL_yes = False Then Return True
        Return OEM_NORLEREL_int_qx_look_qtsr
    End Function
    Public Sub QEM_NORLEREL_Hide(ByVal qxmc As String, ByRef Hide_obj As Object())
        If OEM_NORLEREL_yes = False Then Return
        Select Case qxmc
            Case "kh"
                For Each roo As Object In Hide_obj
                    ' The call is late-bound, so every element must have a Visible property or the
                    ' assignment fails at run time.
                    roo.Visible = OEM_NORLEREL_int_qx_look_kh
                Next
            Case "qtsr"
                For Each roo As Object In Hide_obj
                    roo.Visible = OEM_NORLEREL_int_qx_look_qtsr
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Returns False only when the flag is set and the named area's permission is False; a name it
    ''' does not recognize returns True. For example, "kh" with the kh permission False gives False.
    ''' </summary>
    Public Function QEM_NORLEREL_msf_no_dispdata(ByVal qxmc As String) As Boolean
        If OEM_NORLEREL_yes = False Then Return True
        Select Case qxmc
            Case "kh"
                If OEM_NORLEREL_int_qx_look_kh = True Then Return True
                Return False
            Case "qtsr"
                If OEM_NORLEREL_int_qx_look_qtsr = True Then Return True
                Return False
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Only hides the listed columns and the optional button, and nothing here makes them visible
    ''' again; a BtnDgvSet of Nothing is skipped.
    ''' </summary>
    Public Sub QEM_NORLEREL_msf_hide_colname_dispdata(ByVal qxmc As String, ByRef DGV As DataGridView, ByVal hide_colname As String(), ByRef BtnDgvSet As Button)
        If OEM_NORLEREL_yes = False Then Return
        Select Case qxmc
            Case "kh"
                If OEM_NORLEREL_int_qx_look_kh = True Then Return
                For iloop As Integer = 0 To hide_colname.GetUpperBound(0)
                    DGV.Columns.Item(hide_colname(iloop)).Visible = False
                Next
                If Not IsNothing(BtnDgvSet) Then BtnDgvSet.Visible = False
            Case "qtsr"
                If OEM_NORLEREL_int_qx_look_qtsr = True Then Return
                For iloop As Integer = 0 To hide_colname.GetUpperBound(0)
                    DGV.Columns.Item(hide_colname(iloop)).Visible = False
                Next
                If Not IsNothing(BtnDgvSet) Then BtnDgvSet.Visible = False
        End Select
    End Sub

End Module
End Namespace
