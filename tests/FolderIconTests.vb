''' <summary>
''' Covers customising a folder's icon through desktop.ini. Button7 applies the icon in texti to the
''' folder in textrep, first moving any existing desktop.ini aside as desktop.txt. Button8 restores
''' one step per click, so the order of clicks decides what each one does.
''' </summary>
Public Class FolderIconTests

    <Fact>
    Public Sub ApplyThenRestore_KeepsAndBringsBackTheOlderDesktopIni()
        Dim folder As String = NewFolder()
        Dim ini As String = Path.Combine(folder, "desktop.ini")
        File.WriteAllText(ini, "[.ShellClassInfo]" & vbCrLf & "IconFile=ancien.ico" & vbCrLf)
        Dim icon As String = Path.Combine(DataFolder, "test.ico")
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(DialogResult.Yes, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.OK)
            form.textrep.Text = folder
            form.texti.Text = icon
            Click(form.Button7)
            ' The older desktop.ini survives as desktop.txt before the new one is written.
            Assert.Contains("IconFile=ancien.ico", File.ReadAllText(Path.Combine(folder, "desktop.txt")))
            Assert.Equal({"[.ShellClassInfo]", "IconFile=" & icon, "IconIndex=0", "InfoTip=DALVEZA Icon"}, File.ReadAllLines(ini))

            ' The first restore brings desktop.txt back as desktop.ini, the second deletes
            ' desktop.ini, and the third finds nothing and reports it.
            Click(form.Button8)
            Assert.Contains("IconFile=ancien.ico", File.ReadAllText(ini))
            Assert.False(File.Exists(Path.Combine(folder, "desktop.txt")))
            Click(form.Button8)
            Assert.False(File.Exists(ini))
            Click(form.Button8)
            Assert.Equal("Pas de restauration possible !", dialogs.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Appliquer_WithoutFolderOrValidIcon_SaysWhatIsMissing()
        ' Each Button7 click asks for confirmation first, answered Yes, and then reports what is
        ' missing, answered OK.
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK)
            Click(form.Button7)
            form.textrep.Text = NewFolder()
            form.texti.Text = Path.Combine(form.textrep.Text, "absent.ico")
            Click(form.Button7)
            Assert.Equal({"Es tu sur de vouloir continuer?", "Renseigne un repertoire",
                          "Es tu sur de vouloir continuer?", "Renseigne un icone valide"}, dialogs.Messages)
            ' No desktop.ini is written when the icon file does not exist.
            Assert.False(File.Exists(Path.Combine(form.textrep.Text, "desktop.ini")))
        End Using
    End Sub

End Class
