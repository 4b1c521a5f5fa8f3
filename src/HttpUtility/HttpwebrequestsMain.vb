' Runs an icon search on a background thread, pulls PNG image links out of the returned HTML and
' reports progress through the Notify event, whose first parameter is a status string. Callers set
' SearchString and then call DoAction. The event is raised on the worker thread, so UI handlers
' must marshal it themselves. A successful search raises "Searching", "Finished Searching" and
' then "New Links" with the list. A network failure raises only "Searching" and "Finished
' Searching".
Namespace HttpUtility
Public Class HttpwebrequestsMain

    Public Event Notify(ByVal NotifyEvent As HttpwebrequestsMain, ByVal Parameters() As Object)

    Private SearchThread As System.Threading.Thread = Nothing
    Private _SearchString As String

    Public Property SearchString() As String
        Get
            Return _SearchString
        End Get
        Set(ByVal value As String)
            _SearchString = value
        End Set
    End Property

    Public Sub DoAction()

        ' Each call starts a new thread and replaces the stored reference. An earlier search is
        ' not waited for, so two can run at once.
        SearchThread = New System.Threading.Thread(AddressOf SearchResultsRequest)
        SearchThread.Start()

    End Sub

    Private Sub SearchResultsRequest()

        Dim Html As String
        Dim WebReq As Net.HttpWebRequest
        Dim WebResp As Net.HttpWebResponse
        Dim Stream As IO.Stream
        Dim SR As IO.StreamReader

        ' Searching
        RaiseEvent Notify(Me, New Object() {"Searching"})

        ' Recherche Icones dans www.iconfinder.com
        WebReq = Net.HttpWebRequest.Create("http://www.iconfinder.com/search" & Me.SearchString & "&min=128&max=256&updatesize=1")
        Try
            WebResp = WebReq.GetResponse()
            Stream = WebResp.GetResponseStream
            SR = New IO.StreamReader(Stream)

            Html = SR.ReadToEnd
            ' Closing the response also closes its stream.
            WebResp.Close()
        Catch ex As Net.WebException
            ' Network down or an error status: this thread ends here, not the program.
            If ex.Response IsNot Nothing Then ex.Response.Close()
            MsgBox("Pas de connection internet ou site hors service pour le moment !", MsgBoxStyle.Critical, "Erreur")
            RaiseEvent Notify(Me, New Object() {"Finished Searching"})
            Return
        End Try

        ' ParseLinks has already raised "Finished Searching" before this "New Links" event goes
        ' out.
        RaiseEvent Notify(Me, New Object() {"New Links", ParseLinks(Html)})

    End Sub

    Private Function ParseLinks(ByVal Source As String) As List(Of String)

        Dim Tempsplit() As String
        Dim Tempstr As String
        Dim tempLink As String
        Dim List As New List(Of String)

        If Not IsNothing(Source) Then
            'Verifier toutes les occurences
            Tempsplit = Split(Source, "<div class='downloadlinks'>")

            For i As Integer = 0 To Tempsplit.Length - 1

                Tempstr = Tempsplit(i)
                If Tempstr.Contains("did not match any icons") = True Then
                    MsgBox("Icone indisponible")

                End If
                'Ici on filtre celui qui nest pas en .png
                If Tempstr.Contains("Download this icon in PNG format for use in Linux, Mac or Photoshop.") Then

                    ' The link is the text from the first src=' up to the next quote in that
                    ' result.
                    tempLink = ParseBetween(Tempstr, "src='", "'", "src='".Length)
                    List.Add(tempLink)

                End If

            Next

        Else
            Return Nothing
        End If

        RaiseEvent Notify(Me, New Object() {"Finished Searching"})

        Return List

    End Function

    ''' <summary>
    ''' Offset is counted from the start of Before, so callers pass Before.Length. For "x
    ''' src='p.png' y" with Before "src='", After "'" and Offset 5, the text from index 7 is "p.png'
    ''' y", which is cut to "p.png". If After is empty or missing, everything after Before is
    ''' returned; if Before is missing, the result is empty.
    ''' </summary>
    Public Function ParseBetween(ByVal Source As String, ByVal Before As String, ByVal After As String, ByVal Offset As Integer) As String

        If String.IsNullOrEmpty(Source) Then
            Return String.Empty
        ElseIf Source.Contains(Before) Then
            Dim temp As String = Source.Substring(Source.IndexOf(Before) + Offset)
            If temp.Contains(After) Then
                If Not String.IsNullOrEmpty(After) Then
                    temp = temp.Substring(0, temp.IndexOf(After))
                End If
            End If
            Return temp
        End If

        Return String.Empty

    End Function

End Class
End Namespace
