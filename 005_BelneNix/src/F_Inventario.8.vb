' Handles the commands of an inventory document: creating or updating its header in
' TabellaInventario, generating its rows in TabellaRigheInventario, deleting it together with its
' rows and warehouse movements, and stepping between inventories by number. The Indice field
' drives the form: 0 stands for an inventory not yet saved, and setting it (as saving and
' navigation do) switches the save caption and the delete and export commands through
' Indice_TextChanged. Every query runs on the shared ConnessioneDB with SQL built in the shared
' g_Comando, so each reader is closed before the next command on that connection. Leaving the
' loaded inventory by closing, creating or scrolling first calls VerificaModificato when
' Modificato is set. Single row values edited in the grid are written straight to the database by
' InserisciQtaEffettiva and InserisciPrezzo.
Imports MySql.Data.MySqlClient

Partial Public Class F_Inventario
    Inherits System.Windows.Forms.Form

#Region "Menu"

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        ' A False result from VerificaModificato keeps the form open with its pending changes.
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If
        Me.Close()
    End Sub

    '####################################################################
    ' Salva l'inventario: un inventario nuovo viene creato con una riga
    ' per ogni articolo (giacenza alla data di riferimento e prezzo)
    '####################################################################
    Private Sub SalvaInventario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaInventario.Click
        Dim MyCommand As New MySqlCommand
        Dim Reader As MySqlDataReader
        Dim Nuovo As Boolean

        ' The flag is set True only at the very end, so every early exit (read licence, failed
        ' checks, declined question) leaves it False.
        RegistrazioneCompletata = False

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If ControllaCampi() = False Then Exit Sub

        ' Indice 0 means the shown inventory is not saved yet: only then is the reference date
        ' validated and the creation confirmed, while an existing one asks to save the changes.
        If Val(Indice.Text) = 0 Then
            If ControllaCorrettezzaDataRiferimento() = False Then Exit Sub
            If MsgBox("Creare l'inventario al " & DataRiferimentoInventario.Text & " del magazzino " & Magazzino.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Else
            If MsgBox("Attenzione salvare le modifiche apportate all'inventario visualizzato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Semaforo("Rosso")

        ' The existence check on Indice decides between UPDATE and INSERT. For a new inventory
        ' Indice is 0, which is expected to match no row, so the INSERT branch runs.
        g_Comando = "Select Indice from TabellaInventario where indice = " & Val(Indice.Text) & " "
        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        Reader = MyCommand.ExecuteReader
        If Reader.HasRows Then
            g_Comando = "UPDATE TabellaInventario SET "
            g_Comando = g_Comando & "CodiceInventario = @CodiceInventario, "
            g_Comando = g_Comando & "TipoInventario = @TipoInventario, "
            g_Comando = g_Comando & "NumeroInventario = " & Val(NumeroInventario.Text) & ", "
            g_Comando = g_Comando & "DataInventario = '" & ConvertiInDataPerDBMySQL(DateValue(DataInventario.Text)) & "', "
            g_Comando = g_Comando & "DataRiferimentoInventario = '" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentoInventario.Text)) & "', "
            g_Comando = g_Comando & "Annotazioni = @Annotazioni, "
            g_Comando = g_Comando & "TipoCalcolo = @TipoCalcolo, "
            g_Comando = g_Comando & "CodiceMagazzino = @CodiceMagazzino "
            g_Comando = g_Comando & "WHERE indice = " & Val(Indice.Text) & " "
            Nuovo = False
        Else
            g_Comando = "INSERT INTO TabellaInventario (CodiceInventario, TipoInventario, NumeroInventario, DataInventario, DataRiferimentoInventario, Annotazioni, TipoCalcolo, CodiceMagazzino) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@CodiceInventario, "
            g_Comando = g_Comando & "@TipoInventario, "
            g_Comando = g_Comando & "" & Val(NumeroInventario.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataInventario.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentoInventario.Text)) & "', "
            g_Comando = g_Comando & "@Annotazioni, "
            g_Comando = g_Comando & "@TipoCalcolo, "
            g_Comando = g_Comando & "@CodiceMagazzino "
            g_Comando = g_Comando & ") "
            Nuovo = True
        End If
        ' The reader must be closed before the same connection can run the UPDATE or INSERT.
        Reader.Close()

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        ' Both statements use the same five parameter names, so one set of parameters serves
        ' whichever text was built. Number and dates are concatenated into the text instead.
        MyCommand.Parameters.AddWithValue("@CodiceInventario", CodiceInventario.Text)
        MyCommand.Parameters.AddWithValue("@TipoInventario", TipoInventario.Text)
        MyCommand.Parameters.AddWithValue("@Annotazioni", Annotazioni.Text)
        MyCommand.Parameters.AddWithValue("@TipoCalcolo", TipoCalcoloSelezionato())
        MyCommand.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        MyCommand.ExecuteNonQuery()
        ' Clearing leaves the command free of parameters for the index query that follows on the
        ' same object.
        MyCommand.Parameters.Clear()

        If Nuovo Then
            ' L'indice del nuovo inventario è il più alto presente
            g_Comando = "Select Indice from TabellaInventario where indice > 0 order by indice desc"
            MyCommand.CommandText = g_Comando
            MyCommand.Connection = ConnessioneDB
            Reader = MyCommand.ExecuteReader
            If Reader.HasRows Then
                Reader.Read()
                ' Setting Indice here raises Indice_TextChanged (caption becomes "Salva", delete
                ' and export enabled), and InserisciRigheInventario reads this value as
                ' IndiceInventario for every row.
                Indice.Text = Reader.Item("Indice")
            End If
            Reader.Close()

            ' Rows are generated only when the inventory is created. An existing inventory keeps
            ' its rows and has only the counted quantities saved.
            InserisciRigheInventario()
        Else
            ' Le quantità effettive presenti in griglia (es. importate da APP)
            SalvaQtaArticoli()
        End If
        MyCommand.Dispose()

        Semaforo("Verde")

        If g_DisabilitaLogOperazioni = False Then
            If Nuovo Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione inventario (n° " & NumeroInventario.Text & " del " & DataInventario.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica inventario (n° " & NumeroInventario.Text & " del " & DataInventario.Text & ")", False)
            End If
        End If

        ' Reloading shows exactly what was stored, including the rows just generated.
        CaricaInventario()

        RegistrazioneCompletata = True
        ' Cleared after the reload so the next navigation or close does not ask about changes that
        ' are already saved.
        Modificato = False
        Me.Cursor = Cursors.Default

        F_MsgBox.Show()

    End Sub

    ''' <summary>
    ''' "DaListino" or "Medio", as CaricaInventario reads it back.
    ''' </summary>
    Function TipoCalcoloSelezionato() As String
        ' Only a checked PrezzoMedio gives "Medio"; any other state, including neither option
        ' checked, gives "DaListino".
        If PrezzoMedio.Checked = True Then
            TipoCalcoloSelezionato = "Medio"
        Else
            TipoCalcoloSelezionato = "DaListino"
        End If
    End Function

    ''' <summary>
    ''' Writes one row per article that moves stock (kits excluded): the book quantity at the
    ''' reference date for the inventory's warehouse (also proposed as counted quantity) and the
    ''' purchase price from the list or the average purchase price.
    ''' </summary>
    Sub InserisciRigheInventario()
        Dim MyCommand As New MySqlCommand
        Dim ComandoRighe As New MySqlCommand
        Dim Reader As MySqlDataReader
        ' Maps article code to book quantity. Articles with no movement in the warehouse up to the
        ' reference date are absent and count as 0.
        Dim Giacenze As New Dictionary(Of String, Double)
        Dim Articoli As New DataTable
        Dim Qta As Double
        Dim Prezzo As Double
        Dim Righe As String = ""
        Dim Suffisso As String
        Dim DataRiferimento As Date = DateValue(DataRiferimentoInventario.Text)

        ' Giacenza di ogni articolo alla data di riferimento nel magazzino dell'inventario
        g_Comando = "Select Codice, sum(Carica) as TotaleCarico, sum(Scarica) as TotaleScarico from TabellaMovimentiArticoli where CodiceMagazzino = @CodiceMagazzino and DataRiferimentoMovimentoArticoli <= '" & ConvertiInDataPerDBMySQL(DataRiferimento) & "' GROUP BY Codice "
        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        MyCommand.Connection = ConnessioneDB
        Reader = MyCommand.ExecuteReader
        ' Each group gives loads minus unloads, with a Null sum counted as 0. For example, loads
        ' 10 and unloads 3 give 7, while unloads of 4 with no loads give -4.
        Do While Reader.Read()
            Qta = 0
            If Not IsDBNull(Reader("TotaleCarico")) Then Qta = Qta + Reader("TotaleCarico")
            If Not IsDBNull(Reader("TotaleScarico")) Then Qta = Qta - Reader("TotaleScarico")
            Giacenze(Reader("Codice").ToString) = Qta
        Loop
        Reader.Close()
        MyCommand.Dispose()

        If PrezzoMedio.Checked = True Then
            ' Average prices are loaded into DataTablePrezziMediArticoli once, before the loop and
            ' only when needed, using the same reference date as the quantities.
            CaricaDatasetPrezziMediArticoli(DataRiferimento)
        End If

        ' A Null flag counts as moving stock and a Null Tipologia as not a kit, so articles with
        ' unset fields are included.
        Dim Adattatore As New MySqlDataAdapter("Select Codice, Descrizione, Descrizione255, UM, PrezzoAcquisto, ScontoAcquistoTEXT, Sconto1Acquisto, Sconto2Acquisto, ValoreIva from TabellaArticoli where (NonMovimentaMagazzino is null or NonMovimentaMagazzino = 0) and (Tipologia is null or Tipologia <> 'ArticoloCompostoKit') order by Codice", ConnessioneDB)
        Adattatore.Fill(Articoli)

        ' With no articles the loop does not run and nothing is inserted, leaving the new
        ' inventory without rows.
        ProgressBar1.Maximum = Articoli.Rows.Count
        ProgressBar1.Value = 0

        For I As Integer = 0 To Articoli.Rows.Count - 1
            Dim Articolo As DataRow = Articoli.Rows(I)
            Suffisso = "_" & I

            Qta = 0
            If Giacenze.ContainsKey(Articolo("Codice").ToString) Then Qta = Giacenze(Articolo("Codice").ToString)

            Prezzo = 0
            If PrezzoMedio.Checked = True Then
                Dim PrezziMedi() As DataRow = DataTablePrezziMediArticoli.Select("Codice = '" & ConvertiInStringa(Articolo("Codice").ToString) & "'")
                ' The first matching average price row is used. With none, the price stays 0 and
                ' is stored as Null.
                If PrezziMedi.Count > 0 Then Prezzo = PrezziMedi(0).Item("PrezzoMedio")
            Else
                If Not IsDBNull(Articolo("PrezzoAcquisto")) Then Prezzo = Articolo("PrezzoAcquisto")
            End If

            Righe = Righe & "INSERT INTO TabellaRigheInventario (IndiceInventario, CodiceInventario, TipoInventario, NumeroInventario, DataInventario, Codice, Descrizione, Descrizione255, UM, Prezzo, ValoreIva, Qta, QtaEffettiva, Sconto1Acquisto, Sconto2Acquisto, ScontoAcquistoTEXT, TipoCalcolo, CodiceMagazzino) VALUES ("
            Righe = Righe & Val(Indice.Text) & ", "
            Righe = Righe & "@CodiceInventario" & Suffisso & ", "
            Righe = Righe & "@TipoInventario" & Suffisso & ", "
            Righe = Righe & Val(NumeroInventario.Text) & ", "
            Righe = Righe & "'" & ConvertiInDataPerDBMySQL(DateValue(DataInventario.Text)) & "', "
            Righe = Righe & "@Codice" & Suffisso & ", "
            Righe = Righe & "@Descrizione" & Suffisso & ", "
            Righe = Righe & "@Descrizione255" & Suffisso & ", "
            Righe = Righe & "@UM" & Suffisso & ", "
            ' Str always writes a period as decimal separator, whatever the regional settings, so
            ' 12,5 becomes the SQL literal 12.5; its leading space for positive numbers is ignored
            ' by SQL.
            If Prezzo = 0 Then Righe = Righe & "null, " Else Righe = Righe & Str(Prezzo) & ", "
            If IsDBNull(Articolo("ValoreIva")) Then Righe = Righe & "null, " Else Righe = Righe & Str(Articolo("ValoreIva")) & ", "
            ' Una quantità zero viene memorizzata come Null; la quantità effettiva parte da quella contabile
            If Qta = 0 Then Righe = Righe & "null, null, " Else Righe = Righe & Str(Qta) & ", " & Str(Qta) & ", "
            ' Gli sconti valgono solo per il prezzo da listino
            If PrezzoMedio.Checked = False And Not IsDBNull(Articolo("Sconto1Acquisto")) Then Righe = Righe & Str(Articolo("Sconto1Acquisto")) & ", " Else Righe = Righe & "null, "
            If PrezzoMedio.Checked = False And Not IsDBNull(Articolo("Sconto2Acquisto")) Then Righe = Righe & Str(Articolo("Sconto2Acquisto")) & ", " Else Righe = Righe & "null, "
            Righe = Righe & "@ScontoAcquistoTEXT" & Suffisso & ", "
            Righe = Righe & "@TipoCalcolo" & Suffisso & ", "
            Righe = Righe & "@CodiceMagazzino" & Suffisso & ");"

            ComandoRighe.Parameters.AddWithValue("@CodiceInventario" & Suffisso, CodiceInventario.Text)
            ComandoRighe.Parameters.AddWithValue("@TipoInventario" & Suffisso, TipoInventario.Text)
            ComandoRighe.Parameters.AddWithValue("@Codice" & Suffisso, Articolo("Codice").ToString)
            ComandoRighe.Parameters.AddWithValue("@Descrizione" & Suffisso, Articolo("Descrizione").ToString)
            ComandoRighe.Parameters.AddWithValue("@Descrizione255" & Suffisso, Articolo("Descrizione255").ToString)
            ComandoRighe.Parameters.AddWithValue("@UM" & Suffisso, Articolo("UM").ToString)
            If PrezzoMedio.Checked = False Then
                ' With the list price the text discount is copied from the article; with the
                ' average price it is sent as an empty string, while the numeric discounts become
                ' Null.
                ComandoRighe.Parameters.AddWithValue("@ScontoAcquistoTEXT" & Suffisso, Articolo("ScontoAcquistoTEXT").ToString)
            Else
                ComandoRighe.Parameters.AddWithValue("@ScontoAcquistoTEXT" & Suffisso, "")
            End If
            ComandoRighe.Parameters.AddWithValue("@TipoCalcolo" & Suffisso, TipoCalcoloSelezionato())
            ComandoRighe.Parameters.AddWithValue("@CodiceMagazzino" & Suffisso, CodiceMagazzino.Text)

            ' Le righe vengono inviate 100 alla volta
            If (I + 1) Mod 100 = 0 Or I = Articoli.Rows.Count - 1 Then
                ' A batch runs at every hundredth article and at the last one. With 250 articles,
                ' I = 99, 199 and 249 send 100, 100 and 50 statements, and then the text and
                ' parameters start empty again.
                ComandoRighe.CommandText = Righe
                ComandoRighe.Connection = ConnessioneDB
                ComandoRighe.ExecuteNonQuery()
                ComandoRighe.Parameters.Clear()
                Righe = ""
            End If

            ProgressBar1.Value = ProgressBar1.Value + 1
            ProgressBar1.Refresh()
        Next
        ComandoRighe.Dispose()

        ' The bar is emptied once all rows are written.
        ProgressBar1.Value = 0
    End Sub

    Private Sub NuovoInventario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoInventario.Click
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If
        ' The form is prepared for an unsaved inventory with a proposed number and an empty grid.
        ' Realignment, price realignment and Excel import are switched off for it.
        PulisciCampi()
        ProponiNumeroInventario()
        AggiornaGriglia()
        RiallineaMagazzino.Enabled = False
        RiallineaPrezzi.Enabled = False
        ImportaGiacenzeDaExcel.Enabled = False
        SalvaInventario.Enabled = True
        Modificato = False
        DataRiferimentoInventario.Focus()
    End Sub

    '####################################################################
    ' Cancella l'inventario, le sue righe e i suoi movimenti di magazzino
    '####################################################################
    Private Sub CancellaInventario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaInventario.Click
        Dim MyCommand As New MySqlCommand
        Dim Reader As MySqlDataReader

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' With Indice 0 nothing is stored, so there is nothing to delete.
        If Val(Indice.Text) = 0 Then
            MsgBox("Nessun inventario da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
        If MsgBox("Attenzione, cancellare l'inventario n° " & NumeroInventario.Text & " del " & DataInventario.Text & " e i movimenti di magazzino che ha generato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Semaforo("Rosso")

        ' Gli articoli movimentati dall'inventario vanno riallineati dopo la cancellazione
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        ' The shared table is rebuilt with a single Codice column, discarding columns and rows
        ' left by any earlier use.
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))
        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()

        ' The codes are collected before the DELETE, because afterwards the movements that name
        ' them no longer exist.
        g_Comando = "Select Codice from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = @CodiceDocumento GROUP BY Codice"
        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@CodiceDocumento", CodiceInventario.Text)
        MyCommand.Connection = ConnessioneDB
        Reader = MyCommand.ExecuteReader
        Do While Reader.Read()
            ' Articles that do not move stock are left out of the realignment.
            If ArticoloCheNonMovimentaMagazzino(Reader("Codice").ToString) = False Then
                DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(Reader("Codice").ToString)
            End If
        Loop
        Reader.Close()

        g_Comando = "DELETE from TabellaInventario where Indice = " & Val(Indice.Text) & "; "
        g_Comando = g_Comando & "DELETE from TabellaRigheInventario where IndiceInventario = " & Val(Indice.Text) & "; "
        ' The three deletions run as one batched command. @CodiceDocumento, added for the select
        ' above, is still on the command and filters the movements deleted here.
        g_Comando = g_Comando & "DELETE from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = @CodiceDocumento; "
        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()

        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
            ' The order matters: the collected articles are marked, their stock in this warehouse
            ' is recomputed, and then the marks are removed.
            ImpostaArticoliDaRiallineare(CodiceMagazzino.Text)
            RiallineaGiacenzeGruppoArticoli(CodiceMagazzino.Text)
            ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        End If

        StringaScriviValoreAggiornamentoDB("Articoli", True)
        Semaforo("Verde")

        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione inventario (n° " & NumeroInventario.Text & " del " & DataInventario.Text & ")", False)

        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True

        ' The form returns to a fresh unsaved inventory, the same state NuovoInventario_Click
        ' produces, without the pending-changes check.
        PulisciCampi()
        ProponiNumeroInventario()
        AggiornaGriglia()
        RiallineaMagazzino.Enabled = False
        RiallineaPrezzi.Enabled = False
        ImportaGiacenzeDaExcel.Enabled = False
        SalvaInventario.Enabled = True
        Modificato = False
        Me.Cursor = Cursors.Default

        F_MsgBox.Show()
    End Sub

    ''' <summary>
    ''' Opens the articles read by the mobile APP for inventories; their quantities go into the
    ''' counted column of this inventory through "Importa" there, and are stored with Salva.
    ''' </summary>
    Private Sub ArticoliAPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArticoliAPP.Click
        ' Disposing the default instance means the next reference to F_ArticoliAPP creates a new
        ' form. TipoArticoli is set before CaricaArticoli so the load uses "Inventario".
        F_ArticoliAPP.Dispose()
        F_ArticoliAPP.TipoArticoli.Text = "Inventario"
        F_ArticoliAPP.Show()
        F_ArticoliAPP.CaricaArticoli()
    End Sub

    ''' <summary>
    ''' As F_SpostamentoArticoli: with no inventory loaded (Indice 0) the command creates one and
    ''' there is nothing to delete or export.
    ''' </summary>
    Private Sub Indice_TextChanged(sender As Object, e As System.EventArgs) Handles Indice.TextChanged
        If Val(Indice.Text) = 0 Then
            SalvaInventario.Text = "Crea"
        Else
            SalvaInventario.Text = "Salva"
        End If
        CancellaInventario.Enabled = Val(Indice.Text) <> 0
        Esporta.Enabled = Val(Indice.Text) <> 0
    End Sub

    Private Sub Avanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Avanti.Click
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If
        ScorriInventari(1)
    End Sub

    Private Sub Indietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indietro.Click
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If
        ScorriInventari(-1)
    End Sub

    ''' <summary>
    ''' Steps the number by one (Direzione 1 or -1) within the year of the inventory date, as the
    ''' transfer sheets do: a saved number is loaded, a missing one gives an empty inventory with
    ''' that number. Past the last (first) number of the year, the first (last) inventory of the
    ''' next (previous) year is loaded.
    ''' </summary>
    Sub ScorriInventari(ByVal Direzione As Integer)
        Dim MyCommand As New MySqlCommand
        Dim Reader As MySqlDataReader
        Dim Numero As Long
        ' The search stays within inventories with the same CodiceInventario and the same year as
        ' the one shown.
        Dim Anno As Integer = Year(DateValue(DataInventario.Text))

        ' One parameter serves the up to two queries run below, since only CommandText changes
        ' between them.
        MyCommand.Parameters.AddWithValue("@CodiceInventario", CodiceInventario.Text)
        MyCommand.Connection = ConnessioneDB

        If Direzione > 0 Then
            ' This only checks whether any higher (lower) number exists in the year. If one does,
            ' the target is the adjacent number, not the next existing one. For example, with
            ' numbers 1, 2 and 5, moving forward from 2 targets 3.
            g_Comando = "Select Indice from TabellaInventario where NumeroInventario > " & Val(NumeroInventario.Text) & " and CodiceInventario = @CodiceInventario and year(DataInventario) = " & Anno & " "
        Else
            g_Comando = "Select Indice from TabellaInventario where NumeroInventario < " & Val(NumeroInventario.Text) & " and CodiceInventario = @CodiceInventario and year(DataInventario) = " & Anno & " "
        End If
        MyCommand.CommandText = g_Comando
        Reader = MyCommand.ExecuteReader

        If Reader.HasRows Then
            Reader.Close()
            Numero = Val(NumeroInventario.Text) + Direzione

            g_Comando = "Select Indice from TabellaInventario where NumeroInventario = " & Numero & " and CodiceInventario = @CodiceInventario and year(DataInventario) = " & Anno & " "
            MyCommand.CommandText = g_Comando
            Reader = MyCommand.ExecuteReader
            If Reader.HasRows Then
                Reader.Read()
                PulisciCampi()
                Indice.Text = Reader("Indice")
                Reader.Close()
                CaricaInventario()
            Else
                Reader.Close()
                PulisciCampi()
                ' A number missing in between is shown as an empty unsaved inventory carrying that
                ' number, ready to be created.
                NumeroInventario.Text = Numero
                AggiornaGriglia()
                SalvaInventario.Enabled = True
            End If
        Else
            Reader.Close()
            If Direzione > 0 Then
                ' No higher number in the year: the query sorts the next year's inventories by
                ' number and only the first row is read. Going backward, it reads the highest
                ' number of the previous year.
                g_Comando = "Select Indice from TabellaInventario where CodiceInventario = @CodiceInventario and year(DataInventario) = " & Anno + 1 & " order by NumeroInventario"
            Else
                g_Comando = "Select Indice from TabellaInventario where CodiceInventario = @CodiceInventario and year(DataInventario) = " & Anno - 1 & " order by NumeroInventario desc"
            End If
            MyCommand.CommandText = g_Comando
            Reader = MyCommand.ExecuteReader
            If Reader.HasRows Then
                Reader.Read()
                PulisciCampi()
                Indice.Text = Reader("Indice")
                Reader.Close()
                CaricaInventario()
            Else
                ' With no inventory in that year either, the shown inventory stays as it is.
                Reader.Close()
            End If
        End If
        MyCommand.Dispose()

        Modificato = False
    End Sub

#End Region

#Region "Procedure"

    ''' <summary>
    ''' Disables the form while a long operation runs ("Blocca") and enables it again
    ''' ("Sblocca"). The menu strip is disabled as a whole, so each item keeps its own state; after
    ''' a realignment the button just used stays off until the next edit enables it again.
    ''' </summary>
    Public Sub BloccaSblocca(ByVal CosaFare As String, ByVal OperazioneEseguita As String)
        If CosaFare = "Blocca" Then
            MenuStrip1.Enabled = False
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            GroupBoxTipoCalcolo.Enabled = False
            GroupBoxMagazzino.Enabled = False
            GroupBoxCampiRinominabili.Enabled = False
            ' Refresh repaints the disabled controls before the long operation occupies the form's
            ' thread.
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
        Else
            MenuStrip1.Enabled = True
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox6.Enabled = True
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            GroupBoxTipoCalcolo.Enabled = True
            GroupBoxMagazzino.Enabled = True
            GroupBoxCampiRinominabili.Enabled = True
            If OperazioneEseguita = "RiallineamentoGiacenza" Then RiallineaMagazzino.Enabled = False
            If OperazioneEseguita = "RiallineamentoPrezzi" Then RiallineaPrezzi.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Writes the counted quantity of one inventory row. Zero is stored as Null.
    ''' </summary>
    Public Sub InserisciQtaEffettiva(ByVal IndiceRiga As Long, ByVal Qta As String)
        Dim MyCommand As New MySqlCommand
        g_Comando = "UPDATE TabellaRigheInventario SET "
        ' Any input that ConvertiInNumero turns into 0 clears the field to Null. Other values go
        ' through Str, so 2.5 is written as 2.5 whatever the regional settings.
        If ConvertiInNumero(Qta) = 0 Then
            g_Comando = g_Comando & "QtaEffettiva = null "
        Else
            g_Comando = g_Comando & "QtaEffettiva = " & Str(ConvertiInNumero(Qta)) & " "
        End If
        g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceRiga) & ""
        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the taxable purchase price of one inventory row. Zero is stored as Null.
    ''' </summary>
    Public Sub InserisciPrezzo(ByVal IndiceRiga As Long, ByVal Prezzo As String)
        Dim MyCommand As New MySqlCommand
        g_Comando = "UPDATE TabellaRigheInventario SET "
        ' The same rule as for the counted quantity: a zero price is stored as Null, which is also
        ' how InserisciRigheInventario stores a missing price.
        If ConvertiInNumero(Prezzo) = 0 Then
            g_Comando = g_Comando & "Prezzo = null "
        Else
            g_Comando = g_Comando & "Prezzo = " & Str(ConvertiInNumero(Prezzo)) & " "
        End If
        g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceRiga) & ""
        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()
    End Sub

    ''' <summary>
    ''' Removes the selected article (every line with its code) from the inventory. Its movement
    ''' goes away at the next realignment, which is enabled again.
    ''' </summary>
    Public Sub CancellaRiga()
        Dim MyCommand As New MySqlCommand

        ' An empty or zero IndiceSelezione means no row is selected.
        If Val(IndiceSelezione.Text) = 0 Then Exit Sub

        ' Column 1 of the current row holds the article code, used both in the question and as the
        ' delete parameter.
        If MsgBox("Attenzione, cancellare l'articolo " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue & " dall'inventario?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        ' The match is on inventory and article code, not on the row's own index.
        g_Comando = "DELETE from TabellaRigheInventario WHERE IndiceInventario = " & Val(Indice.Text) & " and Codice = @Codice "
        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@Codice", CStr(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue))
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()

        ' Clearing the selection makes a repeated call stop at the guard until another row is
        ' chosen.
        IndiceSelezione.Text = ""
        RiallineaMagazzino.Enabled = True
    End Sub

    ''' <summary>
    ''' Keeps one record per form and grid pair in TabellaOrdinamentoGriglia with the grid's current
    ''' sort. It is inserted on the first save and updated afterwards.
    ''' </summary>
    Public Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)

        Dim XMyCommand As New MySqlCommand()
        Dim XMyReader As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia " &
                    "WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"

        XMyCommand.CommandText = g_Comando
        XMyCommand.Connection = ConnessioneDB
        XMyReader = XMyCommand.ExecuteReader()
        XMyReader.Read()

        ' HasRows tells whether the pair already has a record, which chooses between INSERT and
        ' UPDATE.
        If XMyReader.HasRows = False Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeGriglia) & "',"
            ' The column index comes from the grid's SortedColumn, while NomeColonnaDB comes from
            ' the DataPropertyName of the clicked column.
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "',"
            ' Ordinamento stores SortOrder minus 1: Ascending (1) becomes 0 and Descending (2)
            ' becomes 1.
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = '" & ConvertiInStringa(NomeForm) & "', "
            g_Comando = g_Comando & "Griglia = '" & ConvertiInStringa(NomeGriglia) & "', "
            g_Comando = g_Comando & "Colonna = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = '" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "', "
            g_Comando = g_Comando & "Ordinamento = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        End If

        ' The reader is closed before ExecuteNonQuery reuses the same connection.
        XMyReader.Close()

        XMyCommand.CommandText = g_Comando
        XMyCommand.Connection = ConnessioneDB
        XMyCommand.ExecuteNonQuery()
        XMyCommand.Dispose()

    End Sub

#End Region

End Class
