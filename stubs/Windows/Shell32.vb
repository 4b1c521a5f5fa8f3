' Stand-in for shell32.dll's ExtractIcon, which can't be had outside Windows. It reads the icons
' from the file's PE resource section itself.

Public Module Shell32

    ''' <summary>
    ''' With nIconIndex -1, the number of icon groups in the exe or dll (0 for a file with none).
    ''' Otherwise a handle to that group's 32×32 image, or the nearest, which Icon.FromHandle
    ''' takes; IntPtr.Zero when there is no such icon.
    ''' </summary>
    Public Function ExtractIcon(ByVal hInst As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr
        Dim resources As PeResources = PeResources.Load(lpszExeFileName)
        If resources Is Nothing OrElse Not resources.Tree.ContainsKey(PeResources.RT_GROUP_ICON) Then Return IntPtr.Zero
        Dim groups As New List(Of Object)(resources.Tree(PeResources.RT_GROUP_ICON).Keys)
        If nIconIndex = -1 Then Return New IntPtr(groups.Count)
        If nIconIndex < 0 OrElse nIconIndex >= groups.Count Then Return IntPtr.Zero

        ' GRPICONDIR: 6 bytes, then one 14-byte entry per image, ending with the RT_ICON ID.
        Dim group As Byte() = resources.Find(PeResources.RT_GROUP_ICON, groups(nIconIndex))
        Dim best As Integer = -1
        For e As Integer = 0 To BitConverter.ToUInt16(group, 4) - 1
            If best < 0 OrElse Distance(group, e) < Distance(group, best) OrElse
               (Distance(group, e) = Distance(group, best) AndAlso BitCount(group, e) > BitCount(group, best)) Then
                best = e
            End If
        Next
        If best < 0 Then Return IntPtr.Zero
        Dim image As Byte() = resources.Find(PeResources.RT_ICON, CInt(BitConverter.ToUInt16(group, 6 + best * 14 + 12)))
        If image Is Nothing Then Return IntPtr.Zero

        Dim bmp As Bitmap
        If image.Length > 8 AndAlso image(0) = &H89 AndAlso image(1) = AscW("P"c) Then
            bmp = New Bitmap(New MemoryStream(image))
        Else
            ' A lone image becomes an .ico file of one entry: ICONDIR, ICONDIRENTRY, the image.
            Dim ico(22 + image.Length - 1) As Byte
            ico(2) = 1
            ico(4) = 1
            Array.Copy(group, 6 + best * 14, ico, 6, 8)
            BitConverter.GetBytes(image.Length).CopyTo(ico, 14)
            ico(18) = 22
            image.CopyTo(ico, 22)
            Using icon As New Icon(New MemoryStream(ico))
                bmp = icon.ToBitmap()
            End Using
        End If
        Return bmp.GetHicon()
    End Function

    Private Function Distance(group As Byte(), entry As Integer) As Integer
        Dim width As Integer = group(6 + entry * 14)
        Return Math.Abs(If(width = 0, 256, width) - 32)
    End Function

    Private Function BitCount(group As Byte(), entry As Integer) As Integer
        Return BitConverter.ToUInt16(group, 6 + entry * 14 + 6)
    End Function

End Module
