' Stand-in for My.Computer.FileSystem, compiled in only where the program is not built on
' Windows: under Mono, FileSystem.DeleteFile(file, UIOption, RecycleOption) looks for a directory
' and never deletes the file. It holds the two members that the forms call; there is no Recycle
' Bin here, so DeleteFile removes the file.
Imports Microsoft.VisualBasic.FileIO

Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New SistemaDeArchivos
    End Class

    Friend Class SistemaDeArchivos
        Public Function FileExists(ByVal file As String) As Boolean
            Return IO.File.Exists(file)
        End Function

        ''' <summary>A file that is not there throws, as the real one does.</summary>
        Public Sub DeleteFile(ByVal file As String, ByVal showUI As UIOption, ByVal recycle As RecycleOption)
            If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("No existe el archivo " & file, file)
            IO.File.Delete(file)
        End Sub
    End Class
End Namespace
