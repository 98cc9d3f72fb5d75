' Tests.exe run as its own process, for the jobs that end 001 with End: it groups Screen 3, 1
' and 2 in the blocks of "3 x 1", or, given "four", sees the screens change while the card
' reports four displays. Exit code 0 comes from End; 2, from a return.
Module Child
    Sub Main(args() As String)
        Dim f As RX580L9.Main = Started(Three)
        If args.Contains("four") Then
            WriteCard(Three.Concat({"display 0 12 1280 800 3840 0 1"}).ToArray())
            f.Screen_Width(0) = 1
            Pump(Function() False, 5)
            Environment.Exit(2)
        End If
        Drop(f.LabBlock1, "Screen 3")
        Drop(f.LabBlock2, "Screen 1")
        Drop(f.LabBlock3, "Screen 2")
        Closing(AddressOf f.btn_EFinity.PerformClick)
        Environment.Exit(2)
    End Sub
End Module
