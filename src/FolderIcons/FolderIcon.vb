Imports System.IO

Namespace FolderIcons

    ''' <summary>
    ''' Gives a folder its own icon the way Windows Explorer reads it: a desktop.ini in the folder,
    ''' hidden and system, and the folder marked as one whose desktop.ini counts.
    ''' </summary>
    Public Class FolderIcon

        Private ReadOnly _folderPath As String

        Public Sub New(ByVal folderPath As String)
            _folderPath = folderPath
        End Sub

        Public Sub CreateFolderIcon(ByVal iconFilePath As String, ByVal infoTip As String)
            Dim iniPath As String = Path.Combine(_folderPath, "desktop.ini")
            If File.Exists(iniPath) Then File.SetAttributes(iniPath, FileAttributes.Normal)
            File.WriteAllLines(iniPath, {"[.ShellClassInfo]", "IconFile=" & iconFilePath, "IconIndex=0", "InfoTip=" & infoTip})
            File.SetAttributes(iniPath, FileAttributes.Hidden Or FileAttributes.System)
            ' Explorer reads desktop.ini only in a folder that is marked system (or read-only).
            File.SetAttributes(_folderPath, File.GetAttributes(_folderPath) Or FileAttributes.System)
        End Sub

    End Class

End Namespace
