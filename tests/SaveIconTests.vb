''' <summary>
''' Checks saving from the preview and the cleanup done on closing. Clicking pic1 takes its image,
''' and each double-click on pic44 saves it under the path given to the save dialog. A .ico path
''' gives a multi-size icon and a .png path gives a PNG.
''' </summary>
Public Class SaveIconTests

    <Fact>
    Public Sub DoubleClickOnThePreview_SavesAnIcoOfEverySizeOrThePngAsked()
        Dim saved As String = Path.Combine(NewFolder(), "chat.ico")
        Dim savedPng As String = Path.ChangeExtension(saved, ".png")
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(saved, savedPng), found As New Bitmap(128, 128)
            Graphics.FromImage(found).Clear(Color.Green)
            form.pic1.Image = found
            Click(form.pic1)
            DoubleClick(form.pic44)
            DoubleClick(form.pic44)
        End Using
        Using png As Image = Image.FromFile(savedPng)
            Assert.Equal(Imaging.ImageFormat.Png, png.RawFormat)
        End Using
        Dim ico As Byte() = File.ReadAllBytes(saved)
        ' In the ICO header the image count is the 16-bit value at byte 4. Each 16-byte directory
        ' entry from byte 6 starts with the width, where 0 means 256.
        Dim count As Integer = BitConverter.ToUInt16(ico, 4)
        ' The expected widths here run from 16 to 256.
        Assert.Equal({16, 24, 32, 48, 64, 128, 256}, Enumerable.Range(0, count).Select(Function(i) If(ico(6 + 16 * i) = 0, 256, ico(6 + 16 * i))))
        Using icon As New Icon(saved, 32, 32), bitmap As Bitmap = icon.ToBitmap()
            Assert.Equal(Color.Green.ToArgb(), bitmap.GetPixel(16, 16).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub Closing_DeletesIconLibFromTheProgramFolder()
        ' Loaded before the file goes, so the rest of the run keeps IconLib.
        Assert.NotNull(GetType(System.Drawing.IconLib.MultiIcon).Assembly)
        Dim dll As String = Path.Combine(Application.StartupPath, "IconLib.dll")
        Dim existed As Boolean = File.Exists(dll)
        Dim form As Form1 = ShowForm1()
        File.WriteAllBytes(dll, LorroRex.My.Resources.IconLib)
        form.Close()
        Dim deleted As Boolean = Not File.Exists(dll)
        ' The DLL is put back only if it was there before the test. This happens after deleted is
        ' recorded, so the assertion still sees what closing did.
        If existed Then File.WriteAllBytes(dll, LorroRex.My.Resources.IconLib)
        Assert.True(deleted)
    End Sub

End Class
