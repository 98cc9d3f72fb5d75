''' <summary>
''' The test program run as its own process (Tests.exe group), for a job that ends the program
''' with End: 001 groups Screen 3, 1 and 2 in the blocks of "3 x 1". Exit code 0 comes from End;
''' 2 means the job returned instead.
''' </summary>
Module Child
    Sub Main(args() As String)
        Dim f As RX580L9.Main = Started(New RX580L9.Main())
        Raise(f.LabBlock1, "OnDragDrop", Drag("Screen 3"))
        Raise(f.LabBlock2, "OnDragDrop", Drag("Screen 1"))
        Raise(f.LabBlock3, "OnDragDrop", Drag("Screen 2"))
        Closing(AddressOf f.btn_EFinity.PerformClick)
        Environment.Exit(2)
    End Sub
End Module
