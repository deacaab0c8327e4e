
'''<summary>
'''Represents the method that will handle the VerificaLicenzaCompleted event of the web service client.
'''</summary>
<System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.8.3761.0")>
Public Delegate Sub VerificaLicenzaCompletedEventHandler(ByVal sender As Object, ByVal e As VerificaLicenzaCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.8.3761.0"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ServizioAttivazioniSoap", [Namespace]:="http://tempuri.org/")>  _
Partial Public Class ServizioAttivazioni
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Callback delegate created lazily on the first asynchronous call and reused for every later
    ''' call, so each completion goes through the same handler.
    ''' </summary>
    Private VerificaLicenzaOperationCompleted As System.Threading.SendOrPostCallback
    
    Public Event VerificaLicenzaCompleted As VerificaLicenzaCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VerificaLicenza")>  _
    Public Function VerificaLicenza(ByVal CodiceLicenza As String) As Boolean
        ' Sends the licence code as the single SOAP parameter and blocks until the reply arrives;
        ' the returned array holds the operation's return value in its first slot.
        Dim results() As Object = Me.Invoke("VerificaLicenza", New Object() {CodiceLicenza})
        Return CType(results(0),Boolean)
    End Function
    
    Public Sub VerificaLicenzaAsync(ByVal CodiceLicenza As String)
        If (Me.VerificaLicenzaOperationCompleted Is Nothing) Then
            Me.VerificaLicenzaOperationCompleted = AddressOf Me.OnVerificaLicenzaOperationCompleted
        End If
        ' Passes Nothing as user state, so handlers cannot tell overlapping calls apart by
        ' UserState.
        Me.InvokeAsync("VerificaLicenza", New Object() {CodiceLicenza}, Me.VerificaLicenzaOperationCompleted, Nothing)
    End Sub
    
    Private Sub OnVerificaLicenzaOperationCompleted(ByVal arg As Object)
        ' The callback argument carries the completion data from the protocol base class: results,
        ' error, cancellation flag and user state.
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
        ' Raised even when the call failed or was cancelled, so handlers must check Error or
        ' Cancelled before reading Result.
        RaiseEvent VerificaLicenzaCompleted(Me, New VerificaLicenzaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.8.3761.0")>  _
Partial Public Class VerificaLicenzaCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Kept unconverted, so the conversion to Boolean happens only when Result is read.
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws if the call failed or was cancelled, so a failed call never yields a default
            ' False.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class
