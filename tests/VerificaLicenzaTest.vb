''' <summary>
''' Calls the licence service asynchronously and waits for its completion event. It checks that the
''' stub's refusal reads as False, and that an unreachable server gives an Error on which reading
''' Result throws.
''' </summary>
Public Class VerificaLicenzaTest

    Private Function Verifica(url As String) As VerificaLicenzaCompletedEventArgs
        StandIn.Pronto()
        Dim esito As VerificaLicenzaCompletedEventArgs = Nothing
        Dim completato As New Threading.ManualResetEvent(False)
        Dim servizio As New ServizioAttivazioni With {.Url = url}
        AddHandler servizio.VerificaLicenzaCompleted,
            Sub(s, e)
                esito = e
                completato.Set()
            End Sub
        servizio.VerificaLicenzaAsync("ABC123")
        ' Fails after ten seconds instead of hanging when the event never fires.
        Assert.True(completato.WaitOne(10000))
        Return esito
    End Function

    <Fact>
    Public Sub LicenzaRifiutata()
        Assert.False(Verifica("http://localhost:8730/ServizioAttivazioni").Result)
    End Sub

    <Fact>
    Public Sub ServerIrraggiungibile_ResultSolleva()
        Dim esito = Verifica("http://localhost:1/ServizioAttivazioni")
        Assert.NotNull(esito.Error)
        ' Reading Result on completed arguments that carry an Error rethrows it, wrapped.
        Assert.ThrowsAny(Of Exception)(Function() esito.Result)
    End Sub

End Class
