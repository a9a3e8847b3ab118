''' <summary>
''' Stand-in for the Armory and the item database on this machine: one small HTTP server on
''' 127.0.0.1 that answers the program's requests from the files under armory/ and items/ beside
''' it. It is not the real service; run it as "mono Stub.exe [port]".
''' </summary>
Public Module StubServer

    Private folder As String = Path.GetDirectoryName(GetType(StubServer).Assembly.Location)

    Public Function Start(ByVal port As Integer) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim worker As New Threading.Thread(Sub() serve(listener))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub serve(ByVal listener As HttpListener)
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch
                Exit While
            End Try
            Dim answer() As Byte = Text.Encoding.UTF8.GetBytes(answerFor(context.Request.Url.AbsolutePath, context.Request.QueryString))
            context.Response.ContentType = "text/xml"
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        End While
    End Sub

    ''' <summary>
    ''' "/?item=ID&amp;xml" reads items/ID.xml; "/character-sheet.xml?r=REALM&amp;cn=NAME" and
    ''' character-talents.xml read armory/realm/name/ of the same page name.
    ''' </summary>
    Private Function answerFor(ByVal page As String, ByVal query As Specialized.NameValueCollection) As String
        If page = "/" Then
            If IsNumeric(query("item")) AndAlso File.Exists(Path.Combine(folder, "items", query("item") & ".xml")) Then
                Return File.ReadAllText(Path.Combine(folder, "items", query("item") & ".xml"))
            End If
            Return "<wowhead><error>Item not found!</error></wowhead>"
        End If
        Dim realm As String = LCase(query("r") & "")
        Dim name As String = LCase(query("cn") & "")
        Dim sheet As String = Path.Combine(Path.Combine(folder, "armory", realm, name), page.TrimStart("/"c))
        If realm <> "" And name <> "" And Not realm.Contains(".") And Not name.Contains(".") And File.Exists(sheet) Then
            Return File.ReadAllText(sheet)
        End If
        Return "<?xml version=""1.0"" encoding=""UTF-8""?><page globalSearch=""1"" lang=""en_us""><characterInfo errCode=""noCharacter""/></page>"
    End Function

    Sub Main(ByVal args() As String)
        Dim port As Integer = 8080
        If args.Length > 0 Then port = CInt(args(0))
        Start(port)
        Console.WriteLine("Stand-in Armory and item database at http://127.0.0.1:" & port & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
