' Holds the form's per-instance state: grid column settings, helper objects, a data table, unsized
' arrays and strings, plus a Dispose override that frees the designer component container before
' the base form.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Math
Imports System.IO.Directory
Imports System.String
Imports System.Convert
Imports System.Diagnostics
Imports System.Management
Imports Newtonsoft.Json
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, and only if the
            ' designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Public Sjyd_Djbh As String
    ''' <summary>
    ''' A bound of 100 gives 101 slots, indexes 0 to 100; the four DGVCOL arrays share these bounds.
    ''' </summary>
    Private DGVCOL_name(100) As String
    Private DGVCOL_Type(100) As Type
    Private DGVCOL_DispFlag(100) As Boolean
    Private DGVCOL_Sort(100) As String
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Private SP As New Class_SP
    Private SqlStr As String
    Private Dt As DataTable
    Private _Th_Flag As Boolean '=1销售退货，=0正常销售
    ''' <summary>
    ''' Declared without a size, so this array stays Nothing until it is allocated.
    ''' </summary>
    Private Check_Kcsl_Bkid() As Int64
    Private Check_Kcsl_SL() As Decimal
    Private hy As New Class_hy

    Private CLdjj As New Class_djj

    Public MoveLen As Integer

    ''' <summary>
    ''' Declared without a size, so these control arrays stay Nothing until allocated.
    ''' </summary>
    Private Doc() As uc_spinfo
    Private MinLb() As uc_lb_min
    Private MaxLb() As uc_lb_max
    Private Cur_MaxLb As String
    Private Cur_MinLb As String

    Public QTLS_ZL_input_str As String
    Public zzsy_in_hykh As String

    Private _Up_Djbh As String
    Private _Str_Up_Dj_Info As String
    Private _Str_Jygq_Num As String
End Class
