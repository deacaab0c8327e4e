' Declares the same SOAP contract as the sdiIVALI namespace, with Trasmetti and Esito in blocking
' and Task-based forms. It differs only in namespace and ConfigurationName. That name lets
' configuration bind this contract to its own endpoint, separately from the other copy.
Option Strict On
Option Explicit On


Namespace sdiIVALITest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://ivaservizi.agenziaentrate.gov.it/docs/wsdl/trasmissionefile/v2.0", ConfigurationName:="sdiIVALITest.SdITrasmissioneFile")>  _
    Public Interface SdITrasmissioneFile
        
        ''' <summary>
        ''' Uses XmlSerializer format with fault support; the Action and ReplyAction match the
        ''' sdiIVALI copy exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://ivaservizi.agenziaentrate.gov.it/SdITrasmissioneFile/Trasmetti", ReplyAction:="http://ivaservizi.agenziaentrate.gov.it/docs/wsdl/trasmissionefile/v2.0/SdITrasmissio"& _ 
            "neFile/TrasmettiResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function Trasmetti(ByVal request As TrasmettiRequest) As TrasmettiResponse
        
        ''' <summary>
        ''' Shares Trasmetti's action URIs, so WCF treats the two methods as one operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://ivaservizi.agenziaentrate.gov.it/SdITrasmissioneFile/Trasmetti", ReplyAction:="http://ivaservizi.agenziaentrate.gov.it/docs/wsdl/trasmissionefile/v2.0/SdITrasmissio"& _ 
            "neFile/TrasmettiResponse")>  _
        Function TrasmettiAsync(ByVal request As TrasmettiRequest) As System.Threading.Tasks.Task(Of TrasmettiResponse)
        
        ''' <summary>
        ''' Uses the same serializer settings as Trasmetti; only the Action and ReplyAction URIs
        ''' differ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://ivaservizi.agenziaentrate.gov.it/SdITrasmissioneFile/Esito", ReplyAction:="http://ivaservizi.agenziaentrate.gov.it/docs/wsdl/trasmissionefile/v2.0/SdITrasmissio"& _ 
            "neFile/EsitoResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function Esito(ByVal request As EsitoRequest) As EsitoResponse
        
        ''' <summary>
        ''' Async counterpart of Esito, paired with it by identical action URIs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://ivaservizi.agenziaentrate.gov.it/SdITrasmissioneFile/Esito", ReplyAction:="http://ivaservizi.agenziaentrate.gov.it/docs/wsdl/trasmissionefile/v2.0/SdITrasmissio"& _ 
            "neFile/EsitoResponse")>  _
        Function EsitoAsync(ByVal request As EsitoRequest) As System.Threading.Tasks.Task(Of EsitoResponse)
    End Interface
    
End Namespace
