' What the tests share: the card file that they write, and driving the forms as a user does.
Module Ui
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Three() As String = {"display 0 8 1280 800 0 0 1", "display 0 0 1280 800 1280 0 1", "display 0 4 1280 800 2560 0 1"}
    Public ReadOnly Timings800() As String = {8, 0, 4}.Select(Function(d) "timing 0 " & d & " 8 0 60 3840 800 4108 4240 3840 3912 128 831 800 803 6 21141 0 0 0 0").ToArray()

    ' Writes the card of 001 (binrc\card.txt) and of 002 (card.txt, in the current folder).
    Sub WriteCard(ParamArray lines() As String)
        lines = lines.Concat({"bios 0 A 0", "bios 0 B 0", "bios 0 C 0", "bios 0 D 0", "bios 0 Date 2019/06/09 23:11"}).ToArray()
        Directory.CreateDirectory(Path.Combine(Folder, "binrc"))
        File.WriteAllLines(Path.Combine(Folder, "binrc", "card.txt"), lines)
        File.WriteAllLines(Path.Combine(Folder, "card.txt"), lines)
        Environment.CurrentDirectory = Folder
    End Sub

    Function CardLines(kind As String, Optional of001 As Boolean = True) As String()
        Return File.ReadAllLines(Path.Combine(Folder, If(of001, "binrc", ""), "card.txt")).Where(Function(l) l.StartsWith(kind)).ToArray()
    End Function

    ' Runs an action, closing each dialog that it opens after look(dialog); returns their captions.
    Function Closing(action As Action, Optional look As Action(Of Form) = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Using t As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal AndAlso o.Visible).ToList()
                                       captions.Add(f.Text)
                                       look?.Invoke(f)
                                       f.Close()
                                   Next
                               End Sub
            action()
        End Using
        Return captions
    End Function

    ' Raises a control's event through its protected On method, as the user's action does.
    Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Sub Drop(block As Control, text As String)
        Raise(block, "OnDragDrop", New DragEventArgs(New DataObject(text), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
    End Sub

    ' Shows 001's Main on the card, at the tab of the job (2: Eyefinity).
    Function Started(card() As String, Optional tab As Integer = 2) As RX580L9.Main
        WriteCard(card)
        Dim f As New RX580L9.Main()
        f.Show()
        f.TabControl1.SelectedIndex = tab
        Return f
    End Function

    ' Runs Tests.exe (Child.vb) as its own process and checks that it ended through End.
    Sub EndsInItsOwnProcess(Optional args As String = "")
        Using p = Process.Start(Path.Combine(Folder, "Tests.exe"), args)
            Assert.True(p.WaitForExit(60000))
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    Sub Pump(done As Func(Of Boolean), seconds As Integer)
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub
End Module
