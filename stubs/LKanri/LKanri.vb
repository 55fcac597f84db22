' Stand-in for the label layout tool LKanri.exe, another program that can't be had here: it says
' what it is and exits, so that the tag program's F4 (layout editing) can start it and wait for it.
Module LKanri
    Sub Main()
        Console.WriteLine("LKanri.exe stand-in: the label layout tool is not available here.")
    End Sub
End Module
