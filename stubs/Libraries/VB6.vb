' Stand-in for the VB6 compatibility library, which is not on this machine: only GetItemString.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module ListBoxItems

        ''' <summary>
        ''' The text that the list box shows for the item at Index.
        ''' </summary>
        Public Function GetItemString(ByVal List As System.Windows.Forms.ListBox, ByVal Index As Integer) As String
            Return List.GetItemText(List.Items(Index))
        End Function

    End Module

End Namespace
