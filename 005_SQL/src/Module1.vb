''' <summary>
''' Shared settings: database and backup file names, a timestamped backup folder, a command timeout,
''' and the SQL script path and default database name.
''' </summary>
Module Module1
    Public Main_Mdb_Filename As String = "bkdata.mdb"
    Public Sys_Mdb_Filename As String = "bksys.mdb"
    Public Main_Mdb_Bak_Fn As String = "bkdata.bak"
    Public Sys_Mdb_Bak_Fn As String = "bksys.bak"
    ''' <summary>
    ''' The timestamp is fixed once, when the module's fields initialize, so every backup in one run
    ''' shares this folder.
    ''' </summary>
    Public MdbDb_Bak_Path As String = "c:\数据备份_" & Now().ToString("yyyy_MM_dd_HH_mm_ss")

    Public Con_CommandTimeout As Integer = 150

    Public New_Sql_FN As String = Application.StartupPath & "\" & "creat_sqldb.sql"
    Public SQl_Default_DbName As String = "bksale_net"

End Module
