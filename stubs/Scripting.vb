' STAND-IN for the Scripting runtime (scrrun.dll, a Windows COM library). Only the members that
' the program calls, doing the real file work with System.IO.
Namespace Global.Scripting

    Public Class FileSystemObject
        Public Function FolderExists(ByVal FolderSpec As String) As Boolean
            Return IO.Directory.Exists(FolderSpec)
        End Function

        ''' <summary>
        ''' Like the COM original, raises an error when the folder already exists.
        ''' </summary>
        Public Sub CreateFolder(ByVal Path As String)
            If IO.Directory.Exists(Path) Then Throw New IO.IOException("File already exists")
            IO.Directory.CreateDirectory(Path)
        End Sub

        Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True, Optional ByVal Unicode As Boolean = False) As TextStream
            Dim mode As IO.FileMode = If(Overwrite, IO.FileMode.Create, IO.FileMode.CreateNew)
            Return New TextStream(New IO.StreamWriter(New IO.FileStream(FileName, mode), If(Unicode, Text.Encoding.Unicode, Text.Encoding.Default)))
        End Function
    End Class

    ''' <summary>
    ''' The creatable class behind FileSystemObject.
    ''' </summary>
    Public Class FileSystemObjectClass
        Inherits FileSystemObject
    End Class

    Public Class TextStream
        Private ReadOnly Writer As IO.StreamWriter

        Friend Sub New(ByVal Writer As IO.StreamWriter)
            Me.Writer = Writer
        End Sub

        Public Sub WriteLine(Optional ByVal Text As String = "")
            Writer.Write(Text & vbCrLf)
        End Sub

        Public Sub Close()
            Writer.Close()
        End Sub
    End Class

End Namespace
