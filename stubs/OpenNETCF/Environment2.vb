' Stand-in for OpenNETCF.Environment2: the device's Start Menu\Programs folder is a folder
' under the user's home on this machine, made when missing.
Public Class Environment2

    Public Enum SpecialFolder
        Programs
    End Enum

    Public Shared Function GetFolderPath(ByVal folder As SpecialFolder) As String
        Dim path As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Start Menu", folder.ToString)
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

End Class
