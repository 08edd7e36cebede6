' Stand-in for the Scripting library (FileSystemObject and TextStream), which is COM and can't be
' had here: only the members that src/ calls, reading real files.
Namespace Scripting

    Public Enum IOMode
        ForReading = 1
    End Enum

    Public Enum Tristate
        TristateUseDefault = -2
    End Enum

    Public Class FileSystemObject

        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return System.IO.File.Exists(FileSpec)
        End Function

        Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As IOMode = IOMode.ForReading) As TextStream
            Return New TextStream(System.IO.File.ReadAllText(FileName))
        End Function

    End Class

    ''' <summary>
    ''' The file's text is read whole when it is opened, so no handle stays open on the file.
    ''' </summary>
    Public Class TextStream

        Private ReadOnly Reader As System.IO.StringReader

        Public Sub New(ByVal Text As String)
            Reader = New System.IO.StringReader(Text)
        End Sub

        Public ReadOnly Property AtEndOfStream() As Boolean
            Get
                Return Reader.Peek() = -1
            End Get
        End Property

        Public Function ReadLine() As String
            Return Reader.ReadLine()
        End Function

        Public Function ReadAll() As String
            Return Reader.ReadToEnd()
        End Function

        Public Sub SkipLine()
            Reader.ReadLine()
        End Sub

    End Class

End Namespace
