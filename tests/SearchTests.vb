Imports System.Net
Imports System.Net.Sockets
Imports LorroRex.HttpUtility

''' <summary>
''' The icon-search stand-in, started on a free port with a catalogue of 50 "cat" icons of 128
''' pixels (the last of 256), one "dog" icon of 64 and one "c++" of 128; http_proxy points the
''' program at it.
''' </summary>
Public Class IconSiteFixture
    Implements IDisposable

    ''' <summary>
    ''' Killed in Dispose once all tests of the class have run.
    ''' </summary>
    Public ReadOnly Site As Process

    Public Sub New()
        Dim catalogue As String = NewFolder()
        For i As Integer = 1 To 52
            ' For i = 51 the size is 64, for i = 50 it is 256, and otherwise it is 128.
            Dim size As Integer = If(i = 51, 64, If(i = 50, 256, 128))
            Using icon As New Bitmap(size, size)
                icon.Save(Path.Combine(catalogue, If(i = 52, "c++.png", If(i = 51, "dog.png", $"cat-{i:00}.png"))), Imaging.ImageFormat.Png)
            End Using
        Next
        Dim port As Integer = FreePort()
        Site = Process.Start(New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IconSite.exe"), $"{port} ""{catalogue}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the site writes its first line, which the fixture takes as the sign that
        ' the site is ready.
        Site.StandardOutput.ReadLine()
        ' Set only after the site has answered. Dispose does not clear it, so it stays set for the
        ' rest of the process.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port & "/")
    End Sub

    Public Shared Function FreePort() As Integer
        ' Port 0 lets the system pick a free port. The listener is stopped at once so the site can
        ' bind that port.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = DirectCast(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Site.Kill()
    End Sub

End Class

Public Class SearchTests
    Implements IClassFixture(Of IconSiteFixture)

    ''' <summary>
    ''' The fixture is taken only so the site starts before the first test; nothing from it is
    ''' needed here.
    ''' </summary>
    Public Sub New(site As IconSiteFixture)
    End Sub

    <Fact>
    Public Sub Search_FillsTheGridAndPagesOnAndBack()
        Using form As Form1 = ShowForm1()
            ' A term with characters that have a meaning in a query.
            form.SearchTb.Text = "c++"
            Click(form.SearchBtn)
            ' The search runs off the test thread, so WaitFor pumps messages until the first image
            ' has arrived.
            WaitFor(Function() form.pic1.Image IsNot Nothing)
            ' Each + must arrive as %2B, or the site would read it as a space.
            Assert.EndsWith("/icons/c%2B%2B.png", form.pic1.ImageLocation)
            form.SearchTb.Text = "cat"
            Click(form.SearchBtn)
            WaitFor(Function() form.pic42.Image IsNot Nothing)
            ' With 50 cats the first page fills pic1 to pic42, so a page holds 42 icons.
            Assert.EndsWith("/icons/cat-01.png", form.pic1.ImageLocation)
            Click(form.Button5)
            ' Page two starts at cat-43 and holds the remaining eight, cat-43 to cat-50, in pic1
            ' to pic8, leaving pic9 empty.
            WaitFor(Function() form.pic1.ImageLocation.EndsWith("/icons/cat-43.png") AndAlso form.pic8.Image IsNot Nothing AndAlso form.pic9.Image Is Nothing)
            ' Label9 goes back one page. A second click on the first page leaves the page number
            ' in TextBox7 at 0.
            Click(form.Label9)
            WaitFor(Function() form.pic1.ImageLocation.EndsWith("/icons/cat-01.png") AndAlso form.pic42.Image IsNot Nothing)
            Click(form.Label9)
            Assert.Equal("0", form.TextBox7.Text)
            ' That search ends before the site does, or it would report the site down later.
            WaitFor(Function() Not DirectCast(Field(Field(form, "_HttpStuff"), "SearchThread"), Threading.Thread).IsAlive)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Search_WithoutMatchOrConnection_SaysSo()
        Using form As Form1 = ShowForm1(), dialogs As New Dialogs(DialogResult.OK, DialogResult.OK, DialogResult.OK)
            form.SearchTb.Text = "dog"
            Click(form.SearchBtn)
            ' The only dog icon is 64 pixels, and the form answers it with one unavailable
            ' message.
            WaitFor(Function() dialogs.Messages.Count = 1)
            Assert.Equal("Icone indisponible", dialogs.Messages(0))
            ' The default proxy is kept so the Finally block can restore it for the tests that
            ' follow.
            Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
            Try
                ' As if the site were down: nothing listens at the proxy's address.
                WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & IconSiteFixture.FreePort())
                Click(form.SearchBtn)
                ' The next page asks the site without that check.
                Click(form.Button5)
                ' Three messages in all: the unavailable one, then one for each of the two failed
                ' requests.
                WaitFor(Function() dialogs.Messages.Count = 3)
            Finally
                WebRequest.DefaultWebProxy = proxy
            End Try
            Assert.Equal("Pas de connection internet ou site hors service pour le moment !", dialogs.Messages(1))
            Assert.Equal(dialogs.Messages(1), dialogs.Messages(2))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ParseBetween_TakesTheTextBetweenTheMarks()
        Dim http As New HttpwebrequestsMain()
        ' If the end mark is missing, the result is everything after the start mark. If the start
        ' mark is missing or the text is empty, the result is an empty string.
        Assert.Equal("a.png", http.ParseBetween("x src='a.png' y", "src='", "'", 5))
        Assert.Equal("a.png y", http.ParseBetween("x src='a.png y", "src='", "'", 5))
        Assert.Equal("", http.ParseBetween("x href='a.png' y", "src='", "'", 5))
        Assert.Equal("", http.ParseBetween("", "src='", "'", 5))
    End Sub

End Class
