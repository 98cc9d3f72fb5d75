' Stand-in (stubs/) for the card maker's display tool (built as binrc\gdisx.exe, Setdis.exe) and
' grouping tool (binrc\gcomx.exe, Setcom.exe), working on card.txt beside the .exe. Display:
' get|list|bios FILE write the reported displays (12 lines each), the stored timings (22 lines
' each) or the BIOS (5 lines an adapter); over FILE stores (TimingStandard 8) or removes (16) a
' timing. Grouping: e<adapter>,<rows>,<columns> m<d1>,..., s<n> x<width> y<height>, d<adapter>.
' A refusal prints why on standard error and exits with 1, changing nothing.
Module CardTool
    ReadOnly Labels() As String = ("AdapterIndex DisplayIndex TimingStandard PossibleStandard RefreshRate Width Height TimingFlags HTotal HDisplay " &
        "HSyncStart HSyncWidth VTotal VDisplay VSyncStart VSyncWidth PixelClock HOverscanRight HOverscanLeft VOverscanBottom VOverscanTop").Split(" "c)
    ReadOnly GetLabels() As String = "AdapterIndex DisplayIndex Width Height RefreshRate ColorDepth XPos YPos Orientation Rows Columns Connected".Split(" "c)
    ' display {adapter, index, width, height, x, y, in use}, timing {21 values},
    ' group {adapter, rows, columns, members}; Other keeps comments and bios lines.
    ReadOnly Card As New Dictionary(Of String, List(Of Integer())) From {{"display", New List(Of Integer())}, {"timing", New List(Of Integer())}, {"group", New List(Of Integer())}}
    ReadOnly Displays As List(Of Integer()) = Card("display"), Timings As List(Of Integer()) = Card("timing"), Groups As List(Of Integer()) = Card("group")
    ReadOnly Other As New List(Of String)

    Sub Refuse(failed As Boolean, why As String)
        If Not failed Then Return
        Console.Error.WriteLine(why)
        Environment.Exit(1)
    End Sub

    Function Line(label As String, value As Object) As String
        Return label.PadRight(18) & value.ToString()
    End Function

    ' The reported displays {adapter, index, width, height, x, y, in use, rows, columns}: a group is
    ' one display, columns x its first member's width by rows x its height, at that member.
    Function Reported() As List(Of Integer())
        Dim list As New List(Of Integer())
        For Each d In Displays
            Dim g() As Integer = If(Groups.FirstOrDefault(Function(x) x(0) = d(0) AndAlso x.Skip(3).Contains(d(1))), {d(0), 1, 1, d(1)})
            If g(3) = d(1) Then list.Add({d(0), d(1), d(2) * g(2), d(3) * g(1), d(4), d(5), d(6), g(1), g(2)})
        Next
        Return list
    End Function

    Sub Main(args() As String)
        Dim file As String = Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c)), "card.txt")
        For Each entry In IO.File.ReadAllLines(file)
            Dim f() As String = entry.Split({" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            If f.Length > 1 AndAlso Card.ContainsKey(f(0)) Then Card(f(0)).Add(f.Skip(1).Select(Function(s) CInt(s)).ToArray()) Else Other.Add(entry)
        Next
        Dim command As String = String.Join(" ", args).Trim()
        Dim v() As Integer = Regex.Matches(command, "\d+").Cast(Of Match)().Select(Function(x) CInt(x.Value)).ToArray()
        Dim out As New List(Of String)
        If Regex.IsMatch(command, "^(get|list|bios) ") Then
            For Each r In If(args(0) = "get", Reported(), New List(Of Integer()))
                If out.Count > 0 Then out.Add("")
                Dim values() As Integer = {r(0), r(1), r(2), r(3), 60, 32, r(4), r(5), r(6) - 1, r(7), r(8), 1}
                out.AddRange(Enumerable.Range(0, 12).Select(Function(i) Line(GetLabels(i), values(i))))
            Next
            For Each t In If(args(0) = "list", Timings, New List(Of Integer()))
                out.AddRange(Enumerable.Range(0, 21).Select(Function(i) Line(Labels(i), t(i))).Concat({""}))
            Next
            For Each b In Other.Where(Function(o) args(0) = "bios" AndAlso o.StartsWith("bios "))
                If out.Count Mod 6 = 5 Then out.Add("")
                out.Add(Line(b.Split({" "c}, 4)(2), b.Split({" "c}, 4)(3)))
            Next
            IO.File.WriteAllLines(args(1).Replace("\"c, "/"c), out)
            Return
        ElseIf args.Length = 2 AndAlso args(0) = "over" Then
            Over(IO.File.ReadAllLines(args(1).Replace("\"c, "/"c)))
        ElseIf Regex.IsMatch(command, "^e\d+,\d+,\d+ +m\d+(,\d+)*$") Then
            Refuse(v.Length - 3 <> v(1) * v(2), v(1) & " x " & v(2) & " takes " & v(1) * v(2) & " displays")
            For i = 3 To v.Length - 1
                Dim d As Integer = v(i)
                Refuse(Not Displays.Any(Function(x) x(0) = v(0) AndAlso x(1) = d AndAlso x(6) = 1) OrElse Array.IndexOf(v, d, 3) < i, "display " & d & " is missing, not in use or named twice")
            Next
            Groups.RemoveAll(Function(g) g(0) = v(0))
            Groups.Add(v)
        ElseIf Regex.IsMatch(command, "^s\d+ +x\d+ +y\d+$") Then
            Dim r As List(Of Integer()) = Reported()
            Refuse(v(0) >= r.Count, "the card reports " & r.Count & " displays")
            Dim d() As Integer = Displays.First(Function(x) x(0) = r(v(0))(0) AndAlso x(1) = r(v(0))(1))
            d(2) = v(1)
            d(3) = v(2)
        ElseIf Regex.IsMatch(command, "^d\d+$") Then
            Refuse(Groups.RemoveAll(Function(g) g(0) = v(0)) = 0, "adapter " & v(0) & " has no group")
        Else
            Refuse(True, "usage: get|list|over|bios FILE, e<adapter>,<rows>,<columns> m<display>,..., s<n> x<width> y<height> or d<adapter>")
        End If
        IO.File.WriteAllLines(file, Other.Concat(Card.SelectMany(Function(k) k.Value.Select(Function(x) k.Key & " " &
            If(k.Key = "group", String.Join(" ", x.Take(3)) & " " & String.Join(",", x.Skip(3)), String.Join(" ", x))))))
    End Sub

    Sub Over(lines() As String)
        Dim t(20) As Integer
        Refuse(lines.Length <> 21, "a timing file has 21 lines")
        For i = 0 To 20
            Refuse(Not lines(i).StartsWith(Labels(i)) OrElse Not Integer.TryParse(lines(i).Substring(Labels(i).Length), t(i)), "line " & (i + 1) & " is not " & Labels(i) & " <integer>")
        Next
        Refuse(Not Displays.Any(Function(d) d(0) = t(0) AndAlso d(1) = t(1)), "the card has no display " & t(1) & " on adapter " & t(0))
        Refuse(t(16) <> Math.Round(CLng(t(8)) * t(12) * t(4) / 10000.0, MidpointRounding.AwayFromZero), "PixelClock is not HTotal x VTotal x RefreshRate / 10000")
        Refuse(t(2) <> 8 AndAlso t(2) <> 16, "TimingStandard is 8 to store or 16 to remove")
        ' The same adapter, display and size; to remove, the same refresh rate too.
        Dim removed As Integer = Timings.RemoveAll(Function(s) s(0) = t(0) AndAlso s(1) = t(1) AndAlso s(5) = t(5) AndAlso s(6) = t(6) AndAlso (t(2) = 8 OrElse s(4) = t(4)))
        Refuse(t(2) = 16 AndAlso removed = 0, "no stored timing matches the one to remove")
        If t(2) = 8 Then Timings.Add(t)
    End Sub
End Module
