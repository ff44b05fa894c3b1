' Partial Windows form class that releases its designer component container on disposal and
' declares two form-level fields, a grid reference and an integer array.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Security.Cryptography
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.HPSF
Imports NPOI.SS.Formula.Functions
Imports ZXing
Imports ZXing.Common
Imports System.Web
Imports Newtonsoft.Json.Linq
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDoc_Tool_Chg
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit dispose, and only when a container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Only declared, so it stays Nothing until a grid is assigned.
    ''' </summary>
    Dim DGV As DataGridView

    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until it is sized or assigned.
    ''' </summary>
    Dim Dgv_chg_row() As Integer

End Class
