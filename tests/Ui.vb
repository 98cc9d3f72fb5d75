Imports System.Collections.Generic
Imports System.Reflection

''' <summary>What the tests share: the card file they write, and driving the forms.</summary>
Module Ui
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly DefaultDisplays() As String = {"display 0 8 1280 800 0 0 1", "display 0 0 1280 800 1280 0 1", "display 0 4 1280 800 2560 0 1"}
    Public Const Bios As String = "bios 0 AdapterIndex 0|bios 0 PartNumber 0|bios 0 Version 0|bios 0 Name test|bios 0 Date 2019/06/09 23:11"

    ''' <summary>Writes the card file of 001 (binrc\card.txt) and 002 (card.txt) alike.</summary>
    Sub WriteCard(ParamArray lines() As String)
        Dim all As String() = lines.Concat(Bios.Split("|"c)).ToArray()
        Directory.CreateDirectory(Path.Combine(Folder, "binrc"))
        File.WriteAllLines(Path.Combine(Folder, "binrc", "card.txt"), all)
        File.WriteAllLines(Path.Combine(Folder, "card.txt"), all)
        Environment.CurrentDirectory = Folder
    End Sub

    Function CardLines(kind As String, Optional of001 As Boolean = True) As String()
        Return File.ReadAllLines(Path.Combine(Folder, If(of001, "binrc", ""), "card.txt")).Where(Function(l) l.StartsWith(kind)).ToArray()
    End Function

    ''' <summary>Runs an action, closing every dialog that it opens, each after look(dialog); returns their captions.</summary>
    Function Closing(action As Action, Optional look As Action(Of Form) = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Dim own As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) Not own.Contains(o) AndAlso o.Modal AndAlso o.Visible).ToList()
                                   captions.Add(f.Text)
                                   If look IsNot Nothing Then look(f)
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return captions
    End Function

    ''' <summary>Raises a control's event as the user's action would, through its protected On method.</summary>
    Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Function Drag(text As String) As DragEventArgs
        Return New DragEventArgs(New DataObject(DataFormats.StringFormat, text), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
    End Function

    ''' <summary>Shows 001's Main on its Eyefinity tab, where the user identifies and groups the screens.</summary>
    Function Started(f As RX580L9.Main) As RX580L9.Main
        f.Show()
        f.TabControl1.SelectedTab = f.TabPage2
        Return f
    End Function

    Sub Pump(done As Func(Of Boolean), seconds As Integer)
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub
End Module
