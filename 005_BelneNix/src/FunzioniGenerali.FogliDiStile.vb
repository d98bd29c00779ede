Imports System.IO

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Scrive nella cartella indicata i fogli di stile (XSL) con cui si visualizzano i file XML delle fatture
    ''' elettroniche e delle notifiche SdI, con i nomi che la loro istruzione xml-stylesheet richiama. TipoTMP:
    ''' "FatturaPA" (FPA12 e SDI11), "FatturaPR" (FPR12), "FatturaSemplificata" (FSM10) o "Tutti" (anche le
    ''' notifiche). Un file già presente viene riscritto solo se il suo contenuto è diverso.
    ''' </summary>
    Public Sub AggiornaCSSPerVisualizzazioneXML(ByVal CartellaTMP As String, ByVal TipoTMP As String)

        Dim PercorsoFoglio As String
        Dim TestoFoglio As String

        For Each NomeFoglio As String In FogliDiStileFE(TipoTMP)
            PercorsoFoglio = CartellaTMP & "\" & NomeFoglio
            TestoFoglio = TestoFoglioDiStileFE(NomeFoglio)
            If File.Exists(PercorsoFoglio) = False OrElse File.ReadAllText(PercorsoFoglio) <> TestoFoglio Then
                File.WriteAllText(PercorsoFoglio, TestoFoglio)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Cancella dalla cartella tutti i fogli di stile di visualizzazione e li scrive di nuovo.
    ''' </summary>
    Public Sub ResetCSSPerVisualizzazioneXML(ByVal CartellaTMP As String)

        For Each NomeFoglio As String In FogliDiStileFE("Tutti")
            If File.Exists(CartellaTMP & "\" & NomeFoglio) Then
                File.Delete(CartellaTMP & "\" & NomeFoglio)
            End If
        Next

        AggiornaCSSPerVisualizzazioneXML(CartellaTMP, "Tutti")

    End Sub

    Private Function FogliDiStileFE(ByVal TipoTMP As String) As List(Of String)

        Dim Elenco As New List(Of String)

        Select Case TipoTMP
            Case "FatturaPA"
                Elenco.Add(g_NomeFileCSSFatturaElettronica)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaSDI11)
            Case "FatturaPR"
                Elenco.Add(g_NomeFileCSSFatturaElettronicaPR)
            Case "FatturaSemplificata"
                Elenco.Add(g_NomeFileCSSFatturaElettronicaSemplificata)
            Case "Tutti"
                Elenco.Add(g_NomeFileCSSFatturaElettronica)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaSDI11)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaPR)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaSemplificata)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaNS)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaMC)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaRC)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaNE)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaDT)
                Elenco.Add(g_NomeFileCSSFatturaElettronicaMT)
        End Select

        Return Elenco

    End Function

    ''' <summary>
    ''' Il testo del foglio di stile, dalle risorse dell'eseguibile (cartella FogliDiStile del progetto): uno per
    ''' le fatture ordinarie e PA, uno per le semplificate, uno per tutte le notifiche SdI.
    ''' </summary>
    Private Function TestoFoglioDiStileFE(ByVal NomeFoglioTMP As String) As String

        Dim Risorsa As String

        Select Case NomeFoglioTMP
            Case g_NomeFileCSSFatturaElettronica, g_NomeFileCSSFatturaElettronicaSDI11, g_NomeFileCSSFatturaElettronicaPR
                Risorsa = "Fattura.xsl"
            Case g_NomeFileCSSFatturaElettronicaSemplificata
                Risorsa = "FatturaSemplificata.xsl"
            Case Else
                Risorsa = "Notifica.xsl"
        End Select

        Using Flusso As Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("FogliDiStile." & Risorsa)
            Using Lettore As New StreamReader(Flusso)
                Return Lettore.ReadToEnd()
            End Using
        End Using

    End Function

End Module
