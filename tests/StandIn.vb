Module StandIn

    Sub New()
        ServerStub.Avvia()
    End Sub

    Sub Pronto()
    End Sub

End Module
