' Stand-in for the vendor's web service. It answers the addresses that the programs' settings name:
' the home page, the licence server (it refuses every key), the update check, the encoded settings file,
' the feedback and error-report receivers and the new-offer data, and media files for the downloader
' (/media/<name> from MediaFolder). What it receives is kept in Received and appended to received.txt
' in the working folder, so a run can show that it arrived.
Imports System.Drawing
Imports System.Threading

Public Class Server

    Private ReadOnly Listener As New HttpListener()
    Private ReadOnly DataFolder As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Server).Assembly.CodeBase).LocalPath), "data")

    ''' <summary>Path and query of each feedback, report and offer report received, oldest first.</summary>
    Public ReadOnly Received As New List(Of String)
    ''' <summary>Path and query of every request, oldest first.</summary>
    Public ReadOnly Requests As New List(Of String)
    ''' <summary>Newest version and download link per product, read from data\updates.txt.</summary>
    Public ReadOnly Updates As New Dictionary(Of String, String)
    ''' <summary>Folder whose files /media/&lt;name&gt; serves (data\media by default).</summary>
    Public MediaFolder As String = Path.Combine(DataFolder, "media")

    Public Sub New(prefix As String)
        Listener.Prefixes.Add(prefix)
        For Each line As String In File.ReadAllLines(Path.Combine(DataFolder, "updates.txt"))
            Dim parts() As String = line.Split(New Char() {" "c}, 2)
            If parts.Length = 2 Then Updates(parts(0)) = parts(1)
        Next
    End Sub

    Public Sub Start()
        Listener.Start()
        Dim worker As New Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    Public Sub [Stop]()
        Listener.Close()
    End Sub

    Private Sub Serve()
        Do While Listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = Listener.GetContext()
            Catch
                Exit Do
            End Try
            ' Each request on its own thread, so a slow media download does not hold up the others.
            ThreadPool.QueueUserWorkItem(AddressOf Respond, context)
        Loop
    End Sub

    Private Sub Respond(state As Object)
        Dim context As HttpListenerContext = state
        Try
            Dim body() As Byte = Answer(context.Request, context.Response)
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Catch ex As Exception
            ' 500, or only the connection closed when the answer was already under way (a client that
            ' stopped a media download, or read only its start).
            Try
                context.Response.StatusCode = 500
                context.Response.Close()
            Catch
                context.Response.Abort()
            End Try
        End Try
    End Sub

    Private Function Answer(request As HttpListenerRequest, response As HttpListenerResponse) As Byte()
        Dim address As String = request.Url.AbsolutePath.ToLowerInvariant()
        Dim query As String = Uri.UnescapeDataString(request.Url.Query.Replace("+", " "))
        SyncLock Requests
            Requests.Add(request.Url.PathAndQuery)
        End SyncLock
        Console.WriteLine(request.HttpMethod & " " & request.Url.PathAndQuery)
        Select Case address
            Case "/activate"
                Return Text("INVALID")
            Case "/update"
                Dim product As String = request.QueryString("product")
                Return Text(If(Updates.ContainsKey(product), Updates(product).Replace(" ", vbLf), "0.0.0.0" & vbLf))
            Case "/settings.txt"
                Return Text(Encode(File.ReadAllText(Path.Combine(DataFolder, "settings.txt"))))
            Case "/feedback", "/report", "/offers/report_id.php"
                Keep(address & " " & query)
                Return Text("OK")
            Case "/offers/idoffer_data.php"
                Return Text(File.ReadAllText(Path.Combine(DataFolder, "offers.txt")))
            Case "/offers/offer.png"
                response.ContentType = "image/png"
                Return OfferImage()
            Case Else
                If address.StartsWith("/media/") Then Return Media(Uri.UnescapeDataString(request.Url.AbsolutePath.Substring(7)), response)
                Return Text("OK")
        End Select
    End Function

    ' A file of MediaFolder, sent in 64 KB pieces at about 2 MB/s so that a download shows its progress
    ' and can be cancelled; 404 when there is no such file.
    Private Function Media(name As String, response As HttpListenerResponse) As Byte()
        Dim file As String = Path.Combine(MediaFolder, Path.GetFileName(name))
        If Not IO.File.Exists(file) Then
            response.StatusCode = 404
            Return Text("Not found")
        End If
        Dim data() As Byte = IO.File.ReadAllBytes(file)
        response.ContentType = Web.MimeMapping.GetMimeMapping(file)
        response.ContentLength64 = data.Length
        For offset As Integer = 0 To data.Length - 1 Step 65536
            response.OutputStream.Write(data, offset, Math.Min(65536, data.Length - offset))
            Thread.Sleep(30)
        Next
        Return New Byte() {}
    End Function

    Private Sub Keep(item As String)
        SyncLock Received
            Received.Add(item)
            File.AppendAllText("received.txt", item & Environment.NewLine)
        End SyncLock
    End Sub

    Private Shared Function Text(value As String) As Byte()
        Return Encoding.UTF8.GetBytes(value)
    End Function

    ' The programs read this file as a 20-character key followed by Base64 text whose bytes were XORed
    ' with the key's characters in turn (Activate.GetDecryptedString).
    Private Shared Function Encode(value As String) As String
        Dim key As String = Guid.NewGuid().ToString("N").Substring(0, 20)
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(value)
        For i As Integer = 0 To bytes.Length - 1
            bytes(i) = bytes(i) Xor CByte(AscW(key(i Mod key.Length)) And 255)
        Next
        Return key & Convert.ToBase64String(bytes)
    End Function

    Private Shared Function OfferImage() As Byte()
        Using picture As New Bitmap(480, 240), g As Graphics = Graphics.FromImage(picture), stream As New MemoryStream()
            g.Clear(Color.SteelBlue)
            g.DrawString("Offer", New Font(FontFamily.GenericSansSerif, 28), Brushes.White, 20, 90)
            picture.Save(stream, Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

End Class
