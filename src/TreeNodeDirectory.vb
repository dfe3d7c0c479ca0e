' Tree node that carries a full directory path while showing only its last segment.
Imports System
Imports System.IO
Imports System.Windows.Forms

Public Class TreeNodeDirectory
    Inherits TreeNode

    Dim pPath As String
    Public ReadOnly Property Path() As String
        Get
            Return pPath
        End Get
    End Property

    Public Sub New(ByVal wPath As String)
        pPath = wPath
        ' For example, "C:\Data\Icons" is displayed as "Icons".
        Me.Text = System.IO.Path.GetFileName(wPath)
    End Sub
End Class
