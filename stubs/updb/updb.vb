' Stand-in for updb.exe, the database upgrade program that 004 (upsoft) starts in the install folder
' after it has copied an update there. The real program is in no part; this one only lets that last
' step run: it says where it was started and exits.
Module updb
    Sub Main()
        Console.WriteLine("updb stand-in: started in " & Environment.CurrentDirectory)
    End Sub
End Module
