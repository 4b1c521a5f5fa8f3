''' <summary>
''' Exercises the extraction tab. Browsing fills TextBox4 and shows each icon as a PictureBox in
''' FlowLayoutPanel1. Double-clicking a picture saves it in the format of the extension given, and
''' the menu item writes every icon to a chosen folder. WithIcon is the test assembly itself, whose
''' icon has a blue centre.
''' </summary>
Public Class ExtractTests

    Private ReadOnly WithIcon As String = GetType(ExtractTests).Assembly.Location
    Private ReadOnly WithoutIcon As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "regedit.exe")

    <Fact>
    Public Sub ExtractIcons_ShowsOnePicturePerIconAndSavesTheDoubleClickedOne()
        Dim saved As String = Path.Combine(NewFolder(), "extraction.png")
        Dim savedIco As String = Path.ChangeExtension(saved, ".ico")
        ' Dialog answers in order: the file to browse, then the .png path for the first
        ' double-click and the .ico path for the second.
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(WithIcon, saved, savedIco)
            Click(form.Button4)
            Assert.Equal(WithIcon, form.TextBox4.Text)
            Dim picture As PictureBox = Assert.Single(form.FlowLayoutPanel1.Controls.Cast(Of PictureBox))
            Assert.Equal(New Size(32, 32), picture.Size)
            ' Colours are compared as ARGB integers because Color equality also compares names, so
            ' Color.Blue would not equal an identical pixel.
            Assert.Equal(Color.FromArgb(255, 0, 0, 255).ToArgb(), DirectCast(picture.Image, Bitmap).GetPixel(16, 16).ToArgb())
            ' Entering a framed icon again keeps its window, so a double-click can land on it.
            MouseEnter(picture)
            Dim framed As IntPtr = picture.Handle
            MouseEnter(picture)
            Assert.Equal(framed, picture.Handle)
            DoubleClick(picture)
            Using image As New Bitmap(saved)
                Assert.Equal(32, image.Width)
            End Using
            DoubleClick(picture)
            Using icon As New Icon(savedIco), image As Bitmap = icon.ToBitmap()
                Assert.Equal(Color.FromArgb(255, 0, 0, 255).ToArgb(), image.GetPixel(16, 16).ToArgb())
            End Using
            ' Extracting again replaces the earlier picture instead of adding to it, so the panel
            ' still holds exactly one.
            form.ExtractIcons(WithoutIcon)
            Assert.Single(form.FlowLayoutPanel1.Controls.Cast(Of PictureBox))
        End Using
    End Sub

    <Fact>
    Public Sub ExtractAllIcons_SavesEveryIconAsNumberedPng()
        Dim folder As String = NewFolder()
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(folder, DialogResult.OK)
            form.TextBox4.Text = WithIcon
            form.ExtraireToutesLesIconesToolStripMenuItem.PerformClick()
            ' Numbering starts at 1, so a file with one icon gives only ExtractionIcone1.png.
            Assert.Equal({"ExtractionIcone1.png"}, Directory.GetFiles(folder).Select(AddressOf Path.GetFileName))
            Assert.Equal({"toutes les icônes sont dans le dossier renseigner"}, dialogs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ExtractAllIcons_WithoutFileOrFolder_SaysSoAndResetsTheCounter()
        ' The first click has no file, so only a message box opens and takes the first OK. Nothing
        ' then cancels the folder dialog of the second click.
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(DialogResult.OK, Nothing, DialogResult.OK)
            form.ExtraireToutesLesIconesToolStripMenuItem.PerformClick()
            form.TextBox4.Text = WithIcon
            form.TextBox5.Text = "3"
            form.ExtraireToutesLesIconesToolStripMenuItem.PerformClick()
            ' Cancelling sets the counter in TextBox5 back from 3 to 0.
            Assert.Equal("0", form.TextBox5.Text)
            Assert.Equal({"Aucun fichier renseigné !", "Opération annulée par utilisateur"}, dialogs.Messages)
        End Using
    End Sub

End Class
