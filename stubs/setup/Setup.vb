' Stand-in for a real installer: the file that stubs/version.txt links to. The update wizard
' downloads it and starts it; it only says where it was started from, and ends.
Module Setup
    Sub Main()
        Console.WriteLine("Stand-in installer started from " & System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Sub
End Module
