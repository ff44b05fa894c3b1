Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmset_hyxcx_order_list
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs base disposal even if releasing the components throws, so the
        ' form's window handle is still freed.
        Try
            ' Components are released only on an explicit Dispose call. On the finalizer path
            ' (disposing False) they are left alone, and the container may be Nothing if no
            ' component was ever registered.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level makes these fields Private to this form. Each starts as Nothing until it
    ''' is assigned.
    ''' </summary>
    Dim SqlStr As String
    ''' <summary>
    ''' This array is Public so other code can read it. It is Nothing until assigned, so callers
    ''' must check for Nothing before reading Length or indexing it.
    ''' </summary>
    Public Select_djbh() As String
    ''' <summary>
    ''' This array is Nothing until it is sized or assigned. Each element is a Structure value, so
    ''' changing a field on an element taken from it changes a copy unless the change is written
    ''' back.
    ''' </summary>
    Dim SELECT_ROW() As select_info_struc
End Class
