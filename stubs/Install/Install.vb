' Stand-in for the Windows installer that the update server serves: it only says that it ran, and from which file.
Module Install
    Sub Main()
        System.Console.WriteLine("Install stand-in ran from " & System.Reflection.Assembly.GetEntryAssembly().Location)
    End Sub
End Module
