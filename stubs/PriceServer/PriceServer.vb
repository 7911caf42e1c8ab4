' Stand-in for the price API (GET /api/prices/AUD/), which can't be reached here. Usage:
' PriceServer.exe <port> <prices file>. It listens on 127.0.0.1 and answers with a JSON array of
' {"buy": code, "spotRate": price in AUD}, built from the prices file (one CODE=price a line),
' which it reads again on every request.
Module PriceServer
    Sub Main(args As String())
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/api/prices/AUD/")
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim prices As New List(Of Dictionary(Of String, Object))
            For Each line In IO.File.ReadAllLines(args(1))
                Dim parts = line.Split("="c)
                If parts.Length = 2 Then
                    prices.Add(New Dictionary(Of String, Object) From {
                        {"buy", parts(0).Trim()},
                        {"spotRate", Decimal.Parse(parts(1), Globalization.CultureInfo.InvariantCulture)}})
                End If
            Next
            Dim body = Text.Encoding.UTF8.GetBytes(New Web.Script.Serialization.JavaScriptSerializer().Serialize(prices))
            context.Response.ContentType = "application/json"
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
