' Stand-in for the maker's error-reporting component: posts the report to the server in ZALLAFEN_ERRORI_URL.
Namespace ZallaFenGestioneErrore

    Public Class clsZallaFenGestioneErrore

        Public Function GestioneErroreRest_Y_N(ByVal Testo As String) As String
            Try
                Using client As New System.Net.WebClient()
                    client.UploadString(If(Environment.GetEnvironmentVariable("ZALLAFEN_ERRORI_URL"), "http://localhost:8730/errori"), Testo)
                End Using
                Return "Y"
            Catch ex As System.Net.WebException
                Return "N"
            End Try
        End Function

    End Class

End Namespace
