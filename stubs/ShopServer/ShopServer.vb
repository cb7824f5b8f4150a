' Stand-in for a WooCommerce shop's REST server (not to be had here): answers
' GET /wp-json/wc/v3/orders from a JSON file of orders, newest first, at most per_page of them,
' and 401 to wrong credentials. Usage: ShopServer <address> <port> <key> <secret> [orders.json]
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json.Linq

''' <summary>
''' Answers one request at a time until the process ends; unlike WooCommerce, it ignores every query
''' parameter but per_page and sets no ceiling of 100 on it.
''' </summary>
Module ShopServer

    Sub Main(args As String())
        Dim raktas As String = args(2), slaptazodis As String = args(3)
        Dim failas As String = If(args.Length > 4, args(4), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "orders.json"))
        Dim klausytojas As New HttpListener()
        klausytojas.Prefixes.Add("http://" & args(0) & ":" & args(1) & "/")
        klausytojas.Start()
        Console.WriteLine("listening on " & args(0) & ":" & args(1))
        Dim tinkamas As String = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(raktas & ":" & slaptazodis))
        While True
            Dim kontekstas As HttpListenerContext = klausytojas.GetContext()
            Dim atsakymas As HttpListenerResponse = kontekstas.Response
            Dim tekstas As String
            If kontekstas.Request.Url.AbsolutePath.TrimEnd("/"c) <> "/wp-json/wc/v3/orders" Then
                atsakymas.StatusCode = 404
                tekstas = "{""code"":""rest_no_route""}"
            ElseIf kontekstas.Request.Headers("Authorization") <> tinkamas Then
                atsakymas.StatusCode = 401
                tekstas = "{""code"":""woocommerce_rest_cannot_view""}"
            Else
                Dim kiek As Integer = 10
                Integer.TryParse(kontekstas.Request.QueryString("per_page"), kiek)
                Dim uzsakymai = JArray.Parse(File.ReadAllText(failas)).OrderByDescending(Function(u) CDate(u("date_created"))).Take(kiek)
                tekstas = New JArray(uzsakymai).ToString()
            End If
            Dim baitai As Byte() = Encoding.UTF8.GetBytes(tekstas)
            atsakymas.ContentType = "application/json; charset=utf-8"
            atsakymas.OutputStream.Write(baitai, 0, baitai.Length)
            atsakymas.Close()
        End While
    End Sub

End Module
