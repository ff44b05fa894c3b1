' Declares the native entry points of mwrf32.dll and keeps a device handle in the module-wide
' icdev field; the _TempSave structure below holds one transaction's fields. Every declared
' function except rf_init, hex_a and a_hex takes an Integer device handle as its first argument.
' rf_init is the only declared call that returns an Integer of that type. Option Compare Text
' makes any = or Like string comparison in this file case-insensitive.
Option Compare Text
Module mdl_ic

    ''' <summary>
    ''' Shared by every caller in the program, so only one open device handle can be held at a time.
    ''' </summary>
    Public icdev As Integer
    Public st As Short
    Public Declare Function rf_init Lib "mwrf32.dll" (ByVal port As Short, ByVal baud As Integer) As Integer
    Public Declare Function rf_beep Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal time As Short) As Short
    Public Declare Function rf_exit Lib "mwrf32.dll" (ByVal icdev As Integer) As Short

    Public Declare Function rf_get_status Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal status As String) As Short '获得设备版本
    Public Declare Function rf_load_key_hex Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal mode As Short, ByVal sector As Short, ByVal key As String) As Short

    ''' <summary>
    ''' A ByRef Byte parameter lets the caller pass the first element of a Byte array, which gives
    ''' the native code the array's address; the array must be large enough for what the call
    ''' writes.
    ''' </summary>
    Public Declare Function rf_card Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal mode As Short, ByRef snr As Byte) As Short
    Public Declare Function rf_authentication Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal mode As Short, ByVal sector As Short) As Short

    Public Declare Function rf_read Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short, ByVal data As String) As Short
    Public Declare Function rf_read_hex Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short, ByVal data As String) As Short
    Public Declare Function rf_write Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short, ByVal data As String) As Short
    Public Declare Function rf_write_hex Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short, ByVal data As String) As Short
    ''' <summary>
    ''' keyA and keyB follow the same first-element array convention as snr.
    ''' </summary>
    Public Declare Function rf_changeb3 Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal sector As Short, ByRef keyA As Byte, ByVal B0 As Short, ByVal B1 As Short, ByVal B2 As Short, ByVal B3 As Short, ByVal Bk As Short, ByRef keyB As Byte) As Short
    Public Declare Function rf_halt Lib "mwrf32.dll" (ByVal icdev As Integer) As Short
    Public Declare Function hex_a Lib "mwrf32.dll" (ByRef hex As Byte, ByVal a As String, ByVal len As Short) As Short
    Public Declare Function a_hex Lib "mwrf32.dll" (ByVal a As String, ByRef hex As Byte, ByVal len As Short) As Short
    Public Declare Function rf_pro_rst Lib "mwrf32.dll" (ByVal icdev As Integer, ByRef reset_data As Byte) As Short
    Public Declare Function rf_pro_trn Lib "mwrf32.dll" (ByVal icdev As Integer, ByRef send_data As Byte, ByRef return_data As Byte) As Short
    Public Declare Function rf_initval Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short, ByVal je As Integer) As Short
    Public Declare Function rf_restore Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short) As Short
    Public Declare Function rf_transfer Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal time As Short) As Short
    ''' <summary>
    ''' je is ByRef, so the native code can write the value back into the caller's Integer variable.
    ''' </summary>
    Public Declare Function rf_readval Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short, ByRef je As Integer) As Short
    Public Declare Function rf_increment Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short, ByVal je As Integer) As Short
    Public Declare Function rf_decrement Lib "mwrf32.dll" (ByVal icdev As Integer, ByVal address As Short, ByVal je As Integer) As Short
End Module
Namespace MyTempSave
''' <summary>
''' Being a Structure, assigning it copies every field, and its String fields start as Nothing.
''' </summary>
Public Structure _TempSave

    '''''结构体字段，一个交易的单头
    Public Djbh_RQ As String '单据编号
    '''''结构体字段，一个交易的单体
    Public dwmc As String '名称
    Public Ywlx As String '业务类型
    Public Ck As String '仓库
    Public TH_Flag As Boolean '是否退货
    Public RowNum As Integer
    ''' <summary>
    ''' Long is 64-bit in VB.NET.
    ''' </summary>
    Public Bkid As Long
    Public SL As Decimal
    Public Dj As Decimal
    Public ZK As Decimal
End Structure
End Namespace
