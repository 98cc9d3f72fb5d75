' Stand-in for the card maker's grouping tool (stubs/), built as binrc\gcomx.exe for 001 and as
' Setcom.exe for 002. It works on card.txt beside its own .exe, not on a real card:
'   e<adapter>,<rows>,<columns> m<d1>,<d2>,...   groups those displays of the adapter, in that order
'   s<n> x<width> y<height>                      sets the size of the n-th reported display (from 0)
'   d<adapter>                                   removes the adapter's group
' A refusal prints its reason on standard error, exits with 1 and changes nothing.
Imports System.Collections.Generic
Imports System.Text.RegularExpressions

Module GroupTool
    Function Main(args() As String) As Integer
        Return Card.Run(Sub() Work(String.Join(" ", args).Trim()))
    End Function

    Sub Work(command As String)
        Dim m As Match
        Dim c As Card
        If Regex.IsMatch(command, "^e\d+,\d+,\d+ +m\d+(,\d+)*$") Then
            m = Regex.Match(command, "^e(\d+),(\d+),(\d+) +m(.*)$")
            c = New Card()
            Dim g As New CardGroup With {.Adapter = CInt(m.Groups(1).Value), .Rows = CInt(m.Groups(2).Value),
                .Columns = CInt(m.Groups(3).Value), .Members = New List(Of CardDisplay)}
            Dim members() As String = m.Groups(4).Value.Split(","c)
            If members.Length <> g.Rows * g.Columns Then
                Throw New CardException(g.Rows & " x " & g.Columns & " takes " & g.Rows * g.Columns & " displays, not " & members.Length)
            End If
            For Each index In members
                Dim d As CardDisplay = c.Find(g.Adapter, CInt(index))
                If d Is Nothing OrElse Not d.InUse Then Throw New CardException("display " & index & " of adapter " & g.Adapter & " is missing or not in use")
                If g.Members.Contains(d) Then Throw New CardException("display " & index & " is named twice")
                g.Members.Add(d)
            Next
            c.Groups.RemoveAll(Function(o) o.Adapter = g.Adapter)
            c.Groups.Add(g)
        ElseIf Regex.IsMatch(command, "^s\d+ +x\d+ +y\d+$") Then
            m = Regex.Match(command, "^s(\d+) +x(\d+) +y(\d+)$")
            c = New Card()
            Dim n As Integer = CInt(m.Groups(1).Value)
            Dim reported As List(Of CardDisplay) = c.Reported()
            If n >= reported.Count Then Throw New CardException("the card reports " & reported.Count & " displays, so there is no display " & n)
            Dim d As CardDisplay = c.Find(reported(n).Adapter, reported(n).Index)
            If c.GroupOf(d) IsNot Nothing Then Throw New CardException("display " & n & " is a group: remove the group first")
            d.Width = CInt(m.Groups(2).Value)
            d.Height = CInt(m.Groups(3).Value)
        ElseIf Regex.IsMatch(command, "^d\d+$") Then
            c = New Card()
            If c.Groups.RemoveAll(Function(o) o.Adapter = CInt(command.Substring(1))) = 0 Then
                Throw New CardException("adapter " & command.Substring(1) & " has no group")
            End If
        Else
            Throw New CardException("usage: e<adapter>,<rows>,<columns> m<display>,... | s<n> x<width> y<height> | d<adapter>")
        End If
        c.Save()
    End Sub
End Module
