Imports System.IO

''' <summary>
''' Replaces the icon of an exe through the Windows resource-update functions: each image of the
''' .ico file becomes an RT_ICON resource, and one RT_GROUP_ICON lists them.
''' </summary>
Public Class IconChanger

    Private Const RT_ICON As Integer = 3
    Private Const RT_GROUP_ICON As Integer = 14
    Private Const LANG_NEUTRAL As UShort = 0

    ''' <summary>
    ''' The group takes ID 1, the lowest, so that it is the exe's first icon group; its images
    ''' take IDs 1 to N.
    ''' </summary>
    Public Shared Sub InjectIcon(ByVal exeFileName As String, ByVal iconFileName As String)
        ' ICONDIR: reserved, type, count; then a 16-byte ICONDIRENTRY per image, whose last
        ' field is the image's offset in the file.
        Dim ico As Byte() = File.ReadAllBytes(iconFileName)
        Dim count As Integer = BitConverter.ToUInt16(ico, 4)
        ' GRPICONDIR: the same 6 bytes, then 14-byte entries that end with the RT_ICON ID.
        Dim group(6 + 14 * count - 1) As Byte
        Array.Copy(ico, group, 6)
        Dim hUpdate As IntPtr = BeginUpdateResource(exeFileName, False)
        For i As Integer = 0 To count - 1
            Dim entry As Integer = 6 + 16 * i
            Dim image(BitConverter.ToInt32(ico, entry + 8) - 1) As Byte
            Array.Copy(ico, BitConverter.ToInt32(ico, entry + 12), image, 0, image.Length)
            UpdateResource(hUpdate, New IntPtr(RT_ICON), New IntPtr(i + 1), LANG_NEUTRAL, image, image.Length)
            Array.Copy(ico, entry, group, 6 + 14 * i, 12)
            BitConverter.GetBytes(CUShort(i + 1)).CopyTo(group, 6 + 14 * i + 12)
        Next
        UpdateResource(hUpdate, New IntPtr(RT_GROUP_ICON), New IntPtr(1), LANG_NEUTRAL, group, group.Length)
        EndUpdateResource(hUpdate, False)
    End Sub

End Class
