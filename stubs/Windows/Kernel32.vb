' Stand-ins for the kernel32.dll functions that LorroRex calls (CopyFileA and the resource-update
' functions), which can't be had outside Windows.

Public Module Kernel32

    Public Const MAX_PATH As Integer = 260

    ''' <summary>Non-zero on success; 0 when the copy fails, or when the destination exists and bFailIfExists is non-zero.</summary>
    Public Function CopyFileA(ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Integer) As Integer
        Try
            If bFailIfExists <> 0 AndAlso File.Exists(lpNewFileName) Then Return 0
            File.Copy(lpExistingFileName, lpNewFileName, True)
            Return 1
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            Return 0
        End Try
    End Function

    Private ReadOnly Updates As New Dictionary(Of IntPtr, KeyValuePair(Of String, PeResources))
    Private LastHandle As Integer = 0

    ''' <summary>A handle for UpdateResource, or IntPtr.Zero when the file is not a PE.</summary>
    Public Function BeginUpdateResource(ByVal pFileName As String, ByVal bDeleteExistingResources As Boolean) As IntPtr
        Dim resources As PeResources = PeResources.Load(pFileName)
        If resources Is Nothing Then Return IntPtr.Zero
        If bDeleteExistingResources Then resources.Tree.Clear()
        LastHandle += 1
        Updates(New IntPtr(LastHandle)) = New KeyValuePair(Of String, PeResources)(pFileName, resources)
        Return New IntPtr(LastHandle)
    End Function

    ''' <summary>Adds or replaces one resource; lpType and lpName are IDs (MAKEINTRESOURCE).</summary>
    Public Function UpdateResource(ByVal hUpdate As IntPtr, ByVal lpType As IntPtr, ByVal lpName As IntPtr, ByVal wLanguage As UShort, ByVal lpData As Byte(), ByVal cbData As Integer) As Boolean
        If Not Updates.ContainsKey(hUpdate) Then Return False
        Dim data(cbData - 1) As Byte
        Array.Copy(lpData, data, cbData)
        Updates(hUpdate).Value.SetResource(lpType.ToInt32(), lpName.ToInt32(), wLanguage, data)
        Return True
    End Function

    ''' <summary>Writes the updates into the file unless fDiscard; False when they can't be written.</summary>
    Public Function EndUpdateResource(ByVal hUpdate As IntPtr, ByVal fDiscard As Boolean) As Boolean
        If Not Updates.ContainsKey(hUpdate) Then Return False
        Dim update As KeyValuePair(Of String, PeResources) = Updates(hUpdate)
        Updates.Remove(hUpdate)
        Return fDiscard OrElse update.Value.Save(update.Key)
    End Function

End Module
