' Holds the program's shared settings as public module fields: update-server names and file names,
' local paths built from the startup folder, database and template spreadsheet paths, fixed
' bounds, colours, print separators and several enums. The derived fields are built in declaration
' order when the module first initializes, so each one may only use fields declared above it. None
' of these fields are constants, so any code can reassign them, but fields already derived from
' them keep the values they got at initialization.
Option Compare Text
Namespace MyVal
Module Mdl_全局常量

    Public OCEAN_http_url As String = "www.softvendor.example"
    Public OCEAN_ftp_ftppath As String = "ftp://updates.example/progam/"
    Public OCEAN_ftp_userid As String = "ftpuser"
    Public OCEAN_ftp_ftppw As String = "<ftp-password>"
    Public OCEAN_ftp_VerInfoFileName As String = "update_bk.txt"
    Public OCEAN_ftp_softname As String = "bksale.exe"
    Public OCEAN_ftp_startpath As String = Application.StartupPath
    ''' <summary>
    ''' The two parts are joined with no separator, so the folder field must keep its trailing
    ''' slash, and the version file name is appended directly after it.
    ''' </summary>
    Public OCEAN_ftp_listupdate As String = OCEAN_ftp_ftppath & OCEAN_ftp_VerInfoFileName
    Public OCEAN_ftp_updatepath As String = OCEAN_ftp_startpath & "\update"
    Public OCEAN_ftp_LocalVerInfoFileName As String = OCEAN_ftp_startpath & "\" & OCEAN_ftp_VerInfoFileName

    Public Enum Con_SoundType
        Open_Cash = 1
        Input_Sp_Success = 2
        Input_Sp_Err = 3
        Jywc = 4
        Other = 5
    End Enum


    Public TimeOut_Connect As Integer = 50
    Public TimeOut_CommandTimeout As Integer = 800
    Public Col_Order_Fn As String = Application.StartupPath & "\col_order.mdb"
    ''' <summary>
    ''' Holds only string constants, which groups fixed tokens under one type name; it carries no
    ''' instance data.
    ''' </summary>
    Public Structure return_ocean_ftp_sql_http_para_eventtype
        Const softopen As String = "softopen"
        Const softup As String = "softup"
    End Structure
    Public Structure return_ocean_ftp_sql_http_para_no_use_proc_mode
        Const noproc As String = "noproc"
        Const breakfunction As String = "breakfunction"
        Const endsoft As String = "endsoft"
    End Structure

    Public Con_商品信息格式范例文件 As String = Application.StartupPath & "\商品信息格式范例.xls"
    Public Con_商品信息格式范例导入商品且填写单据数量折扣_金研 As String = Application.StartupPath & "\商品信息格式范例导入商品且填写数量与折扣_jy.xls"
    Public Con_商品信息格式范例导入商品且填写单据数量折扣 As String = Application.StartupPath & "\商品信息格式范例导入商品且填写数量与折扣_采购批销导入用.xls"
    Public Con_商品信息格式范例导入商品且填写单据数量 As String = Application.StartupPath & "\商品信息格式范例导入商品且填写数量_库存盘点导入用.xls"
    Public Con_客户信息格式范例文件 As String = Application.StartupPath & "\客户信息格式范例.xls"
    Public Con_供应商信息格式范例文件 As String = Application.StartupPath & "\供应商信息格式范例.xls"
    Public Con_会员信息格式范例文件 As String = Application.StartupPath & "\会员信息格式范例.xls"

    Public Con_NotVal As Decimal = -987654321
    ''' <summary>
    ''' Holds the same number as Con_NotVal, written as text.
    ''' </summary>
    Public Con_NotStr As String = "-987654321"

    ''' <summary>
    ''' 默认的字体
    ''' </summary>
    Public Default_Dgv_Font As New Font("宋体", 9, FontStyle.Regular)
    Public Con_Color_Zfdj As Color = Color.FromArgb(255, 192, 192)
    Public Con_Color_THdj_Forecolor As Color = Color.Red

    Public Sys_Mdb_PathFilename As String = Application.StartupPath & "\bksys.mdb"
    Public Main_Mdb_Filename As String = "bkdata.mdb"
    Public Main_Mdb_EMP_Filename As String = "bkdata_emp.mdb"
    Public Row_Color_Fsl As Color = Color.Red
    Public Row_Color_Zsl As Color = Color.Black
    Public OC_pass As Integer = 916
    ''' <summary>
    ''' Both bounds are converted implicitly from their string literals when the module initializes.
    ''' </summary>
    Public OC_Min_Date As Date = "1901-01-01"
    Public OC_Max_Date As Date = "2999-01-01"
    Public OC_Max_Val As Decimal = 99999999
    Public OC_Min_Val As Decimal = -99999999

    Public Prn_FGX As String = "------------------------"
    Public Prn_FGX2 As String = "========================="

    Public Enum Con_QTJS_Type
        LsJs = 1
        HyJfhg = 2
        SouDjTh = 3
        Wsc = 4
        HyCzzssp = 5
        Zzsy = 6
    End Enum

    Public OC_DGV_Row13BackColor As Color = Color.Snow

    ''' <summary>
    ''' A numeric format string with six decimal places; formatting 1.5 with it gives 1.500000.
    ''' </summary>
    Public OC_CBJ_Xsd As String = "0.000000"


    ''' <summary>
    ''' Members start at 1, so an unassigned variable of this enum type, which holds 0, matches none
    ''' of them.
    ''' </summary>
    Public Enum Con_Row_Proc_Mode
        AddRow = 1
        DelRow = 2
        ChgRow = 3
        ClsAllRow = 4
        RepComputYsYfZk = 5
    End Enum


    Public Enum Con_In_Samp_Sp_Proc_RetVal
        Add_Val = 1
        Replace_Val = 2
        Add_NewRow = 3
        Skip_Simp = 4
        Skip_all = 5
        Prompt = 6
    End Enum


End Module
End Namespace
