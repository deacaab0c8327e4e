' Stand-in for the tax agency's file transmission service, production and test.
Public Class ServizioSdI
    Implements sdiIVALI.SdITrasmissioneFile, sdiIVALITest.SdITrasmissioneFile

    Private Shared ReadOnly FileRicevuti As New System.Collections.Concurrent.ConcurrentDictionary(Of String, Byte())
    Private Shared Host As ServiceHost

    Public Shared Sub Avvia()
        Host = New ServiceHost(GetType(ServizioSdI), New Uri("http://localhost:8731/"))
        ' Mono routes a request to the first address that prefixes its path: the longer one goes first.
        Host.AddServiceEndpoint(GetType(sdiIVALITest.SdITrasmissioneFile), New BasicHttpBinding(), "SdITrasmissioneFileTest")
        Host.AddServiceEndpoint(GetType(sdiIVALI.SdITrasmissioneFile), New BasicHttpBinding(), "SdITrasmissioneFile")
        Host.Open()
    End Sub

    Public Function Trasmetti(request As TrasmettiRequest) As TrasmettiResponse Implements sdiIVALI.SdITrasmissioneFile.Trasmetti, sdiIVALITest.SdITrasmissioneFile.Trasmetti
        If request.File Is Nothing OrElse request.File.Length = 0 Then
            Return New TrasmettiResponse With {.Errore = "File vuoto: " & request.NomeFile}
        End If
        Dim identificativo = Guid.NewGuid().ToString("N")
        FileRicevuti(identificativo) = request.File
        Return New TrasmettiResponse With {.IdentificativoSdI = identificativo}
    End Function

    Public Function Esito(request As EsitoRequest) As EsitoResponse Implements sdiIVALI.SdITrasmissioneFile.Esito, sdiIVALITest.SdITrasmissioneFile.Esito
        Dim file As Byte() = Nothing
        If Not FileRicevuti.TryGetValue(If(request.IdentificativoSdI, ""), file) Then
            Return New EsitoResponse With {.Esito = "Identificativo sconosciuto: " & request.IdentificativoSdI}
        End If
        Try
            ' Only XML well-formedness is checked here, so any parsable file gets ACCETTATO,
            ' whereas the agency's service also validates the invoice against its schema and
            ' content rules before accepting it.
            Call New System.Xml.XmlDocument().Load(New System.IO.MemoryStream(file))
            Return New EsitoResponse With {.Esito = "ACCETTATO"}
        Catch ex As System.Xml.XmlException
            Return New EsitoResponse With {.Esito = "SCARTATO: " & ex.Message}
        End Try
    End Function

    Public Function TrasmettiAsync(request As TrasmettiRequest) As Threading.Tasks.Task(Of TrasmettiResponse) Implements sdiIVALI.SdITrasmissioneFile.TrasmettiAsync, sdiIVALITest.SdITrasmissioneFile.TrasmettiAsync
        Return Threading.Tasks.Task.FromResult(Trasmetti(request))
    End Function

    Public Function EsitoAsync(request As EsitoRequest) As Threading.Tasks.Task(Of EsitoResponse) Implements sdiIVALI.SdITrasmissioneFile.EsitoAsync, sdiIVALITest.SdITrasmissioneFile.EsitoAsync
        Return Threading.Tasks.Task.FromResult(Esito(request))
    End Function

End Class
