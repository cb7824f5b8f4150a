' Stand-in for the WooCommerceNET client (not served by NuGet): GET {url}orders with Basic
' authorisation, the JSON answer read into the members that Uzsakymai and Fakturos read.
Imports System.Globalization
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports Newtonsoft.Json

Namespace WooCommerceNET

    ''' <summary>
    ''' GetRestful sends one GET through a new HttpClient, and WCItem reads the body with Json.NET
    ''' at invariant culture; unlike the library, WCObject here offers only the orders endpoint.
    ''' </summary>
    Public Class RestAPI

        Private ReadOnly url, raktas, slaptazodis As String
        Private ReadOnly autorizacijaAntraste As Boolean

        Public Sub New(url As String, key As String, secret As String, authorizedHeader As Boolean)
            Me.url = url
            raktas = key
            slaptazodis = secret
            autorizacijaAntraste = authorizedHeader
        End Sub

        ''' <summary>Raises an error when the request fails or the server refuses it.</summary>
        Public Async Function GetRestful(endpoint As String, parameters As Dictionary(Of String, String)) As Task(Of String)
            Dim uzklausa As String = url & endpoint
            If parameters IsNot Nothing AndAlso parameters.Count > 0 Then
                uzklausa &= "?" & String.Join("&", parameters.Select(Function(p) Uri.EscapeDataString(p.Key) & "=" & Uri.EscapeDataString(p.Value)))
            End If
            Using klientas As New HttpClient()
                ' When authorizedHeader is False this stub sends no credentials at all, whereas
                ' the library then puts the key and secret in the query string over HTTPS or signs
                ' the request with OAuth 1.0a over HTTP.
                If autorizacijaAntraste Then
                    klientas.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Basic",
                        Convert.ToBase64String(Encoding.UTF8.GetBytes(raktas & ":" & slaptazodis)))
                End If
                Using atsakymas = Await klientas.GetAsync(uzklausa)
                    Dim turinys As String = Await atsakymas.Content.ReadAsStringAsync()
                    If Not atsakymas.IsSuccessStatusCode Then
                        Throw New HttpRequestException(CInt(atsakymas.StatusCode) & " " & atsakymas.ReasonPhrase & ": " & turinys)
                    End If
                    Return turinys
                End Using
            End Using
        End Function

        Public Function DeserializeJSon(Of T)(json As String) As T
            Return JsonConvert.DeserializeObject(Of T)(json, New JsonSerializerSettings With {.Culture = CultureInfo.InvariantCulture})
        End Function

    End Class

End Namespace

Namespace WooCommerceNET.WooCommerce.v2

    Public Class OrderLineItem
        Public Property product_id As Long
        Public Property name As String
        Public Property quantity As Decimal
        Public Property price As Decimal
        Public Property total As Decimal
    End Class

End Namespace

Namespace WooCommerceNET.WooCommerce.v3

    Public Class WCObject
        Public ReadOnly Property Order As WCItem(Of Order)
        Public Sub New(rest As RestAPI)
            Order = New WCItem(Of Order)(rest, "orders")
        End Sub
    End Class

    Public Class WCItem(Of T)
        Private ReadOnly rest As RestAPI
        Private ReadOnly endpoint As String

        Public Sub New(rest As RestAPI, endpoint As String)
            Me.rest = rest
            Me.endpoint = endpoint
        End Sub

        Public Async Function GetAll(Optional parameters As Dictionary(Of String, String) = Nothing) As Task(Of List(Of T))
            Return rest.DeserializeJSon(Of List(Of T))(Await rest.GetRestful(endpoint, parameters))
        End Function
    End Class

    Public Class Order
        Public Property id As Long
        Public Property status As String
        Public Property date_created As DateTime
        Public Property total As Decimal
        Public Property shipping_total As Decimal
        Public Property billing As OrderBilling
        Public Property line_items As List(Of v2.OrderLineItem)
        Public Property shipping_lines As List(Of OrderShippingLine)
    End Class

    Public Class OrderBilling
        Public Property first_name As String
        Public Property last_name As String
        Public Property company As String
        Public Property address_1 As String
        Public Property address_2 As String
        Public Property city As String
        Public Property state As String
        Public Property postcode As String
        Public Property country As String
        Public Property email As String
        Public Property phone As String
    End Class

    Public Class OrderShippingLine
        Public Property method_title As String
    End Class

End Namespace
