' Stand-in for the part of Windows that reads and writes the resource section of a PE file
' (exe or dll): the resource tree of types, names and languages, as ExtractIcon and the
' resource-update functions of Kernel32 see it.

''' <summary>Orders resource names as Windows does: string names first, then IDs ascending.</summary>
Friend Class ResourceNameComparer
    Implements IComparer(Of Object)

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer(Of Object).Compare
        If TypeOf x Is String AndAlso TypeOf y Is String Then
            Return String.Compare(CStr(x), CStr(y), StringComparison.OrdinalIgnoreCase)
        ElseIf TypeOf x Is String Then
            Return -1
        ElseIf TypeOf y Is String Then
            Return 1
        End If
        Return CInt(x).CompareTo(CInt(y))
    End Function

End Class

Friend Class PeResources

    Public Const RT_ICON As Integer = 3
    Public Const RT_GROUP_ICON As Integer = 14

    ''' <summary>type, then name, then language, each an Integer ID or a String name.</summary>
    Public ReadOnly Tree As SortedDictionary(Of Object, SortedDictionary(Of Object, SortedDictionary(Of Object, Byte())))

    Private ReadOnly _image As Byte()
    Private ReadOnly _optionalHeader As Integer
    Private ReadOnly _dataDirectories As Integer
    Private ReadOnly _sectionTable As Integer
    Private ReadOnly _sectionCount As Integer
    Private ReadOnly _resourceSection As Integer = -1

    Private Sub New(image As Byte())
        _image = image
        Tree = NewLevel(Of SortedDictionary(Of Object, SortedDictionary(Of Object, Byte())))()
        Dim pe As Integer = BitConverter.ToInt32(image, &H3C)
        _sectionCount = BitConverter.ToUInt16(image, pe + 6)
        _optionalHeader = pe + 24
        _sectionTable = _optionalHeader + BitConverter.ToUInt16(image, pe + 20)
        _dataDirectories = _optionalHeader + If(BitConverter.ToUInt16(image, _optionalHeader) = &H20B, 112, 96)
        Dim resourceRva As Integer = BitConverter.ToInt32(image, _dataDirectories + 2 * 8)
        If resourceRva = 0 Then Return
        _resourceSection = SectionOf(resourceRva)
        If _resourceSection >= 0 Then ReadDirectory(RvaToOffset(resourceRva), 0, 0, Nothing, Nothing)
    End Sub

    ''' <summary>The resources of a PE file, or Nothing when the file is not a PE.</summary>
    Public Shared Function Load(fileName As String) As PeResources
        ' A missing or unreadable file throws here, whereas Windows' BeginUpdateResource returns
        ' NULL for it.
        Dim image As Byte() = File.ReadAllBytes(fileName)
        ' Only a file that starts with MZ and carries the PE signature is read, so an .ico file
        ' gives Nothing and ExtractIcon finds no icons in it in this stub, unlike Windows, whose
        ' ExtractIcon also reads icon files.
        If image.Length < &H40 OrElse image(0) <> AscW("M"c) OrElse image(1) <> AscW("Z"c) Then Return Nothing
        Dim pe As Integer = BitConverter.ToInt32(image, &H3C)
        If pe < 0 OrElse pe + 24 > image.Length OrElse BitConverter.ToUInt32(image, pe) <> &H4550UI Then Return Nothing
        Return New PeResources(image)
    End Function

    Private Shared Function NewLevel(Of T)() As SortedDictionary(Of Object, T)
        Return New SortedDictionary(Of Object, T)(New ResourceNameComparer())
    End Function

    ''' <summary>The data of a resource in its first language, or Nothing.</summary>
    Public Function Find(type As Object, name As Object) As Byte()
        ' Returns the language that sorts first, which is the lowest language ID. Windows picks
        ' among a resource's languages by its language-fallback order instead.
        If Not Tree.ContainsKey(type) OrElse Not Tree(type).ContainsKey(name) Then Return Nothing
        For Each language As Byte() In Tree(type)(name).Values
            Return language
        Next
        Return Nothing
    End Function

    Public Sub SetResource(type As Object, name As Object, language As Integer, data As Byte())
        If Not Tree.ContainsKey(type) Then Tree(type) = NewLevel(Of SortedDictionary(Of Object, Byte()))()
        If Not Tree(type).ContainsKey(name) Then Tree(type)(name) = NewLevel(Of Byte())()
        Tree(type)(name)(language) = data
    End Sub

    Private Function SectionField(section As Integer, offset As Integer) As Integer
        Return BitConverter.ToInt32(_image, _sectionTable + section * 40 + offset)
    End Function

    Private Sub SetSectionField(image As Byte(), section As Integer, offset As Integer, value As Integer)
        Put32(image, _sectionTable + section * 40 + offset, value)
    End Sub

    ''' <summary>The section that holds the RVA, or -1.</summary>
    Private Function SectionOf(rva As Integer) As Integer
        For s As Integer = 0 To _sectionCount - 1
            Dim va As Integer = SectionField(s, 12)
            If rva >= va AndAlso rva < va + Math.Max(SectionField(s, 8), SectionField(s, 16)) Then Return s
        Next
        Return -1
    End Function

    Private Function RvaToOffset(rva As Integer) As Integer
        Dim s As Integer = SectionOf(rva)
        If s < 0 Then Throw New BadImageFormatException("RVA outside every section")
        Return rva - SectionField(s, 12) + SectionField(s, 20)
    End Function

    Private Sub ReadDirectory(root As Integer, directory As Integer, level As Integer, type As Object, name As Object)
        Dim at As Integer = root + directory
        Dim count As Integer = BitConverter.ToUInt16(_image, at + 12) + BitConverter.ToUInt16(_image, at + 14)
        For e As Integer = 0 To count - 1
            Dim nameField As UInteger = BitConverter.ToUInt32(_image, at + 16 + e * 8)
            Dim offsetField As UInteger = BitConverter.ToUInt32(_image, at + 20 + e * 8)
            Dim key As Object
            If (nameField And &H80000000UI) <> 0 Then
                Dim s As Integer = root + CInt(nameField And &H7FFFFFFFUI)
                key = Text.Encoding.Unicode.GetString(_image, s + 2, BitConverter.ToUInt16(_image, s) * 2)
            Else
                key = CInt(nameField)
            End If
            Dim target As Integer = CInt(offsetField And &H7FFFFFFFUI)
            If level < 2 Then
                ReadDirectory(root, target, level + 1, If(level = 0, key, type), If(level = 1, key, name))
            Else
                Dim data(BitConverter.ToInt32(_image, root + target + 4) - 1) As Byte
                Array.Copy(_image, RvaToOffset(BitConverter.ToInt32(_image, root + target)), data, 0, data.Length)
                SetResource(type, name, CInt(key), data)
            End If
        Next
    End Sub

    Private Shared Sub Put32(buffer As Byte(), at As Integer, value As Integer)
        BitConverter.GetBytes(value).CopyTo(buffer, at)
    End Sub

    Private Shared Function Align(value As Integer, alignment As Integer) As Integer
        Return ((value + alignment - 1) \ alignment) * alignment
    End Function

    ''' <summary>
    ''' Lays the tree out as Windows does: every directory level after the one above it, then the
    ''' name strings, the data entries and the data, the data entries pointing at baseRva.
    ''' </summary>
    Private Function BuildSection(baseRva As Integer) As Byte()
        Dim directories As Integer = 16 + 8 * Tree.Count
        Dim leaves As Integer = 0
        Dim dataSize As Integer = 0
        Dim strings As New Dictionary(Of String, Integer)
        For Each type In Tree
            directories += 16 + 8 * type.Value.Count
            For Each name In type.Value
                directories += 16 + 8 * name.Value.Count
                leaves += name.Value.Count
                For Each language In name.Value.Values
                    dataSize += Align(language.Length, 8)
                Next
            Next
        Next
        Dim stringEnd As Integer = directories
        For Each type In Tree
            For Each key As Object In New List(Of Object)(type.Value.Keys) From {type.Key}
                If TypeOf key Is String AndAlso Not strings.ContainsKey(CStr(key)) Then
                    strings(CStr(key)) = stringEnd
                    stringEnd += 2 + 2 * CStr(key).Length
                End If
            Next
        Next
        Dim entryAt As Integer = Align(stringEnd, 8)
        Dim dataAt As Integer = entryAt + 16 * leaves
        Dim section(dataAt + dataSize - 1) As Byte
        For Each s In strings
            BitConverter.GetBytes(CUShort(s.Key.Length)).CopyTo(section, s.Value)
            Text.Encoding.Unicode.GetBytes(s.Key).CopyTo(section, s.Value + 2)
        Next

        Dim typeDirAt As Integer = 16 + 8 * Tree.Count
        Dim nameDirAt As Integer = typeDirAt
        For Each type In Tree
            nameDirAt += 16 + 8 * type.Value.Count
        Next
        WriteDirectoryHeader(section, 0, Tree.Keys)
        Dim t As Integer = 0
        For Each type In Tree
            WriteEntry(section, 16 + 8 * t, type.Key, strings, typeDirAt Or &H80000000)
            WriteDirectoryHeader(section, typeDirAt, type.Value.Keys)
            Dim n As Integer = 0
            For Each name In type.Value
                WriteEntry(section, typeDirAt + 16 + 8 * n, name.Key, strings, nameDirAt Or &H80000000)
                WriteDirectoryHeader(section, nameDirAt, name.Value.Keys)
                Dim l As Integer = 0
                For Each language In name.Value
                    WriteEntry(section, nameDirAt + 16 + 8 * l, language.Key, strings, entryAt)
                    Put32(section, entryAt, baseRva + dataAt)
                    Put32(section, entryAt + 4, language.Value.Length)
                    language.Value.CopyTo(section, dataAt)
                    entryAt += 16
                    dataAt += Align(language.Value.Length, 8)
                    l += 1
                Next
                nameDirAt += 16 + 8 * name.Value.Count
                n += 1
            Next
            typeDirAt += 16 + 8 * type.Value.Count
            t += 1
        Next
        Return section
    End Function

    Private Shared Sub WriteDirectoryHeader(section As Byte(), at As Integer, keys As IEnumerable(Of Object))
        Dim named As Integer = 0
        Dim ids As Integer = 0
        For Each key As Object In keys
            If TypeOf key Is String Then named += 1 Else ids += 1
        Next
        BitConverter.GetBytes(CUShort(named)).CopyTo(section, at + 12)
        BitConverter.GetBytes(CUShort(ids)).CopyTo(section, at + 14)
    End Sub

    Private Shared Sub WriteEntry(section As Byte(), at As Integer, key As Object, strings As Dictionary(Of String, Integer), target As Integer)
        Put32(section, at, If(TypeOf key Is String, strings(CStr(key)) Or &H80000000, CInt(key)))
        Put32(section, at + 4, target)
    End Sub

    ''' <summary>
    ''' Writes the tree back into the resource section of fileName, as Windows does: when the
    ''' section outgrows the room before the next one, the sections after it move up, in the file
    ''' and in memory, and the headers that point into them follow. False, and the file left as
    ''' it was, when the file has no resource section.
    ''' </summary>
    Public Function Save(fileName As String) As Boolean
        ' A file with no resource section cannot take resources in this stub, unlike Windows,
        ' where updating such a file adds a resource section to it.
        If _resourceSection < 0 Then Return False
        Dim va As Integer = SectionField(_resourceSection, 12)
        Dim section As Byte() = BuildSection(va)
        Dim sectionAlignment As Integer = BitConverter.ToInt32(_image, _optionalHeader + 32)
        Dim shift As Integer = 0
        For s As Integer = 0 To _sectionCount - 1
            Dim otherVa As Integer = SectionField(s, 12)
            If otherVa > va Then shift = Math.Max(shift, Align(va + section.Length - otherVa, sectionAlignment))
        Next
        Dim oldStart As Integer = SectionField(_resourceSection, 20)
        Dim oldEnd As Integer = oldStart + SectionField(_resourceSection, 16)
        Dim newRaw As Integer = Align(section.Length, BitConverter.ToInt32(_image, _optionalHeader + 36))
        Dim delta As Integer = newRaw - (oldEnd - oldStart)
        Dim image(_image.Length + delta - 1) As Byte
        Array.Copy(_image, image, oldStart)
        section.CopyTo(image, oldStart)
        Array.Copy(_image, oldEnd, image, oldStart + newRaw, _image.Length - oldEnd)

        Dim imageSize As Integer = 0
        For s As Integer = 0 To _sectionCount - 1
            Dim newVa As Integer = SectionField(s, 12) + If(SectionField(s, 12) > va, shift, 0)
            SetSectionField(image, s, 12, newVa)
            If s <> _resourceSection AndAlso SectionField(s, 20) >= oldEnd Then SetSectionField(image, s, 20, SectionField(s, 20) + delta)
            If s = _resourceSection Then
                SetSectionField(image, s, 8, section.Length)
                SetSectionField(image, s, 16, newRaw)
            End If
            imageSize = Math.Max(imageSize, newVa + Align(If(s = _resourceSection, section.Length, SectionField(s, 8)), sectionAlignment))
        Next
        ' Every data directory but the certificate table, which holds a file offset, holds an RVA.
        For d As Integer = 0 To BitConverter.ToInt32(_image, _dataDirectories - 4) - 1
            Dim rva As Integer = BitConverter.ToInt32(_image, _dataDirectories + d * 8)
            Dim holder As Integer = SectionOf(rva)
            If d <> 4 AndAlso holder >= 0 AndAlso SectionField(holder, 12) > va Then Put32(image, _dataDirectories + d * 8, rva + shift)
        Next
        Put32(image, _optionalHeader + 8, BitConverter.ToInt32(_image, _optionalHeader + 8) + delta)
        Put32(image, _optionalHeader + 56, imageSize)
        Put32(image, _dataDirectories + 2 * 8, va)
        Put32(image, _dataDirectories + 2 * 8 + 4, section.Length)
        Dim certificates As Integer = BitConverter.ToInt32(_image, _dataDirectories + 4 * 8)
        If certificates >= oldEnd Then Put32(image, _dataDirectories + 4 * 8, certificates + delta)
        File.WriteAllBytes(fileName, image)
        Return True
    End Function

End Class
