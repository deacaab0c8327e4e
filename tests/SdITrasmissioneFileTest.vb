''' <summary>
''' Sends well-formed XML through the test and production client contracts to the stub SdI service.
''' It checks that an identifier comes back and that the test contract's outcome is ACCETTATO.
''' </summary>
Public Class SdITrasmissioneFileTest

    ''' <summary>
    ''' Well-formed, so Esito answers ACCETTATO.
    ''' </summary>
    Private ReadOnly xml As Byte() = Text.Encoding.UTF8.GetBytes("<Comunicazione><Periodo>1</Periodo></Comunicazione>")

    <Fact>
    Public Sub ContrattoDiTest_TrasmetteEAccetta()
        StandIn.Pronto()
        ' "*" takes the single client endpoint configured for this contract.
        Dim canale = New ChannelFactory(Of sdiIVALITest.SdITrasmissioneFile)("*").CreateChannel()
        Dim risposta = canale.Trasmetti(New TrasmettiRequest With {.NomeFile = "prova.xml", .File = xml})
        Assert.False(String.IsNullOrEmpty(risposta.IdentificativoSdI))
        Assert.Equal("ACCETTATO", canale.Esito(New EsitoRequest With {.IdentificativoSdI = risposta.IdentificativoSdI}).Esito)
    End Sub

    <Fact>
    Public Sub ContrattoDiProduzione_Trasmette()
        StandIn.Pronto()
        Dim canale = New ChannelFactory(Of sdiIVALI.SdITrasmissioneFile)("*").CreateChannel()
        Assert.False(String.IsNullOrEmpty(canale.Trasmetti(New TrasmettiRequest With {.NomeFile = "prova.xml", .File = xml}).IdentificativoSdI))
    End Sub

End Class
