Imports System.IO

''' <summary>
''' The folder tree of the main window: drives and folders as roots, each folder's subfolders read
''' when it is expanded. The FullPath of a node is its folder's path.
''' </summary>
Public Class ExpTree
    Inherits TreeView

    Public Sub New()
        PathSeparator = Path.DirectorySeparatorChar
    End Sub

    Public Sub ShowTree(ByVal myDriveType As DriveType)
        For Each myDrive As DriveInfo In DriveInfo.GetDrives()
            ' The root "/" stands as "/.", so that its subfolders' FullPath reads "/./tmp": Mono takes
            ' "//tmp" for a network path.
            Dim myText As String = If(myDrive.Name = PathSeparator, PathSeparator & ".", myDrive.Name)
            If myDrive.DriveType = myDriveType AndAlso myDrive.IsReady Then AddFolder(Nodes, myText)
        Next
    End Sub

    Public Sub ShowTree(ByVal myPath As String)
        AddFolder(Nodes, myPath)
    End Sub

    ' The empty child stands for the subfolders not read yet, so that the folder can be expanded.
    Private Sub AddFolder(ByVal myNodes As TreeNodeCollection, ByVal myText As String)
        myNodes.Add(myText).Nodes.Add("")
    End Sub

    Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
        If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Text = "" Then
            e.Node.Nodes.Clear()
            Try
                For Each myDir As DirectoryInfo In New DirectoryInfo(e.Node.FullPath).GetDirectories()
                    AddFolder(e.Node.Nodes, myDir.Name)
                Next
            Catch ex As Exception
                ' A folder that can't be read shows no subfolders.
            End Try
        End If
        MyBase.OnBeforeExpand(e)
    End Sub
End Class
