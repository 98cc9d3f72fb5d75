' Stand-in for the card maker's display tool (stubs/), built as binrc\gdisx.exe for 001 and as
' Setdis.exe for 002. It works on card.txt beside its own .exe, not on a real card:
'   get FILE    one 12-line record per display that the card reports, a blank line between them
'   list FILE   each stored custom timing as its 21 lines and a blank line
'   over FILE   TimingStandard 8 stores the timing in FILE, 16 removes the stored one it matches
'   bios FILE   five lines an adapter, the fifth the Date line, a blank line between adapters
' A refusal prints its reason on standard error, exits with 1 and changes nothing.
Imports System.Collections.Generic
Imports System.IO

Module DisplayTool
    Function Main(args() As String) As Integer
        Return Card.Run(Sub() Work(args))
    End Function

    Sub Work(args() As String)
        If args.Length <> 2 OrElse Array.IndexOf({"get", "list", "over", "bios"}, args(0)) < 0 Then
            Throw New CardException("usage: " & Path.GetFileName(Card.LocalPath(Reflection.Assembly.GetEntryAssembly().Location)) & " get|list|over|bios FILE")
        End If
        Dim c As New Card()
        Dim target As String = Card.LocalPath(args(1))
        Dim lines As New List(Of String)
        Select Case args(0)
            Case "get"
                For Each d In c.Reported()
                    If lines.Count > 0 Then lines.Add("")
                    Dim g As CardGroup = c.GroupOf(c.Find(d.Adapter, d.Index))
                    lines.AddRange({Card.Line("AdapterIndex", d.Adapter), Card.Line("DisplayIndex", d.Index),
                        Card.Line("Width", d.Width), Card.Line("Height", d.Height), Card.Line("RefreshRate", 60),
                        Card.Line("ColorDepth", 32), Card.Line("XPos", d.X), Card.Line("YPos", d.Y),
                        Card.Line("Orientation", If(d.InUse, 0, -1)), Card.Line("Rows", If(g Is Nothing, 1, g.Rows)),
                        Card.Line("Columns", If(g Is Nothing, 1, g.Columns)), Card.Line("Connected", 1)})
                Next
            Case "list"
                For Each t In c.Timings
                    For i = 0 To 20
                        lines.Add(Card.Line(Card.TimingLabels(i), t(i)))
                    Next
                    lines.Add("")
                Next
            Case "bios"
                For Each b In c.Bios
                    If lines.Count Mod 6 = 5 Then lines.Add("")
                    lines.Add(Card.Line(b(1), b(2)))
                Next
            Case "over"
                Over(c, ReadTiming(target))
                c.Save()
                Return
        End Select
        File.WriteAllLines(target, lines)
    End Sub

    ''' <summary>The 21 values of a timing file, each line its label and an integer.</summary>
    Function ReadTiming(file As String) As Integer()
        If Not IO.File.Exists(file) Then Throw New CardException("timing file not found: " & file)
        Dim lines() As String = IO.File.ReadAllLines(file)
        If lines.Length <> 21 Then Throw New CardException("a timing file has 21 lines, not " & lines.Length)
        Dim t(20) As Integer
        For i = 0 To 20
            If Not lines(i).StartsWith(Card.TimingLabels(i)) OrElse
               Not Integer.TryParse(lines(i).Substring(Card.TimingLabels(i).Length).Trim(), t(i)) Then
                Throw New CardException("line " & (i + 1) & " is not """ & Card.TimingLabels(i) & " <integer>"": " & lines(i))
            End If
        Next
        Return t
    End Function

    ''' <summary>Stores (TimingStandard 8) or removes (16) a timing: 0 adapter, 1 display, 2 standard, 4 refresh, 5 width, 6 height.</summary>
    Sub Over(c As Card, t() As Integer)
        If c.Find(t(0), t(1)) Is Nothing Then Throw New CardException("the card has no display " & t(1) & " on adapter " & t(0))
        Dim clock As Long = CLng(Math.Round(CLng(t(8)) * t(12) * t(4) / 10000.0, MidpointRounding.AwayFromZero))
        If t(16) <> clock Then Throw New CardException("PixelClock " & t(16) & " is not HTotal x VTotal x RefreshRate / 10000 = " & clock)
        Select Case t(2)
            Case 8
                c.Timings.RemoveAll(Function(s) s(0) = t(0) AndAlso s(1) = t(1) AndAlso s(5) = t(5) AndAlso s(6) = t(6))
                c.Timings.Add(t)
            Case 16
                If c.Timings.RemoveAll(Function(s) s(0) = t(0) AndAlso s(1) = t(1) AndAlso s(4) = t(4) AndAlso s(5) = t(5) AndAlso s(6) = t(6)) = 0 Then
                    Throw New CardException("no stored timing matches the one to remove")
                End If
            Case Else
                Throw New CardException("TimingStandard " & t(2) & ": 8 stores a timing and 16 removes one")
        End Select
    End Sub
End Module
