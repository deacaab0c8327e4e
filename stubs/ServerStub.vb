' Stand-in for the maker's servers, on localhost: the receiver of the error reports at /errori and the licence server at /ServizioAttivazioni.
Public Module ServerStub

    Public Sub Avvia()
        Dim ascoltatore As New System.Net.HttpListener()
        ascoltatore.Prefixes.Add("http://localhost:8730/")
        ascoltatore.Start()
        Dim servizio As New System.Threading.Thread(
            Sub()
                Do
                    Dim contesto = ascoltatore.GetContext()
                    Dim richiesta = New System.IO.StreamReader(contesto.Request.InputStream).ReadToEnd()
                    Dim risposta = ""
                    Select Case contesto.Request.Url.AbsolutePath
                        Case "/errori"
                            Console.WriteLine(richiesta)
                        Case "/ServizioAttivazioni"
                            ' Stand-in for the licence server: it always refuses.
                            contesto.Response.ContentType = "text/xml; charset=utf-8"
                            risposta = "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><VerificaLicenzaResponse xmlns=""http://tempuri.org/""><VerificaLicenzaResult>false</VerificaLicenzaResult></VerificaLicenzaResponse></soap:Body></soap:Envelope>"
                        Case Else
                            contesto.Response.StatusCode = 404
                    End Select
                    Dim dati = System.Text.Encoding.UTF8.GetBytes(risposta)
                    contesto.Response.OutputStream.Write(dati, 0, dati.Length)
                    contesto.Response.Close()
                Loop
            End Sub) With {.IsBackground = True}
        servizio.Start()
        ServizioSdI.Avvia()
    End Sub

    Sub Main()
        Avvia()
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub

End Module
