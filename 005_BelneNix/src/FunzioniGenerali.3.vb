' Helpers for counter-sale documents and start-up housekeeping, working on the shared
' ConnessioneDB connection, the shared g_Comando text and the cached DataSetGenericoDiAppoggio
' tables. TrovaCodiceDocumentoVenditaAlBanco reads the cached document types to find the
' counter-sale one. CancellaAssociazioneDocumentiVenditaAlBanco clears that flag in the database
' for every other document. SelezionaPercorsoArchivioComuni chooses the common archive path,
' copying the old file to the shared location when needed. AggiungiClienteGenerico makes sure a
' 'CLIGEN' customer exists. The database routines need ConnessioneDB open, and the lookup needs
' TabellaTipologieDocumenti already loaded.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.IO

Partial Module FunzioniGenerali
    Public Sub ValorizzaCampoOrdinamentoDocumenti()


        Dim comando As New OleDb.OleDbCommand
        Dim comando2 As New OleDb.OleDbCommand

    End Sub

    ''' <summary>
    ''' Returns the Codice of the first row whose VenditaAlBanco evaluates to 1 through Val, and an
    ''' empty result when no row matches or the table has no rows. For example, with flags 0, 1, 1
    ''' the second row's code wins because the loop exits on the first match.
    ''' </summary>
    Public Function TrovaCodiceDocumentoVenditaAlBanco() As String

        Dim CodiceDocumento As String = ""

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1
            If Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i).Item("VenditaAlBanco")) = 1 Then
                CodiceDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i).Item("Codice")
                Exit For
            End If
        Next

        Return CodiceDocumento

    End Function

    ''' <summary>
    ''' Sets VenditaAlBanco to 0 on every parameter row except those linked to the given code, so
    ''' only that document keeps the counter-sale flag. In SQL, rows whose CodiceDocumentoAssociato
    ''' is NULL fail the &lt;&gt; test and keep their flag.
    ''' </summary>
    Public Sub CancellaAssociazioneDocumentiVenditaAlBanco(ByVal CodiceDocumentoAlQualeNonCancellareAssociazione As String)

        Dim comando As New MySqlCommand
        ' g_Comando is shared module text and is overwritten here, so any earlier contents are
        ' lost.
        g_Comando = "UPDATE TabellaParametriDocumenti SET "
        g_Comando += "VenditaAlBanco = 0 "
        g_Comando += "WHERE CodiceDocumentoAssociato <> @CodiceDocumentoAssociato "
        comando.CommandText = g_Comando
        comando.Parameters.AddWithValue("@CodiceDocumentoAssociato", ConvertiInStringa(CodiceDocumentoAlQualeNonCancellareAssociazione))
        comando.Connection = ConnessioneDB

        comando.ExecuteNonQuery()

        comando.Dispose()

    End Sub

    Public Sub SelezionaPercorsoArchivioComuni(ByVal ChiChiama As String)

        'verifica se esiste lo shared, in caso affermativo  è questo altrimenti mdb vecchio
        On Error Resume Next
        ' When called during database creation, the old archive always overwrites the shared copy.
        ' Otherwise it is copied only when the old file exists and the shared one does not.
        If ChiChiama = "CreazioneDatabase" Then
            My.Computer.FileSystem.CopyFile(g_PercorsoArchivioComuniOLD, g_PercorsoArchivioComuniASShared, True)
        Else
            If Dir$(g_PercorsoArchivioComuniOLD) <> "" And Dir$(g_PercorsoArchivioComuniASShared) = "" Then
                My.Computer.FileSystem.CopyFile(g_PercorsoArchivioComuniOLD, g_PercorsoArchivioComuniASShared, True)
            End If
        End If

        ' Falls back to the old path whenever Dir$ finds no shared file, including after a failed
        ' copy.
        If Dir$(g_PercorsoArchivioComuniASShared) = "" Then
            g_PercorsoArchivioComuni = g_PercorsoArchivioComuniOLD
        Else
            g_PercorsoArchivioComuni = g_PercorsoArchivioComuniASShared
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Scans the folder for an exact name match and returns that file's length in bytes. The result
    ''' is 0 when no file matches, and also when an error is swallowed, for example a missing
    ''' folder.
    ''' </summary>
    Public Function DimensioneFile(ByVal Cartella As String, ByVal File As String) As Double

        On Error Resume Next

        Dim infoDir As New System.IO.DirectoryInfo(Cartella)
        Dim Grandezza As Double

        For Each sFileInfo As System.IO.FileInfo In infoDir.GetFiles()

            If sFileInfo.Name = File Then
                Grandezza = sFileInfo.Length
            End If

        Next

        Return Grandezza

        On Error GoTo 0

    End Function

    Public Sub AggiungiClienteGenerico()

        Dim Comando2 As New MySqlCommand

        Dim EsisteClienteGenerico As Boolean

        EsisteClienteGenerico = False

        Dim Condizione As String

        ' The generic customer is identified only by the fixed code 'CLIGEN'.
        Condizione = "Select Indice FROM TabellaAnagrafiche where Codice = 'CLIGEN' "

        Comando2.CommandText = Condizione
        Comando2.Connection = ConnessioneDB

        Dim RDR2 As MySqlDataReader = Comando2.ExecuteReader()

        If RDR2.HasRows = True Then
            EsisteClienteGenerico = True
        End If

        ' The reader must be closed before the same connection can run the INSERT below.
        RDR2.Close()

        If EsisteClienteGenerico = False Then

            ' Values are positional. Each VALUES entry fills the column at the same position in
            ' this list. For example, the NULL after the seventeenth entry goes to DataNascita,
            ' and the null near the end goes to ImportoFido. A column added here needs a value at
            ' the matching place.
            g_Comando = "INSERT INTO TabellaAnagrafiche (Attiva, Cliente, Fornitore, Vettore, Codice, RagioneSociale, Cognome, Nome, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, NumeroIscrizioneAlbo, NumeroRea, Stato, DataNascita, LuogoNascita, StatoNascita, RiferimentoPersona, TelefonoCasa, TelefonoUfficio, CellularePrivato, CellulareUfficio, Fax, Email1, PredefinitoEmail1, Email2, PredefinitoEmail2, SitoWeb1, PredefinitoSitoWeb1, SitoWeb2, PredefinitoSitoWeb2, Note, Maschio, Femmina, ImmagineAnagrafica, Campo1, Campo2, Campo3, Campo4, Campo5, Campo6, Campo7, Campo8, Campo9, Banca, Agenzia, Iban, Bic, NoteBanca, CodiceBancaAssociata, CodicePagamento, Pagamento, Listino, Sconto1, Sconto2, CodiceIva, CodiceAgente, Agente, OrdinamentoNumerico, ImportoFido, NoteFido, BloccaSuperamentoFido, BloccaSuperamentoFidoSoloSeAmministratore ) "
            g_Comando += "VALUES ("
            g_Comando += "1, "
            g_Comando += "1, "
            g_Comando += "0, "
            g_Comando += "0, "
            g_Comando += "'CLIGEN', "
            g_Comando += "'CLIENTE GENERICO', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "NULL, "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "1, "
            g_Comando += "'', "
            g_Comando += "0, "
            g_Comando += "'', "
            g_Comando += "1, "
            g_Comando += "'', "
            g_Comando += "0, "
            ' This text fills the Note column and marks the record as created automatically.
            g_Comando += "'Anagrafica generata automaticamente', "
            g_Comando += "1, "
            g_Comando += "0, "
            g_Comando += "0, "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "0, "
            g_Comando += "0, "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "'', "
            g_Comando += "0, "
            g_Comando += "null, "
            g_Comando += "'', "
            g_Comando += "0, "
            g_Comando += "0 "
            g_Comando += ") "

            Comando2.CommandText = g_Comando
            Comando2.Connection = ConnessioneDB

            Comando2.ExecuteNonQuery()

            Comando2.Dispose()

        End If

    End Sub

End Module
