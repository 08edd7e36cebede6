''' <summary>
''' Reads switches from the program's command line by splitting it on "/" and using the first piece
''' that contains the given name, ignoring case.
''' </summary>
Friend Module mArguments

    Public Function GetArg(ByRef strArgName As String) As String
        Dim strArgs() As String
        Dim intCount As Short
        Dim strArg As String = ""

        strArgs = Split(Command(), "/")
        For intCount = LBound(strArgs) To UBound(strArgs)
            If InStr(1, UCase(strArgs(intCount)), UCase(strArgName)) > 0 Then
                ' Skips the name plus one separator character, so the name "out" in the piece
                ' "out:a.txt" starts the value at position 5 and yields "a.txt".
                strArg = Trim(Mid(strArgs(intCount), Len(strArgName) + 2, Len(Trim(strArgs(intCount))) - Len(strArgName) + 2))
                GetArg = strArg
                Exit Function
            End If
        Next
        GetArg = strArg

    End Function

    Public Function GetBoolArg(ByRef strArgName As String) As Boolean
        Dim strArgs() As String
        Dim intCount As Short

        strArgs = Split(Command(), "/")
        For intCount = LBound(strArgs) To UBound(strArgs)
            If InStr(1, UCase(strArgs(intCount)), UCase(strArgName)) > 0 Then
                ' Any text TRUE in the matching piece, in any case, gives True, while a piece
                ' without it gives the same False as a missing switch.
                If InStr(UCase(strArgs(intCount)), "TRUE") <> 0 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Next
        Return False
    End Function


End Module
