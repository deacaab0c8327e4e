
'''<summary>
'''Represents the method that will handle the VerificaLicenzaCompleted event of the web service client.
'''</summary>
<System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.8.3761.0")>
Public Delegate Sub VerificaLicenzaCompletedEventHandler(ByVal sender As Object, ByVal e As VerificaLicenzaCompletedEventArgs)
