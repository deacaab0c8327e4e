' Stand-in for the maker's servers, on localhost: the receiver of the error reports at /errori.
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
                        Case Else
                            contesto.Response.StatusCode = 404
                    End Select
                    Dim dati = System.Text.Encoding.UTF8.GetBytes(risposta)
                    contesto.Response.OutputStream.Write(dati, 0, dati.Length)
                    contesto.Response.Close()
                Loop
            End Sub) With {.IsBackground = True}
        servizio.Start()
    End Sub

    Sub Main()
        Avvia()
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub

End Module
