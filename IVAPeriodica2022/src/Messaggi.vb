''' <summary>
''' Unwrapped message contracts for file transmission: Trasmetti sends a file name and its bytes and
''' gets back an identifier or an error; Esito sends that identifier and gets an outcome string.
''' </summary>
<MessageContract(IsWrapped:=False)>
Public Class TrasmettiRequest
    <MessageBodyMember> Public NomeFile As String
    <MessageBodyMember> Public File As Byte()
End Class

<MessageContract(IsWrapped:=False)>
Public Class TrasmettiResponse
    <MessageBodyMember> Public IdentificativoSdI As String
    <MessageBodyMember> Public Errore As String
End Class

<MessageContract(IsWrapped:=False)>
Public Class EsitoRequest
    <MessageBodyMember> Public IdentificativoSdI As String
End Class

<MessageContract(IsWrapped:=False)>
Public Class EsitoResponse
    <MessageBodyMember> Public Esito As String
End Class
