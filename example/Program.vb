''' <summary>
''' With "licenza" as the first argument, sends the second argument to the licence service on
''' localhost and blocks until the completion handler prints the answer; otherwise transmits the
''' file named by the second argument over the test contract, prints its identifier or error, then
''' prints the outcome.
''' </summary>
Module Program

    Sub Main(argomenti As String())
        ' Both branches read argomenti(1), so at least two arguments are needed.
        If argomenti(0) = "licenza" Then
            Dim completato As New Threading.ManualResetEvent(False)
            Dim servizio As New RegistrazioneIVAPeriodica2022.WebServiceServizioAttivazioni.ServizioAttivazioni With {.Url = "http://localhost:8730/ServizioAttivazioni"}
            AddHandler servizio.VerificaLicenzaCompleted,
                Sub(s, e)
                    Console.WriteLine(e.Result)
                    completato.Set()
                End Sub
            servizio.VerificaLicenzaAsync(argomenti(1))
            ' Blocks until the handler has printed, so Main does not return before the
            ' asynchronous call completes.
            completato.WaitOne()
        Else
            Dim canale = New System.ServiceModel.ChannelFactory(Of sdiIVALITest.SdITrasmissioneFile)("*").CreateChannel()
            Dim finestra As New clsFileXmlIva2022.frmImportZIP()
            finestra.Show()
            ' Lets the form paint once, because the synchronous call below holds the thread with
            ' no message loop running.
            System.Windows.Forms.Application.DoEvents()
            Dim risposta = canale.Trasmetti(New TrasmettiRequest With {.NomeFile = IO.Path.GetFileName(argomenti(1)), .File = IO.File.ReadAllBytes(argomenti(1))})
            finestra.Close()
            Console.WriteLine(If(risposta.IdentificativoSdI, risposta.Errore))
            ' Sends an empty string when transmission gave no identifier.
            Console.WriteLine(canale.Esito(New EsitoRequest With {.IdentificativoSdI = If(risposta.IdentificativoSdI, "")}).Esito)
        End If
    End Sub

End Module
