''' <summary>
''' Default file names for the two .mdb database files.
''' </summary>
Friend Module Module1
    Public Sys_Mdb_Filename As String = "bksys.mdb"
    Public Main_Mdb_Filename As String = "bkdata.mdb"
End Module
