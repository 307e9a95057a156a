' Stand-in for the grass data server (http://grass-data.example): answers GET /static/data.csv with
' its latest data file, starting from data.csv beside it, and keeps what GET /uploads/grass/<contents>
' sends (URL escapes, kept in the raw URL, and "NEWLINE" decoded) as the latest. It listens on
' http://*:PORT/ (PORT is its argument); the program reaches it with http_proxy=http://127.0.0.1:PORT.
Module Server
    Sub Main(args As String())
        Dim latest = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.csv"))
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim path = New Uri(context.Request.Url, context.Request.RawUrl).AbsolutePath
            If path = "/static/data.csv" Then
                Dim body = Text.Encoding.UTF8.GetBytes(latest)
                context.Response.OutputStream.Write(body, 0, body.Length)
            ElseIf path.StartsWith("/uploads/grass/") Then
                latest = Uri.UnescapeDataString(path.Substring("/uploads/grass/".Length)).Replace("NEWLINE", vbLf)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub
End Module
