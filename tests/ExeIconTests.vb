''' <summary>
''' Checks that an icon can be written into a copied executable, either through the form's apply
''' button or directly through IconChanger.InjectIcon, and that the executable still works
''' afterwards. Each test copies regedit.exe from the test output into a new folder, so the shipped
''' copy is never changed. It then reads the result back through Form1.ExtractIcons and samples the
''' centre pixel of the one picture shown.
''' </summary>
Public Class ExeIconTests

    Private Shared Function CopyOfRegedit() As String
        Dim exe As String = Path.Combine(NewFolder(), "cible.exe")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "regedit.exe"), exe)
        Return exe
    End Function

    ''' <summary>The exe's first icon, as the extraction tab shows it, is of that color.</summary>
    Private Shared Sub AssertFirstIcon(exe As String, color As Color)
        Using form As Form1 = ShowForm1()
            form.ExtractIcons(exe)
            ' Assert.Single fails if extraction shows more or fewer than one picture, not just if
            ' the colour is wrong.
            Dim picture As PictureBox = Assert.Single(form.FlowLayoutPanel1.Controls.Cast(Of PictureBox))
            Assert.Equal(color.ToArgb(), DirectCast(picture.Image, Bitmap).GetPixel(16, 16).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub Appliquer_PutsTheChosenIconFirstInTheExe()
        Dim exe As String = CopyOfRegedit()
        ' The three answers match the three clicks in order. OK closes each missing-path warning,
        ' and No answers the last box, which is recorded as the explorer restart message.
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(DialogResult.OK, DialogResult.OK, DialogResult.No)
            Click(form.Button6)
            form.textcheminexe.Text = exe
            Click(form.Button6)
            form.Textcheminicon.Text = Path.Combine(DataFolder, "red.ico")
            Click(form.Button6)
            Assert.Equal({"Tu dois renseigner le chemin d'un exe", "Tu dois renseigner le chemin d'un icône",
                          "Redémarrer explorer pour effectuer les modifications !"}, dialogs.Messages)
        End Using
        ' The assembly name is read from the file's own metadata, so finding regedit shows the
        ' file still loads as the same assembly after the icon is replaced.
        Assert.Equal("regedit", Reflection.AssemblyName.GetAssemblyName(exe).Name)
        AssertFirstIcon(exe, Color.Red)
    End Sub

    <Fact>
    Public Sub InjectIcon_GrowsTheResourceSectionAndTheExeStillRuns()
        Dim exe As String = CopyOfRegedit()
        Dim large As String = Path.Combine(NewFolder(), "large.ico")
        Using bitmap As New Bitmap(256, 256), graphics As Graphics = Graphics.FromImage(bitmap)
            graphics.Clear(Color.Orange)
            Dim icon As New System.Drawing.IconLib.MultiIcon()
            Dim image As System.Drawing.IconLib.SingleIcon = icon.Add("large")
            image.CreateFrom(bitmap, System.Drawing.IconLib.IconOutputFormat.All)
            image.Save(large)
        End Using
        IconChanger.InjectIcon(exe, large)
        ' Run with no arguments, the regedit stand-in exits with its usage code.
        Using regedit As Process = Process.Start(New ProcessStartInfo(exe) With {.UseShellExecute = False, .RedirectStandardError = True})
            ' Waiting lets the process end before its exit code is read and before the file is
            ' opened again for extraction.
            regedit.WaitForExit()
            Assert.Equal(2, regedit.ExitCode)
        End Using
        AssertFirstIcon(exe, Color.Orange)
    End Sub

End Class
