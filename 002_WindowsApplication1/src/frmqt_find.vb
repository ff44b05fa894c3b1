' Holds the designer-side half of a Windows Forms form: a Dispose override that releases the
' designer's component container, the controls the form hosts as WithEvents fields, and one public
' string array. The controls include a DataGridView, two DateTimePickers, combo boxes, check
' boxes, radio buttons, buttons and panels, plus custom controls of types UC_find_windows_sp and
' UC_jefw. Because the fields are declared WithEvents, the other part of this partial class can
' attach handlers to them with Handles clauses and needs no AddHandler calls.
Imports System.Text
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmqt_find
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' disposing is False when the call comes from finalization, and managed objects must
            ' not be touched then. components stays Nothing when the designer never created the
            ' container, so the check avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form Dispose releases the window handle and the child controls, so it runs
            ' last and in every case.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents chkzt_sale As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Optdispmode_dj As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' This is a custom control type, and its behaviour is defined outside this declaration.
    ''' </summary>
    Friend WithEvents UC_find_windows_sp1 As UC_find_windows_sp
    Friend WithEvents chkzt_TH As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Pandj As System.Windows.Forms.Panel
    Friend WithEvents btnfind_sp As System.Windows.Forms.Button
    Friend WithEvents cmbywy As System.Windows.Forms.ComboBox
    Friend WithEvents lbywy As System.Windows.Forms.Label
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Optdispmode_mx As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txtdjbh1 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents Txtdjbh2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents cmbgh As System.Windows.Forms.ComboBox
    Friend WithEvents Optdispmode_tj As System.Windows.Forms.RadioButton
    Friend WithEvents chkjszt_qk As System.Windows.Forms.CheckBox
    Friend WithEvents chkjszt_jq As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents panjszt As System.Windows.Forms.Panel
    Friend WithEvents btnjsqkd As System.Windows.Forms.Button
    Friend WithEvents cmbhdtype As System.Windows.Forms.ComboBox
    Friend WithEvents cmbhdname As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbStoreName As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSelect_djbh As System.Windows.Forms.Button
    Friend WithEvents btnlook As System.Windows.Forms.Button
    Friend WithEvents cmbjqbh As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkonly_disp_ycjs As CheckBox
    Friend WithEvents txtdjj_name As System.Windows.Forms.TextBox
    Friend WithEvents chkdjj_name As System.Windows.Forms.CheckBox
    Friend WithEvents cmbjsfs As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents btnchgbz As Button
    ''' <summary>
    ''' UC_jefwsp and UC_jefwdj are two separate instances of the same control type, so each keeps
    ''' its own state and raises its own events.
    ''' </summary>
    Friend WithEvents UC_jefwsp As UC_jefw
    Friend WithEvents UC_jefwdj As UC_jefw

    ''' <summary>
    ''' This array is declared without bounds, so it is Nothing until some code assigns it. Any
    ''' reader must check for Nothing before taking its length or indexing into it.
    ''' </summary>
    Public Select_djbh() As String
End Class
