' Declares the designer-owned controls of the frmIC form and its disposal logic. The fields cover
' a TabPage_set page with port, baud, reader type and card type choices, read-only style display
' boxes named txtic_read_*, and GroupBox areas with NumericUpDown inputs named nudic_*. Option
' Compare Text makes the =, <>, Like and InStr string comparisons in this file case-insensitive.
' Because Option Compare is set per file, other files of the partial class keep their own setting.
Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIC
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form still releases its window handle and child
        ' controls even if disposing the components container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects are
            ' left alone. The container may also be Nothing when no component on the form needed
            ' one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal tears down every control in the form's Controls collection, so the
            ' control fields below need no separate Dispose calls here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind handlers to these fields. Assigning a new
    ''' control to a field detaches the handlers from the old control and attaches them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents TabPage_set As System.Windows.Forms.TabPage
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents cmbcardtype As System.Windows.Forms.ComboBox
    Friend WithEvents lbHardVer As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbreadertype As System.Windows.Forms.ComboBox
    Friend WithEvents lbBaud As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lbPort As System.Windows.Forms.Label
    Friend WithEvents comboBaud As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents comboPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped between Minimum and Maximum, so code reading these
    ''' inputs gets a Decimal, not an Integer.
    ''' </summary>
    Friend WithEvents nudickhleng As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbfk_jsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmbcz_jsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' A RichTextBox rather than a TextBox holds this multi-line field, so its Text property drops
    ''' any formatting stored in Rtf.
    ''' </summary>
    Friend WithEvents txtic_read_bz As System.Windows.Forms.RichTextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtic_read_fkrq As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtic_read_stop As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtic_read_xfrq As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtic_read_jqbh As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtic_read_storename As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents nudic_multfk_je As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtic_multfk_startkh As System.Windows.Forms.TextBox
    Friend WithEvents txtic_multfk_xm As System.Windows.Forms.TextBox
    Friend WithEvents btnmultfk As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents nudic_multfk_num As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents btnpre As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents nudic_multfk_zs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents nudic_fk_zs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents nudic_cz_zs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label58 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this array Private to frmIC. It is Nothing until an array is
    ''' assigned or ReDim runs, so reading its Length before that throws.
    ''' </summary>
    Dim ICkh_List() As String

End Class
