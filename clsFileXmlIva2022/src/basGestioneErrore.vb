' Turns an error number and description into either a warning message box or a report sent through
' an external error-handling class. It returns "Y" only when that report path answers with
' something other than "N".
Imports System.Data.SqlClient
Imports ADODB

Module basGestioneErrore

    Public Function GestioneERRORE(ByVal Numero As Integer, ByVal Descrizione As String, ByVal Dadove As String, Optional SenzaMessaggio As Boolean = False) As String
        ' Errore ' gestione messaggi.

        Dim Invio As String

        Invio = "N"

        Try
            ' This one error number gets a modal warning that the data server is offline, and
            ' nothing is reported; the function itself closes nothing.
            If Numero = -2147467259 Then
                MsgBox("Attenzione il server dati non è più in linea. Il programma verrà chiuso. (" & Dadove & " " & Descrizione & ").", vbExclamation, "Errore di rete o disco")
                Invio = "N"
            Else

                Dim Errore_Rest As String
                Dim objGestioneErrori As New ZallaFenGestioneErrore.clsZallaFenGestioneErrore
                ' The report text joins the program name, the release read from saved settings
                ' (default "1.0.0"), the caller location and the error, separated by vbCr.
                Errore_Rest = objGestioneErrori.GestioneErroreRest_Y_N("Programma: " & "IVAPeriodica2022" & " " & "creafilexml " & vbCr & _
                "Rel.: " & GetSetting("IVAPeriodica2022", "Costanti", "Rel", "1.0.0") & vbCr & _
                "GestioneErrore: " & Dadove & vbCr & _
                "Errore: " & Numero & ", " & Descrizione)

                ' Any reply other than exactly "N", including an empty string, is treated as "Y".
                If Errore_Rest = "N" Then
                    Invio = "N"
                Else
                    Invio = "Y"
                End If

            End If
        Catch ex As Exception
            ' If reporting throws, Invio keeps "N", so callers see the error as not sent.
            MsgBox("Errore imprevisto.", vbCritical, "Controllo:")
        End Try

        GestioneERRORE = Invio

    End Function

End Module
