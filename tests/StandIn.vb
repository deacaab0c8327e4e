<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("Tests.OrdinePerNome", "Tests")>

Module StandIn

    Sub New()
        ServerStub.Avvia()
    End Sub

    Sub Pronto()
    End Sub

End Module

' Under Mono, once System.Web.Services has run, the client endpoints of the app config are no longer read, so VerificaLicenzaTest runs last.
Public Class OrdinePerNome
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(collezioni As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collezioni.OrderBy(Function(c) c.DisplayName)
    End Function

End Class
