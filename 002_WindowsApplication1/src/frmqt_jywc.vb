' Declares the frmqt_jywc form's controls and state fields as one part of a partial class, and
' releases the form's component container when the form is disposed. Every control is a WithEvents
' field, so methods in the class with Handles clauses can receive its events. The other fields
' hold state that the form's methods share: a frmqt reference, the public Qtjs array and Jsfs_Str
' text, and a current TextBox.
Imports System.IO.Ports
Imports System.Management
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmqt_jywc
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' The container is released only on explicit disposal, not from a finalizer, and only
            ' if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' This stays Nothing unless something assigns it, and the Nothing check in Dispose covers that
    ''' case.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because this field is WithEvents, assigning another Button to it moves any Handles-bound
    ''' handlers to that new control.
    ''' </summary>
    Friend WithEvents BtnZLMode_Switch As System.Windows.Forms.Button
    Friend WithEvents BtnJsfs_Del As System.Windows.Forms.Button
    Friend WithEvents BtnJsfs_Add As System.Windows.Forms.Button
    Friend WithEvents BtnNumDel As System.Windows.Forms.Button
    Friend WithEvents BtnNumDot As System.Windows.Forms.Button
    Friend WithEvents BtnNum00 As System.Windows.Forms.Button
    Friend WithEvents BtnNum0 As System.Windows.Forms.Button
    Friend WithEvents BtnNum3 As System.Windows.Forms.Button
    Friend WithEvents BtnNum2 As System.Windows.Forms.Button
    Friend WithEvents BtnNum1 As System.Windows.Forms.Button
    Friend WithEvents BtnNum6 As System.Windows.Forms.Button
    Friend WithEvents BtnNum5 As System.Windows.Forms.Button
    Friend WithEvents BtnNum4 As System.Windows.Forms.Button
    Friend WithEvents BtnNumCls As System.Windows.Forms.Button
    Friend WithEvents BtnNum9 As System.Windows.Forms.Button
    Friend WithEvents BtnNum8 As System.Windows.Forms.Button
    Friend WithEvents BtnNum7 As System.Windows.Forms.Button
    Friend WithEvents lbsjyd_sydj As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnqkxf As System.Windows.Forms.Button
    Friend WithEvents btnzltohyk As System.Windows.Forms.Button
    Friend WithEvents btnjs_del As System.Windows.Forms.Button
    Friend WithEvents btnjs_add As System.Windows.Forms.Button
    Friend WithEvents PanMjje As System.Windows.Forms.Panel
    Friend WithEvents lbhd_mjmc As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbhd_mjje As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbhjje_sou As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnwxpay As System.Windows.Forms.Button

    ''' <summary>
    ''' At class level, Dim declares a private field, which starts as Nothing.
    ''' </summary>
    Dim Fqt As frmqt

    ''' <summary>
    ''' Being public, other code can read or replace the whole array directly, and its length is not
    ''' fixed here.
    ''' </summary>
    Public Qtjs() As QtJs_struc

    Public Jsfs_Str As String   '结算方式文字

    Private QtHykh As String

    '是否已经选会员卡

    '是否是退货

    Private Already_Check_Pwd_Hykh() As String

    ''' <summary>
    ''' This holds one TextBox reference at a time and is Nothing until assigned.
    ''' </summary>
    Private Cur_TextBox As TextBox

    '来源

End Class
