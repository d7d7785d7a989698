' Stand-in for reload.exe, the main program that the database manager launches: a host program
' that is not rebuilt here. It only shows that it was started.
Module reload
    Sub Main()
        Console.WriteLine("reload.exe started")
    End Sub
End Module
