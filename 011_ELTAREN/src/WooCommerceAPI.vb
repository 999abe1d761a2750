' Synchronises a list of stock and price rows with a WooCommerce store over its REST API. The
' constructor prepares one HttpClient with the store URL and a Basic authorization header, and
' every request goes through that client. SyncProductsBatch works through the input in chunks of
' 100. For each chunk it looks up all the SKUs in one GET, sorts the items into update or create
' entries, and sends them in one POST to products/batch. It returns a dictionary from SKU to "OK"
' or an error text, so a failing chunk does not stop the later ones.
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Threading.Tasks
Imports DRATATO
Public Class WooCommerceAPI

    Private ReadOnly baseUrl As String = G_Postavke_LOCAL.WOOCOMERCE_URL
    Private ReadOnly consumerKey As String = G_Postavke_LOCAL.WOOCOMERCE_KEY
    Private ReadOnly consumerSecret As String = G_Postavke_LOCAL.WOOCOMERCE_SECRET

    Private ReadOnly client As HttpClient

    Public Sub New()
        ' This sets TLS 1.2 through ServicePointManager, which affects the whole process and not
        ' just this client.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        Me.client = New HttpClient()
        Me.client.BaseAddress = New Uri(baseUrl)
        ' The key and secret are joined as "key:secret" and Base64-encoded, the form HTTP Basic
        ' authentication expects, and the header is sent on every request.
        Dim byteArray As Byte() = System.Text.Encoding.ASCII.GetBytes(String.Format("{0}:{1}", consumerKey, consumerSecret))
        Me.client.DefaultRequestHeaders.Authorization = New System.Net.Http.Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(byteArray))
    End Sub

#Region "Syncronizacije"

    ''' <summary>
    ''' One input row. The sale fields are nullable, so a missing sale becomes null in the payload,
    ''' and Name is only used when a product is created.
    ''' </summary>
    Public Class SyncItem
        Public Property SKU As String
        Public Property Stock As Integer
        Public Property Price As Decimal
        Public Property SalePrice As Decimal?
        Public Property SaleFrom As DateTime?
        Public Property SaleTo As DateTime?
        Public Property Name As String
    End Class


    ''' <summary>
    ''' The result has one entry per distinct SKU, so an input with the same SKU twice keeps only
    ''' the later write. An empty list returns an empty dictionary.
    ''' </summary>
    Public Async Function SyncProductsBatch(items As List(Of SyncItem)) As Task(Of Dictionary(Of String, String))
        Dim result As New Dictionary(Of String, String)
        Dim batchSize As Integer = 100

        ' With 250 items, start takes the values 0, 100 and 200, which gives chunks of 100, 100
        ' and 50.
        For start As Integer = 0 To items.Count - 1 Step batchSize

            Dim currentBatch = items.Skip(start).Take(batchSize).ToList()

            Dim toUpdate As New List(Of Object)()
            Dim toCreate As New List(Of Object)()

            ' -------- FAZA 2: BATCH PROVJERA --------

            Dim skus As String = String.Join(",", currentBatch.Select(Function(x) Uri.EscapeDataString(x.SKU)))

            Dim existingProducts As List(Of JObject) = New List(Of JObject)
            Try

                ' per_page equals the chunk size so that one page can hold a match for each SKU.
                ' Each SKU was escaped on its own before joining, so the commas between them stay
                ' separators.
                Dim response = Await Me.client.GetAsync($"products?sku={skus}&per_page={batchSize}")
                response.EnsureSuccessStatusCode()
                Dim json = Await response.Content.ReadAsStringAsync()

                ' kastujemo u Jobject 
                Dim jArr As JArray = JsonConvert.DeserializeObject(Of JArray)(json)
                existingProducts = jArr.Select(Function(j) DirectCast(j, JObject)).ToList()
            Catch ex As Exception
                ' Ako dođe do greške, markiraj sve artikale kao greške i nastavi sa sljedećim batchom
                For Each item In currentBatch
                    result(item.SKU) = "ERROR GET: " & ex.Message
                Next
                Continue For
            End Try

            ' The dictionary is keyed by the sku the store returns. ToDictionary throws if two
            ' returned products share a sku, and because this line is outside any Try, that
            ' exception leaves the method.
            Dim existingDict = existingProducts.ToDictionary(Function(p) p("sku").Value(Of String)(), Function(p) p)

            ' -------- FAZA 3: PRIPREMA BATCHA ZA CREATE I UPDATE --------


            For Each item In currentBatch
                Dim existing As JObject = Nothing

                ' A SKU not found in the store is created only when the setting allows it;
                ' otherwise it is left out of the payload and reported as an error.
                existingDict.TryGetValue(item.SKU, existing)
                If existing IsNot Nothing Then
                    ' --- Update ---
                    Dim id As Integer = existing("id").Value(Of Integer)()

                    'radimo jedan veliki Update payload, i tu mjenjamo i regular i sale cijenu.
                    'Vic info https://woocommerce.github.io/woocommerce-rest-api-docs/v3.html#batch-update-product


                    Dim regularPrice As String = item.Price.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture)
                    ' A sale price is sent only when it is below the regular price. With Price 10
                    ' and SalePrice 8 it gives "8.00", while SalePrice 12 or no value gives
                    ' Nothing, which is serialized as null. InvariantCulture keeps a dot as the
                    ' decimal separator.
                    Dim salePrice As String = If(item.SalePrice.HasValue AndAlso item.SalePrice.Value < item.Price, item.SalePrice.Value.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), Nothing)

                    ' The anonymous object's property names become the JSON keys of the update
                    ' entry. manage_stock is True so that stock_quantity takes effect.
                    toUpdate.Add(New With {
                        .id = id,
                        .regular_price = regularPrice,
                        .sale_price = salePrice,
                        .date_on_sale_from = If(item.SaleFrom.HasValue, item.SaleFrom.Value.ToString("yyyy-MM-ddTHH:mm:ss"), Nothing),
                        .date_on_sale_to = If(item.SaleTo.HasValue, item.SaleTo.Value.ToString("yyyy-MM-ddTHH:mm:ss"), Nothing),
                        .stock_quantity = item.Stock,
                        .manage_stock = True
                    })

                Else
                    'Create 
                    If G_Postavke_DB.WOOCOMERCE_CREATE_NEW = True Then
                        Dim regularPrice As String = item.Price.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture)
                        Dim salePrice As String = If(item.SalePrice.HasValue AndAlso item.SalePrice.Value < item.Price, item.SalePrice.Value.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture), Nothing)

                        ' Create entries also carry name, sku and type "simple", and their prices
                        ' follow the same rule as updates.
                        toCreate.Add(New With {
                            .name = item.Name,
                            .sku = item.SKU,
                            .regular_price = regularPrice,
                            .sale_price = salePrice,
                            .date_on_sale_from = If(item.SaleFrom.HasValue, item.SaleFrom.Value.ToString("yyyy-MM-ddTHH:mm:ss"), Nothing),
                            .date_on_sale_to = If(item.SaleTo.HasValue, item.SaleTo.Value.ToString("yyyy-MM-ddTHH:mm:ss"), Nothing),
                            .stock_quantity = item.Stock,
                            .manage_stock = True,
                            .type = "simple"
                        })
                    Else
                        ' This error stays in the result unless the batch POST returns a failure
                        ' status, which overwrites it with the batch error.
                        result(item.SKU) = "ERROR: SKU ne postoji u trgovini"
                    End If
                End If
            Next

            ' -------- FAZA 4: BATCH CREATE / UPDATE --------
            Try
                ' The payload is posted even when both lists are empty, for example when every SKU
                ' was missing and creation is off.
                Dim batchPayload = New With {.update = toUpdate, .create = toCreate}
                Dim jsonBatch = JsonConvert.SerializeObject(batchPayload)
                Dim content As New StringContent(jsonBatch, System.Text.Encoding.UTF8, "application/json")

                ' Only the HTTP status decides the result, and every item sent in the batch gets the
                ' same status.
                Dim responseBatch = Await Me.client.PostAsync("products/batch", content)
                Dim responseBatchJson = Await responseBatch.Content.ReadAsStringAsync()

                If responseBatch.IsSuccessStatusCode Then


                    For Each item In currentBatch
                        ' For items left out because creation is off, the condition is false, so
                        ' they keep their earlier error.
                        If existingDict.ContainsKey(item.SKU) OrElse G_Postavke_DB.WOOCOMERCE_CREATE_NEW Then result(item.SKU) = "OK"
                    Next

                Else
                    For Each item In currentBatch
                        result(item.SKU) = "ERROR: " & responseBatchJson
                    Next

                    Continue For
                End If


            Catch ex As Exception
                ' An exception from serializing or posting marks every item in the chunk,
                ' including those that already held an error.
                For Each item In currentBatch
                    result(item.SKU) = "ERROR: " & ex.Message
                Next
            End Try
        Next

        Return result


    End Function


    ''' <summary>
    ''' Returns the first matching product as a deserialized object, or Nothing on a non-success
    ''' status or no match. Unlike the batch lookup, the sku is not escaped here.
    ''' </summary>
    Private Async Function GetProductBySKU(sku As String) As Task(Of Object)
        Dim response = Await Me.client.GetAsync($"products?sku={sku}")
        If response.IsSuccessStatusCode Then
            Dim content = Await response.Content.ReadAsStringAsync()
            Dim products = JsonConvert.DeserializeObject(Of List(Of Object))(content)
            If products.Count > 0 Then Return products(0)
        End If
        Return Nothing
    End Function

#End Region

End Class
