' Stand-in for the Windows scripting runtime's FileSystemObject, which CreateObject makes through
' its ProgId. OpenTextFile opens a text file for reading; its stream really reads the file.
Namespace Global.Scripting

    <Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        ''' <summary>Only iomode 1 (ForReading) is used by the program.</summary>
        Public Function OpenTextFile(ByVal path As String, ByVal iomode As Integer) As TextStream
            Return New TextStream(New IO.StreamReader(path))
        End Function
    End Class

    Public Class TextStream
        Private ReadOnly _reader As IO.StreamReader

        Friend Sub New(ByVal reader As IO.StreamReader)
            _reader = reader
        End Sub

        Public ReadOnly Property AtEndOfStream As Boolean
            Get
                Return _reader.EndOfStream
            End Get
        End Property

        Public Function ReadLine() As String
            If _reader.EndOfStream Then Throw New IO.EndOfStreamException("Input past end of file.")
            Return _reader.ReadLine()
        End Function

        Public Sub Close()
            _reader.Close()
        End Sub
    End Class

End Namespace
