''' <summary>
''' Tests GestioneERRORE against the stub servers. Console output is captured, so the report that
''' the /errori listener prints can be inspected. The cases are a successful post, an unreachable
''' address and a network error that only shows a window. A second class checks that the progress
''' bar is on the import form.
''' </summary>
Public Class GestioneErroreTest

    ''' <summary>
    ''' Console.SetOut is process-wide, so the stub listener's thread also writes here.
    ''' </summary>
    Private ReadOnly uscita As New System.IO.StringWriter()

    Public Sub New()
        ' The empty call touches the StandIn module, which starts the stub servers once from its
        ' shared constructor.
        StandIn.Pronto()
        Console.SetOut(uscita)
    End Sub

    <Fact>
    Public Sub Errore_InviatoAlServer()
        Assert.Equal("Y", clsFileXmlIva2022.GestioneERRORE(5, "descrizione", "dove"))
        Dim testo = uscita.ToString()
        Assert.Contains("Programma: IVAPeriodica2022 creafilexml", testo)
        Assert.Contains("Rel.: 1.0.0", testo)
        Assert.Contains("GestioneErrore: dove", testo)
        Assert.Contains("Errore: 5, descrizione", testo)
    End Sub

    <Fact>
    Public Sub ServerIrraggiungibile_RestituisceN()
        ' Nothing listens on port 1, so the post fails and gives "N"; Finally clears the variable
        ' so later tests use the default address again.
        Environment.SetEnvironmentVariable("ZALLAFEN_ERRORI_URL", "http://localhost:1/errori")
        Try
            Assert.Equal("N", clsFileXmlIva2022.GestioneERRORE(5, "descrizione", "dove"))
        Finally
            Environment.SetEnvironmentVariable("ZALLAFEN_ERRORI_URL", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub ErroreDiRete_AvvisaENonInvia()
        Dim titolo As String = Nothing
        ' Closes every open form after 300 ms so that the call that shows the warning can return,
        ' and keeps the last form title.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick,
            Sub()
                For Each finestra In Application.OpenForms.Cast(Of Form)().ToList()
                    titolo = finestra.Text
                    finestra.Close()
                Next
            End Sub
        timer.Start()
        Assert.Equal("N", clsFileXmlIva2022.GestioneERRORE(-2147467259, "descrizione", "dove"))
        timer.Stop()
        Assert.Equal("Errore di rete o disco", titolo)
        ' Empty output shows nothing reached /errori.
        Assert.Equal("", uscita.ToString())
    End Sub

End Class

Public Class FrmImportZIPTest

    <Fact>
    Public Sub Pbar_SullaFinestra()
        Using finestra As New clsFileXmlIva2022.frmImportZIP()
            finestra.Show()
            ' Pbar must be a direct child of the form, not nested in another control.
            Assert.Contains(finestra.Pbar, finestra.Controls.Cast(Of Control)())
        End Using
    End Sub

End Class
