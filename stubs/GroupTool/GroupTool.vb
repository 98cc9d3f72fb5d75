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
        Dim group As Match = Regex.Match(command, "^e(\d+),(\d+),(\d+) +m(\d+(?:,\d+)*)$")
        Dim size As Match = Regex.Match(command, "^s(\d+) +x(\d+) +y(\d+)$")
        Dim ungroup As Match = Regex.Match(command, "^d(\d+)$")
        If Not (group.Success OrElse size.Success OrElse ungroup.Success) Then
            Throw New CardException("usage: e<adapter>,<rows>,<columns> m<display>,... | s<n> x<width> y<height> | d<adapter>")
        End If
        Dim c As New Card()
        If group.Success Then
            Dim g As New CardGroup With {.Adapter = CInt(group.Groups(1).Value), .Rows = CInt(group.Groups(2).Value),
                .Columns = CInt(group.Groups(3).Value), .Members = New List(Of CardDisplay)}
            Dim members() As String = group.Groups(4).Value.Split(","c)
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
        ElseIf size.Success Then
            Dim n As Integer = CInt(size.Groups(1).Value)
            Dim reported As List(Of CardDisplay) = c.Reported()
            If n >= reported.Count Then Throw New CardException("the card reports " & reported.Count & " displays, so there is no display " & n)
            Dim d As CardDisplay = c.Find(reported(n).Adapter, reported(n).Index)
            If c.GroupOf(d) IsNot Nothing Then Throw New CardException("display " & n & " is a group: remove the group first")
            d.Width = CInt(size.Groups(2).Value)
            d.Height = CInt(size.Groups(3).Value)
        ElseIf c.Groups.RemoveAll(Function(o) o.Adapter = CInt(ungroup.Groups(1).Value)) = 0 Then
            Throw New CardException("adapter " & ungroup.Groups(1).Value & " has no group")
        End If
        c.Save()
    End Sub
End Module
