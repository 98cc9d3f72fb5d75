' Stand-in for the multi-output graphics card (stubs/): reads and writes card.txt, the card
' file that the stand-in display and grouping tools share. Its format is explained at the
' top of card.txt.
Imports System.Collections.Generic
Imports System.IO

Public Class CardDisplay
    Public Adapter, Index, Width, Height, X, Y As Integer
    Public InUse As Boolean
End Class

Public Class CardGroup
    Public Adapter, Rows, Columns As Integer
    Public Members As List(Of CardDisplay)
End Class

''' <summary>A refusal: the tool prints the message on standard error and exits with 1.</summary>
Public Class CardException
    Inherits Exception
    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class Card
    Public Shared ReadOnly TimingLabels() As String = {"AdapterIndex", "DisplayIndex", "TimingStandard",
        "PossibleStandard", "RefreshRate", "Width", "Height", "TimingFlags", "HTotal", "HDisplay",
        "HSyncStart", "HSyncWidth", "VTotal", "VDisplay", "VSyncStart", "VSyncWidth", "PixelClock",
        "HOverscanRight", "HOverscanLeft", "VOverscanBottom", "VOverscanTop"}

    Public Comments As New List(Of String)
    Public Displays As New List(Of CardDisplay)
    Public Bios As New List(Of String())
    Public Timings As New List(Of Integer())
    Public Groups As New List(Of CardGroup)
    Private ReadOnly FilePath As String

    ''' <summary>A path as the callers pass it, with Windows separators, made usable here.</summary>
    Public Shared Function LocalPath(p As String) As String
        Return p.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>A line of the tools' files: the label padded to 18 columns, then the value.</summary>
    Public Shared Function Line(label As String, value As Object) As String
        Return label.PadRight(18) & value.ToString()
    End Function

    ''' <summary>Reads card.txt beside the running tool's .exe.</summary>
    Public Sub New()
        FilePath = Path.Combine(Path.GetDirectoryName(LocalPath(Reflection.Assembly.GetEntryAssembly().Location)), "card.txt")
        If Not File.Exists(FilePath) Then Throw New CardException("card file not found: " & FilePath)
        For Each entry In File.ReadAllLines(FilePath)
            Dim f() As String = entry.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If entry.StartsWith("#") OrElse f.Length = 0 Then
                Comments.Add(entry)
            ElseIf f(0) = "display" AndAlso f.Length = 8 Then
                Displays.Add(New CardDisplay With {.Adapter = CInt(f(1)), .Index = CInt(f(2)), .Width = CInt(f(3)),
                    .Height = CInt(f(4)), .X = CInt(f(5)), .Y = CInt(f(6)), .InUse = f(7) = "1"})
            ElseIf f(0) = "bios" AndAlso f.Length >= 4 Then
                Bios.Add(New String() {f(1), f(2), String.Join(" ", f, 3, f.Length - 3)})
            ElseIf f(0) = "timing" AndAlso f.Length = 22 Then
                Timings.Add(Array.ConvertAll(f.Skip(1).ToArray(), Function(v) CInt(v)))
            ElseIf f(0) = "group" AndAlso f.Length = 5 Then
                Dim g As New CardGroup With {.Adapter = CInt(f(1)), .Rows = CInt(f(2)), .Columns = CInt(f(3))}
                g.Members = f(4).Split(","c).Select(Function(d) Find(g.Adapter, CInt(d))).ToList()
                Groups.Add(g)
            Else
                Throw New CardException("card file: cannot read the line """ & entry & """")
            End If
        Next
    End Sub

    Public Sub Save()
        Dim lines As New List(Of String)(Comments)
        For Each d In Displays
            lines.Add(String.Join(" ", "display", d.Adapter, d.Index, d.Width, d.Height, d.X, d.Y, If(d.InUse, 1, 0)))
        Next
        For Each b In Bios
            lines.Add("bios " & String.Join(" ", b))
        Next
        For Each t In Timings
            lines.Add("timing " & String.Join(" ", t))
        Next
        For Each g In Groups
            lines.Add(String.Join(" ", "group", g.Adapter, g.Rows, g.Columns, String.Join(",", g.Members.Select(Function(d) d.Index))))
        Next
        File.WriteAllLines(FilePath, lines)
    End Sub

    Public Function Find(adapter As Integer, index As Integer) As CardDisplay
        Return Displays.FirstOrDefault(Function(d) d.Adapter = adapter AndAlso d.Index = index)
    End Function

    Public Function GroupOf(d As CardDisplay) As CardGroup
        Return Groups.FirstOrDefault(Function(g) g.Members.Contains(d))
    End Function

    ''' <summary>
    ''' The displays as the card reports them: a group stands as one display, columns x its first
    ''' member's width by rows x its height, at that member's position.
    ''' </summary>
    Public Function Reported() As List(Of CardDisplay)
        Dim list As New List(Of CardDisplay)
        For Each d In Displays
            Dim g As CardGroup = GroupOf(d)
            If g Is Nothing Then
                list.Add(d)
            ElseIf g.Members(0) Is d Then
                list.Add(New CardDisplay With {.Adapter = d.Adapter, .Index = d.Index, .Width = d.Width * g.Columns,
                    .Height = d.Height * g.Rows, .X = d.X, .Y = d.Y, .InUse = True})
            End If
        Next
        Return list
    End Function

    ''' <summary>Runs a tool's work and turns a refusal into a message and exit code 1.</summary>
    Public Shared Function Run(work As Action) As Integer
        Try
            work()
            Return 0
        Catch ex As CardException
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
    End Function
End Class
