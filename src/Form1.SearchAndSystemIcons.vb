' Drives the form's icon tools: extracting every icon in a file to numbered PNGs, searching an
' online icon site page by page and showing up to 42 results, saving a chosen result as an image
' or multi-size icon, and changing the icon of an executable or a folder. Searches go through
' HttpStuff, whose Notify event arrives on a worker thread and is passed back to the UI thread
' before the picture boxes are filled. A click on a result copies it into pic44, and a
' double-click there saves it. The page number lives as text in TextBox7 and each navigation
' handler rebuilds the query from it. IconLib.dll is written beside the program when a search
' starts and deleted when the form closes.
Imports System.ComponentModel
Imports System.Net
Imports System.Runtime.InteropServices
Imports LorroRex.HttpUtility
Imports System.Drawing.IconLib
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches Notify's signature so Notify can hand itself to Invoke and run again on the UI
    ''' thread.
    ''' </summary>
    Private Delegate Sub NotifyDelegate(ByVal NotifyEvent As HttpwebrequestsMain, ByVal Parameters() As Object)

#Region "Extract multiples icones"

    ''' <summary>
    ''' Records which extracted icon belongs to which PictureBox, with the box identified only by
    ''' its hash code.
    ''' </summary>
    Structure IconInfo
        Public IconImage As Icon
        Public PbHash As Integer
    End Structure

    Public Sub ExtractIconsToFolder(ByVal xPath As String) 'Je demande de renseigner le chemin d'enregistrement des icônes
        Dim newdialog As New FolderBrowserDialog
        If newdialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox6.Text = newdialog.SelectedPath
            ' The result of the index -1 call bounds the loop below, so it is taken as the number
            ' of icons in the file.
            Dim xIconsCount As Integer = ExtractIcon(IntPtr.Zero, xPath, -1)
            For i As Integer = 0 To xIconsCount - 1
                Dim xIcon As Icon = Icon.FromHandle(ExtractIcon(IntPtr.Zero, xPath, i))
                Dim Pic As New PictureBox With {.Size = xIcon.Size, .SizeMode = PictureBoxSizeMode.CenterImage, .Image = xIcon.ToBitmap}
                IcoList.Add(New IconInfo With {.IconImage = xIcon, .PbHash = Pic.GetHashCode}) 'Association des pictures et icones
                'Icones sauvegardées avec un autre nom
                TextBox5.Text = TextBox5.Text + 1 ' on incrémente le nom des icones
                Pic.Image.Save(Path.Combine(TextBox6.Text, "ExtractionIcone" + TextBox5.Text + ".png"))
                'Envent des icones
                AddHandler Pic.MouseEnter, AddressOf PB_Mouseenter
                AddHandler Pic.DoubleClick, AddressOf PB_doubleClick
            Next
            MsgBox("toutes les icônes sont dans le dossier renseigner")
        Else
            ' Cancelling clears both the counter and the folder, so the next extraction starts
            ' again at 1.
            TextBox5.Text = "0"
            TextBox6.Text = ""
            MsgBox("Opération annulée par utilisateur")
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs)
        ExtractIconsToFolder(TextBox4.Text)
    End Sub

    Private Sub ExtraireToutesLesIconesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExtraireToutesLesIconesToolStripMenuItem.Click
        ' An empty path is refused here, before the folder dialog appears.
        If TextBox4.Text = "" Then
            MsgBox("Aucun fichier renseigné !")
            Exit Sub
        Else
            ExtractIconsToFolder(TextBox4.Text)
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub


#End Region



#Region "Partie Search"
    ' ICI ON RECUPERE LES LIENS DE RECHERCHE
    Private Sub Notify(ByVal NotifyEvent As HttpwebrequestsMain, ByVal Parameters() As Object) Handles HttpStuff.Notify
        ' The event is raised on HttpwebrequestsMain's own thread, and the controls below may only
        ' be touched from the thread that owns them. Invoke waits, so the worker stays blocked
        ' until this handler has run on the UI thread.
        If Me.InvokeRequired Then
            Dim d As New NotifyDelegate(AddressOf Notify)
            Me.Invoke(d, New Object() {NotifyEvent, Parameters})
        Else
            ' Parameters(0) is a status string; "Searching" and "Finished Searching" also arrive
            ' but nothing is done for them here.
            Select Case Parameters(0)
                Case "New Links"
                    Dim LinkCount As Integer = 0
                    ' Parameters(1) is typed only as Object, so the links are counted by walking
                    ' through them.
                    For Each Link As Object In Parameters(1)
                        LinkCount += 1
                    Next
                    'Les séxiones sont dessus et prennent les images
                    Dim sections As PictureBox() = {pic1, pic2, pic3, pic4, pic5, pic6, pic7, pic8, pic9, pic10, pic11, pic12, pic13, pic14, pic15, pic16, pic17, pic18, pic19, pic20, pic21, pic22, pic23, pic24, pic25, pic26, pic27, pic28, pic29, pic30, pic31, pic32, pic33, pic34, pic35, pic36, pic37, pic39, pic40, pic38, pic41, pic42}
                    'Ont clean les images sans les distruire avant de maj les nouvelles images
                    For Each section As PictureBox In sections
                        ' Clearing every box first stops images from an earlier, longer result
                        ' page from staying on screen.
                        section.Image = Nothing
                    Next
                    Dim i As Integer : i = 0
                    ' At most 42 boxes fill: with 50 links, xy runs 0 to 41, i then reaches 42 and
                    ' the loop exits.
                    For xy As Integer = 0 To LinkCount - 1
                        sections(xy).SizeMode = PictureBoxSizeMode.StretchImage
                        ' ImageLocation makes the box fetch and show the image from that link.
                        sections(xy).ImageLocation = Parameters(1)(xy)

                        i += 1
                        If i > 41 Then
                            Exit For
                        End If
                        If pic1.ImageLocation = "" Then
                            MsgBox("Terminé")
                        End If

                    Next
            End Select
        End If
    End Sub

    ' VISUALISER L'APERCU DE LICONE EN GRAND JUSQU'A CLIQUER DESSUS POUR AGRANDIR
    Private Sub PB_Click(sender As Object, e As EventArgs) Handles pic1.Click, pic2.Click, pic3.Click, pic4.Click, pic5.Click, pic6.Click, pic7.Click, pic8.Click, pic9.Click, pic10.Click, pic11.Click, pic12.Click, pic13.Click, pic14.Click, pic15.Click, pic16.Click, pic17.Click, pic18.Click, pic19.Click, pic20.Click, pic21.Click, pic22.Click, pic23.Click, pic24.Click, pic25.Click, pic26.Click, pic27.Click, pic28.Click, pic29.Click, pic30.Click, pic31.Click, pic32.Click, pic33.Click, pic34.Click, pic35.Click, pic36.Click, pic37.Click, pic38.Click, pic39.Click, pic40.Click, pic41.Click, pic42.Click
        ' A disabled control gets no mouse events, so enabling pic44 lets its double-click save
        ' handler run.
        pic44.Enabled = True
        pic44.Image = DirectCast(sender, PictureBox).Image
    End Sub

    ' SAUVEGARDER LES ICONES SOUS DIIFFERENTS FORMATS
    Private Sub SearchBtn_Click(sender As Object, e As EventArgs) Handles SearchBtn.Click
        Dim MyPath As String ' Enregistrement de la dll en ressource de l'exe pour être utilisée ensuite.
        MyPath = Application.StartupPath
        'Ajout de la dll pour création de la multiresolution, de l'image sous plusieurs formats et de l'icone
        Try
            ' The library's bytes come from the program's resources and overwrite any earlier
            ' copy. Any failure is ignored, for example when the file is already there and locked.
            My.Computer.FileSystem.WriteAllBytes(MyPath + "\IconLib.dll", My.Resources.IconLib, False)
        Catch
        End Try

        'TEST CONNEXION INTERNET
        If InternetConnectAvailable() = True Then
            ' Starting a new search resets the page to 0 and shows the next-page button.
            Button5.Visible = True
            TextBox7.Text = 0
            Panel1.AutoScroll = True
            Panel1.BackColor = Color.White
            'On détruit (on rend invisible) les flèches
            PictureBox10.Visible = False
            PictureBox9.Visible = False
            PictureBox8.Visible = False
            'Recherche sur le net
            HttpStuff.SearchString = "/" + TextBox7.Text + "/?q=" + Uri.EscapeDataString(SearchTb.Text)
            HttpStuff.DoAction()
        Else
            System.Windows.Forms.MessageBox.Show("Pas de connection internet ou site hors service pour le moment !", "Erreur", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Function InternetConnectAvailable() As Boolean
        Dim flags As NativeMethods.ConnectionState = 0

        ' Both checks must pass. OrElse skips the web request when the native check already
        ' reports no connection; the flags it fills are not read.
        If (NativeMethods.InternetGetConnectedState(flags, 0) = False OrElse WebRequestTest() = False) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' True only when the site answers with a success status. Only WebException is caught; anything
    ''' else is passed to the caller.
    ''' </summary>
    Private Function WebRequestTest() As Boolean

        Dim testUri As String = "http://www.iconfinder.com"

        Dim request As WebRequest = Nothing
        Dim response As WebResponse = Nothing

        Try
            request = WebRequest.Create(testUri)
            response = request.GetResponse()
        Catch ex As WebException

            ' An error status comes with a response of its own, which holds its connection too.
            If ex.Response IsNot Nothing Then ex.Response.Close()
            Return False

        End Try

        ' Closing the response frees the connection it holds.
        response.Close()

        Return True

    End Function


    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' TextBox7 holds the page as text; adding 1 converts it, so "0" becomes "1", and the query
        ' is rebuilt for that page.
        TextBox7.Text = TextBox7.Text + 1
        HttpStuff.SearchString = "/" + TextBox7.Text + "/?q=" + Uri.EscapeDataString(SearchTb.Text)
        HttpStuff.DoAction()
    End Sub

    Private Sub StatusStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)

    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    ''' <summary>
    ''' New search text moves back to page 0 and hides next-page until a new search is made with
    ''' SearchBtn.
    ''' </summary>
    Private Sub SearchTb_TextChanged(sender As Object, e As EventArgs) Handles SearchTb.TextChanged
        Button5.Visible = False
        SearchBtn.Visible = True
        TextBox7.Text = 0
    End Sub


    Private Sub pic44_dClick(sender As Object, e As EventArgs) Handles pic44.DoubleClick
        ' The counter gives each save a different default name: search "cat" with counter "3"
        ' suggests "cat3".
        TextBox8.Text = TextBox8.Text + 1
        'Enregistrement sous.
        'ON SAUVEGARDE LES ICONES SOUS DIFFERENTS FORMATS
        Dim sfd As New SaveFileDialog
        sfd.Title = "Sauvegarde du fichier"
        sfd.FileName = SearchTb.Text + TextBox8.Text
        sfd.Filter = "Fichier ico|*.ico|Fichier png|*.png|Fichier bmp|*.bmp|Fichier jpg|*.jpg|Fichier gif|*.gif"

        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim fileName As String = sfd.FileName
            Dim bmp As Bitmap = Me.pic44.Image
            Dim mic As New MultiIcon
            ' The icon in the MultiIcon takes pic44's Text as its name.
            Dim sicOut As SingleIcon = mic.Add(pic44.Text)
            ' The extension of the chosen name selects the format; .ico, or any other, writes an
            ' icon.
            Dim format As Imaging.ImageFormat = ImageFormatOf(fileName)
            If format IsNot Nothing Then
                bmp.Save(fileName, format)
            Else
                ' The icon's images are built from the bitmap for every format that
                ' IconOutputFormat.All selects.
                sicOut.CreateFrom(bmp, IconOutputFormat.All)
                sicOut.Save(fileName)
            End If

        End If
    End Sub

#End Region

#Region "Changement icones exe / menu1"
    ' ICI ON CHANGE LICONE DUN EXE AVEC UNE AUTRE ICONE
    Private Sub butico_Click(sender As Object, e As EventArgs) Handles butico.Click
        Dim loadFileDialog As New OpenFileDialog

        loadFileDialog.DefaultExt = "ico"
        ' The pattern *.ico* also lists files whose extension only begins with ico.
        loadFileDialog.Filter = "Fichier ico (*.ico*)|*.ico*"
        loadFileDialog.FilterIndex = 1
        loadFileDialog.FileName = ""

        ' The chosen path is kept in Textcheminicon for Button6, and a bitmap copy of the icon
        ' serves as the preview.
        If loadFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Textcheminicon.Text = loadFileDialog.FileName
            Dim ico As New Icon(loadFileDialog.FileName)
            Dim icobmp As New Bitmap(ico.ToBitmap)
            IconPicBox.Image = icobmp
        Else
            ' Operation was cancelled
            Return
        End If
    End Sub


    'ON RENSEIGNE LE CHEMIN DU FICHIER
    Private Sub butexe_Click(sender As Object, e As EventArgs) Handles butexe.Click
        Dim loadFileDialog As New OpenFileDialog
        loadFileDialog.DefaultExt = "exe"
        loadFileDialog.Filter = "Fichier exe (*.exe*)|*.exe*"
        loadFileDialog.FilterIndex = 1
        loadFileDialog.FileName = ""
        If loadFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            textcheminexe.Text = loadFileDialog.FileName
        Else
            ' Operation was cancelled
            Return
        End If
    End Sub

    'ON CHANGE L'ICONE ET ON MAJ
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Both the executable path and the icon path must be filled before the icon is written
        ' into the executable.
        If textcheminexe.Text = "" Then
            MsgBox("Tu dois renseigner le chemin d'un exe")
        Else
            If Textcheminicon.Text = "" Then
                MsgBox("Tu dois renseigner le chemin d'un icône")
            Else
                IconChanger.InjectIcon(textcheminexe.Text, Textcheminicon.Text)

                Dim msg As Long
                msg = MsgBox("Redémarrer explorer pour effectuer les modifications !", MsgBoxStyle.YesNo)
                ' MsgBox returns a MsgBoxResult, and Yes compares equal to vbYes.
                If msg = vbYes Then
                    Call Restart()
                Else
                End If
            End If
        End If
    End Sub


    ' POUR REINITIALISER MENU1
    Function Filedir(ByVal Chaine As String) As String
        ' Returns the folder part of a path, for example "C:\a\b.exe" gives "C:\a".
        Filedir = Path.GetDirectoryName(Chaine)
    End Function

#End Region

#Region "Changement d'icones Dossier"

    'ON RENSEIGNE LICONE DU REPERTOIRE 
    Private Sub Buttoni_Click(sender As Object, e As EventArgs) Handles Buttoni.Click
        Dim loadFileDialog As New OpenFileDialog

        loadFileDialog.DefaultExt = "ico"
        loadFileDialog.Filter = "Fichier ico (*.ico*)|*.ico*"
        loadFileDialog.FilterIndex = 1
        loadFileDialog.FileName = ""

        If loadFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' texti keeps the chosen icon path, which Button7_Click_1 checks with File.Exists
            ' before using it.
            texti.Text = loadFileDialog.FileName
            Dim ico As New Icon(loadFileDialog.FileName)
            Dim icobmp As New Bitmap(ico.ToBitmap)
            icopic2.Image = icobmp
        Else
            ' Operation was cancelled
            Return
        End If
    End Sub


    'ON RENSEIGNE LE CHEMIN DU REPERTOIRE
    Private Sub Buttonrep_Click(sender As Object, e As EventArgs) Handles Buttonrep.Click

        Dim dlg As New FolderBrowserDialog
        ' The dialog opens at the folder named in TextBox1.
        dlg.SelectedPath = TextBox1.Text
        dlg.Description = "Selectionne un repertoire:"
        Dim dlgrep As DialogResult = dlg.ShowDialog()
        If dlgrep = Windows.Forms.DialogResult.OK Then
            textrep.Text = dlg.SelectedPath
            ' Once a folder is chosen, the restore button Button8 becomes available.
            Button8.Visible = True
            PictureBox11.Visible = False
        Else
            ' Operation was cancelled
            Return
        End If
    End Sub

    'CHANGEMENT DICONE
    Private Sub Button7_Click_1(sender As Object, e As EventArgs) Handles Button7.Click

        ' S'il y a déjà un desktop.ini;
        ' With no folder chosen, the path would name the root of the current drive.
        If textrep.Text <> "" AndAlso My.Computer.FileSystem.FileExists(textrep.Text & "\desktop.ini") Then
            ' Attributes are reset to normal before the copy, and the copy overwrites any older
            ' backup. This backup is made even when the user answers No below.
            SetAttr(textrep.Text & "\desktop.ini", vbNormal)
            MyFileCopy(textrep.Text + "\desktop.ini", textrep.Text + "\desktop.txt", True)
        End If

        If MessageBox.Show("Es tu sur de vouloir continuer?", "Attention", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Try
                'ne laisse passer qu'un repertoire existant et un icone renseigné
                If textrep.Text.Length > 0 Then
                    If System.IO.File.Exists(texti.Text) Then

                        ' Runs only when a folder is named and the icon file exists. Any exception
                        ' from this block ends with the same generic failure message.
                        Dim folderIcon As New FolderIcons.FolderIcon(textrep.Text)
                        folderIcon.CreateFolderIcon(texti.Text, "DALVEZA Icon")

                        Dim msg As Long
                        msg = MsgBox("Icone changé ! Voulez vous redemarrer l'explorer pour afficher les modifications ?", MsgBoxStyle.YesNo)
                        If msg = vbYes Then
                            texti.Text = ""
                            Call Restart()
                        Else
                        End If
                    Else
                        MessageBox.Show("Renseigne un icone valide", "Pas de selection", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    MessageBox.Show("Renseigne un repertoire", "Aucun repertoire selectionné", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                MsgBox("L'opération a échoué...")
            End Try
        Else
        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click


        ' With a backup present, the current desktop.ini is replaced by desktop.txt renamed back.
        ' Without one, desktop.ini is only deleted, which leaves the folder with no settings file.
        If My.Computer.FileSystem.FileExists(textrep.Text & "\desktop.txt") Then

            SetAttr(textrep.Text & "\desktop.ini", vbNormal)

            Kill((textrep.Text & "\desktop.ini"))

            ' RenameFile takes only the new file name, not a full path.
            My.Computer.FileSystem.RenameFile(textrep.Text & "\desktop.txt", "desktop.ini")

            Dim msg As Long
            msg = MsgBox("Icone changé ! Voulez vous redemarrer l'explorer pour afficher les modifications ?", MsgBoxStyle.YesNo)
            If msg = vbYes Then
                texti.Text = ""
                Call Restart()
            Else
            End If

        ElseIf My.Computer.FileSystem.FileExists(textrep.Text & "\desktop.ini") Then

            SetAttr(textrep.Text & "\desktop.ini", vbNormal)
            Kill((textrep.Text & "\desktop.ini"))

            Dim msg As Long
            msg = MsgBox("Icone changé ! Voulez vous redemarrer l'explorer pour afficher les modifications ?", MsgBoxStyle.YesNo)
            If msg = vbYes Then
                texti.Text = ""
                Call Restart()
            Else
            End If
        Else
            MsgBox("Pas de restauration possible !")
        End If

    End Sub

#End Region

#Region "Copie de source vers la destination avec réécriture"
    'overwrite equal True si il faut ecraser la destination 
    ' boolean ERROR -> Si il y a un pblm On retourne la valeur False
    Public Function MyFileCopy(ByVal Source As String, ByVal Destination As String, Optional ByVal Overwrite As Boolean = True) As Boolean
        ' Either path longer than MAX_PATH returns False without calling CopyFileA.
        If Len(Destination) > MAX_PATH Or Len(Source) > MAX_PATH Then
            Return False
        End If
        'If the desination file is present and can Overwrite is setup we overwrite the desination file
        If Overwrite Then
            ' The third argument of CopyFileA is the fail-if-exists flag: 0 lets it overwrite and
            ' 1 makes it fail when the target exists. A non-zero return means the copy succeeded.
            Return CopyFileA(Source, Destination, 0) <> 0
        Else 'If the can't overwrite is setup
            Return CopyFileA(Source, Destination, 1) <> 0
        End If

    End Function

#End Region

#Region "Navigation moteur recherche iconfinder"

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        ' Going back from page 0 gives -1, which is clamped to 0 before the query is rebuilt.
        TextBox7.Text = TextBox7.Text - 1
        If TextBox7.Text < 0 Then
            TextBox7.Text = 0
        End If
        HttpStuff.SearchString = "/" + TextBox7.Text + "/?q=" + Uri.EscapeDataString(SearchTb.Text)
        HttpStuff.DoAction()
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        ' Same as Button5: the next page for the current search text.
        TextBox7.Text = TextBox7.Text + 1
        HttpStuff.SearchString = "/" + TextBox7.Text + "/?q=" + Uri.EscapeDataString(SearchTb.Text)
        HttpStuff.DoAction()
    End Sub
#End Region

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
    End Sub

    Private Sub TabPage5_Click(sender As Object, e As EventArgs) Handles TabPage5.Click
    End Sub

    Private Sub pic44_Click(sender As Object, e As EventArgs) Handles pic44.Click
    End Sub

    Private Sub Form1_close(sender As Object, e As EventArgs) Handles Me.FormClosing
        Try
            ' Any error is swallowed, so closing the form always goes on.
            Kill(Application.StartupPath & "\IconLib.dll")
        Catch
            'On ignore si il n'y a pas de dll
        End Try
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
    End Sub

End Class
