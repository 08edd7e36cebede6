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
            Return New TextStream(New System.IO.StreamReader(FileName))
        End Function

    End Class

    ''' <summary>
    ''' The file stays open, and can't be written, until Close.
    ''' </summary>
    Public Class TextStream

        Private ReadOnly Reader As System.IO.StreamReader

        Public Sub New(ByVal Reader As System.IO.StreamReader)
            Me.Reader = Reader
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

        Public Sub Close()
            Reader.Close()
        End Sub

    End Class

End Namespace
