
'''<summary>
'''Represents the method that will handle the VerificaLicenzaCompleted event of the web service client.
'''</summary>
<System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.8.3761.0")>
Public Delegate Sub VerificaLicenzaCompletedEventHandler(ByVal sender As Object, ByVal e As VerificaLicenzaCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.8.3761.0"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ServizioAttivazioniSoap", [Namespace]:="http://tempuri.org/")>  _
Partial Public Class ServizioAttivazioni
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Private VerificaLicenzaOperationCompleted As System.Threading.SendOrPostCallback
    
    '''<remarks/>
    Public Event VerificaLicenzaCompleted As VerificaLicenzaCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VerificaLicenza", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function VerificaLicenza(ByVal CodiceLicenza As String) As Boolean
        Dim results() As Object = Me.Invoke("VerificaLicenza", New Object() {CodiceLicenza})
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Sub VerificaLicenzaAsync(ByVal CodiceLicenza As String)
        If (Me.VerificaLicenzaOperationCompleted Is Nothing) Then
            Me.VerificaLicenzaOperationCompleted = AddressOf Me.OnVerificaLicenzaOperationCompleted
        End If
        Me.InvokeAsync("VerificaLicenza", New Object() {CodiceLicenza}, Me.VerificaLicenzaOperationCompleted, Nothing)
    End Sub
    
    Private Sub OnVerificaLicenzaOperationCompleted(ByVal arg As Object)
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
        RaiseEvent VerificaLicenzaCompleted(Me, New VerificaLicenzaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.8.3761.0")>  _
Partial Public Class VerificaLicenzaCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class
