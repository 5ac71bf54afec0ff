' Stand-in for one member of Mono's VB run-time: My.Computer.FileSystem.DeleteFile(file, showUI, recycle)
' looks for a folder of the file's name there. My.Computer.FileSystem is pointed at the shared
' Microsoft.VisualBasic.FileIO.FileSystem, whose DeleteFile works; its other members are the same ones.
' Built into the program only where it isn't built on Windows (src/cyteren.vbproj).
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New Global.Microsoft.VisualBasic.FileIO.FileSystem
    End Class
End Namespace
