' Stand-in for CSVMaker.exe, the separate converter that the Transform button starts: it is not
' part of this code and can't be had here. It reads the map, source and delimiter it is given and
' writes the destination file from them; the options file, when given, is not used.
Imports System.Text.RegularExpressions

Module CSVMaker

    Sub Main()
        ' Each argument is a switch, /<name>=value.
        Dim Switches As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each Switch As Match In Environment.GetCommandLineArgs().Skip(1).Select(Function(Argument) Regex.Match(Argument, "^/<(\w+)>=(.*)$", RegexOptions.Singleline))
            Switches(Switch.Groups(1).Value) = Switch.Groups(2).Value
        Next
        ' Map lines are sourcecol,destcol,action,wrap after one header line.
        Dim Entries = IO.File.ReadAllLines(Switches("map")).Skip(1).Where(Function(Line) Line <> "") _
            .Select(Function(Line) Line.Split(","c)).OrderBy(Function(Entry) CInt(Entry(1))).ToList()
        Dim Output As New List(Of String)
        ' The source's first line is its header of column names.
        For Each Row In IO.File.ReadAllLines(Switches("source")).Skip(1).Where(Function(Line) Line <> "")
            Dim Values() As String = Split(Row, Switches("delimiter"))
            Output.Add(String.Join(",", Entries.Select(Function(Entry) EntryText(Entry, Values))))
        Next
        IO.File.WriteAllLines(Switches("dest"), Output)
    End Sub

    ''' <summary>
    ''' Source column 0 is an action, which gives its text; any other gives that 1-based column of
    ''' the row, in double quotes when the entry is ticked.
    ''' </summary>
    Private Function EntryText(ByVal Entry() As String, ByVal Values() As String) As String
        If CInt(Entry(0)) = 0 Then Return Entry(2)
        Dim Value As String = Values(CInt(Entry(0)) - 1)
        If CBool(Entry(3)) Then Return """" & Value & """"
        Return Value
    End Function

End Module
