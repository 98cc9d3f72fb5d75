' Tests.exe run as its own process, for the job that ends 001 with End: it groups Screen 3, 1
' and 2 in the blocks of "3 x 1". Exit code 0 comes from End; 2, from a return.
Module Child
    Sub Main()
        Dim f As RX580L9.Main = Started(Three)
        Drop(f.LabBlock1, "Screen 3")
        Drop(f.LabBlock2, "Screen 1")
        Drop(f.LabBlock3, "Screen 2")
        Closing(AddressOf f.btn_EFinity.PerformClick)
        Environment.Exit(2)
    End Sub
End Module
