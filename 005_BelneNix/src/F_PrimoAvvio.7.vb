' Drives the start form, and runs in three parts. It saves or clears the form's saved size in an
' ini file in the shared folder. It reads the current user's permission columns from TabellaUtenti
' into global flags, then enables or hides menu items and panels from those flags. It opens the
' lookup-table forms from the menu and turns clicks on the recent-documents and due-dates grids
' into opening the chosen record. SettaPermessiUtente needs ConnessioneDB to be open and g_Utente
' to be set before it is called. The grid handlers pass the chosen record by setting
' g_IndiceDocumento or g_IndiceScadenza before they show the form that handles it.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Math
Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form's size only while it is not maximized. Maximizing instead removes the ini
    ''' file, so no stale normal-state size is left in it.
    ''' </summary>
    Public Sub SalvaDimensioniForm()
        If Me.WindowState <> FormWindowState.Maximized Then
            ' Width and height go to the same section of the same file under two keys, so they are
            ' always written as a pair.
            ScriviSuIni(g_CartellaCondivisa & "\ResizeFormIniziale.ini", "ResizeFormIniziale", "FormAvvioWidth", Me.Width, False)
            ScriviSuIni(g_CartellaCondivisa & "\ResizeFormIniziale.ini", "ResizeFormIniziale", "FormAvvioHeight", Me.Height, False)
        Else
            ' Dir checks that the file exists first, so File.Delete is only called for a file that
            ' is there.
            If Dir(g_CartellaCondivisa & "\ResizeFormIniziale.ini") <> "" Then
                File.Delete(g_CartellaCondivisa & "\ResizeFormIniziale.ini")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads one row of TabellaUtenti for g_Utente, turns each Permessi column into a global flag,
    ''' and then applies all the flags to the menu. A NULL column counts as no permission. The
    ''' second half reads only the globals, so it also reflects flags that earlier code set when no
    ''' row matched.
    ''' </summary>
    Public Sub SettaPermessiUtente()
        Dim XLeggiParamUtente As New MySqlCommand
        ' The user name goes in as a parameter rather than being joined into the SQL text, so
        ' quotes in the name cannot break the query. The shared g_Comando is overwritten here.
        g_Comando = "Select * from TabellaUtenti where NomeUtente = @NomeUtente"
        XLeggiParamUtente.CommandText = g_Comando
        XLeggiParamUtente.Parameters.AddWithValue("@NomeUtente", g_Utente)
        XLeggiParamUtente.Connection = ConnessioneDB
        ' The reader keeps ConnessioneDB busy until it is closed, so no other command can run on
        ' that connection before the Close call further down.
        Dim XReadLeggiParamUtente As MySqlDataReader = XLeggiParamUtente.ExecuteReader()
        ' If no row matches g_Utente, none of the flags below is assigned, and each one keeps
        ' whatever value it had before this call.
        If XReadLeggiParamUtente.HasRows Then
            ' Only the first row is read. If the name were stored twice, the first row returned
            ' decides every permission.
            XReadLeggiParamUtente.Read()
            ' Each column follows the same rule: DBNull gives False, and any other value goes
            ' through Converti10. For example, a user whose PermessiMagazzino is NULL ends up with
            ' the warehouse menu disabled.
            If IsDBNull(XReadLeggiParamUtente.Item("PermessiDocumenti")) Then
                g_PermessiDocumenti = False
            Else
                g_PermessiDocumenti = Converti10(XReadLeggiParamUtente.Item("PermessiDocumenti"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiDocumentiRicercaAvanzata")) Then
                g_PermessiDocumentiRicercaAvanzata = False
            Else
                g_PermessiDocumentiRicercaAvanzata = Converti10(XReadLeggiParamUtente.Item("PermessiDocumentiRicercaAvanzata"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiAnagrafiche")) Then
                g_PermessiAnagrafiche = False
            Else
                g_PermessiAnagrafiche = Converti10(XReadLeggiParamUtente.Item("PermessiAnagrafiche"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiAnagraficheRicercaAvanzata")) Then
                g_PermessiAnagraficheRicercaAvanzata = False
            Else
                g_PermessiAnagraficheRicercaAvanzata = Converti10(XReadLeggiParamUtente.Item("PermessiAnagraficheRicercaAvanzata"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiScadenzario")) Then
                g_PermessiScadenzario = False
            Else
                g_PermessiScadenzario = Converti10(XReadLeggiParamUtente.Item("PermessiScadenzario"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiStatistiche")) Then
                g_PermessiStatistiche = False
            Else
                g_PermessiStatistiche = Converti10(XReadLeggiParamUtente.Item("PermessiStatistiche"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiAnalisi")) Then
                g_PermessiAnalisi = False
            Else
                g_PermessiAnalisi = Converti10(XReadLeggiParamUtente.Item("PermessiAnalisi"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiMagazzino")) Then
                g_PermessiMagazzino = False
            Else
                g_PermessiMagazzino = Converti10(XReadLeggiParamUtente.Item("PermessiMagazzino"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiTabelle")) Then
                g_PermessiTabelle = False
            Else
                g_PermessiTabelle = Converti10(XReadLeggiParamUtente.Item("PermessiTabelle"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiUtility")) Then
                g_PermessiUtility = False
            Else
                g_PermessiUtility = Converti10(XReadLeggiParamUtente.Item("PermessiUtility"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiRegistroELiquidazioneIva")) Then
                g_PermessiRegistroELiquidazioneIva = False
            Else
                g_PermessiRegistroELiquidazioneIva = Converti10(XReadLeggiParamUtente.Item("PermessiRegistroELiquidazioneIva"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiRiba")) Then
                g_PermessiRiba = False
            Else
                g_PermessiRiba = Converti10(XReadLeggiParamUtente.Item("PermessiRiba"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiProvvigioniAgenti")) Then
                g_PermessiProvvigioniAgenti = False
            Else
                g_PermessiProvvigioniAgenti = Converti10(XReadLeggiParamUtente.Item("PermessiProvvigioniAgenti"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiRaggruppamentoDocumenti")) Then
                g_PermessiRaggruppamentoDocumenti = False
            Else
                g_PermessiRaggruppamentoDocumenti = Converti10(XReadLeggiParamUtente.Item("PermessiRaggruppamentoDocumenti"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiBanco")) Then
                g_PermessiBanco = False
            Else
                g_PermessiBanco = Converti10(XReadLeggiParamUtente.Item("PermessiBanco"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiStampaMultiplaDocumenti")) Then
                g_PermessiStampaMultiplaDocumenti = False
            Else
                g_PermessiStampaMultiplaDocumenti = Converti10(XReadLeggiParamUtente.Item("PermessiStampaMultiplaDocumenti"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiPrimaNota")) Then
                g_PermessiPrimaNota = False
            Else
                g_PermessiPrimaNota = Converti10(XReadLeggiParamUtente.Item("PermessiPrimaNota"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiDiarioPresenze")) Then
                g_PermessiDiarioPresenze = False
            Else
                g_PermessiDiarioPresenze = Converti10(XReadLeggiParamUtente.Item("PermessiDiarioPresenze"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiGestioneAutomezziAziendali")) Then
                g_PermessiGestioneAutomezziAziendali = False
            Else
                g_PermessiGestioneAutomezziAziendali = Converti10(XReadLeggiParamUtente.Item("PermessiGestioneAutomezziAziendali"))
            End If


            If IsDBNull(XReadLeggiParamUtente.Item("PermessiStampaEtichette")) Then
                g_PermessiStampaEtichette = False
            Else
                g_PermessiStampaEtichette = Converti10(XReadLeggiParamUtente.Item("PermessiStampaEtichette"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiConsultazioneCommesse")) Then
                g_PermessiConsultazioneCommesse = False
            Else
                g_PermessiConsultazioneCommesse = Converti10(XReadLeggiParamUtente.Item("PermessiConsultazioneCommesse"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiRitenuteDAcconto")) Then
                g_PermessiRitenuteDAcconto = False
            Else
                g_PermessiRitenuteDAcconto = Converti10(XReadLeggiParamUtente.Item("PermessiRitenuteDAcconto"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiSollecitiPagamenti")) Then
                g_PermessiSollecitiPagamenti = False
            Else
                g_PermessiSollecitiPagamenti = Converti10(XReadLeggiParamUtente.Item("PermessiSollecitiPagamenti"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiCalendarioAppuntamenti")) Then
                g_PermessiCalendarioAppuntamenti = False
            Else
                g_PermessiCalendarioAppuntamenti = Converti10(XReadLeggiParamUtente.Item("PermessiCalendarioAppuntamenti"))
            End If

            If IsDBNull(XReadLeggiParamUtente.Item("PermessiInterventi")) Then
                g_PermessiInterventi = False
            Else
                g_PermessiInterventi = Converti10(XReadLeggiParamUtente.Item("PermessiInterventi"))
            End If

        End If
        ' The reader is closed before any control is touched, which frees the connection for the
        ' next command.
        XReadLeggiParamUtente.Close()


        ' Visual Basic ignores case in names, so G_PermessiDocumenti is the same variable as the
        ' g_PermessiDocumenti set above. Every If below sets Enabled both ways, so calling this
        ' again after the permissions change also re-enables items, not only disables them.
        If G_PermessiDocumenti = True Then
            NuovoDocumento.Enabled = True
            NuovoDocumentoFornitore.Enabled = True
            CreazioneMultiplaDocumenti.Enabled = True
            ' Advanced search only matters when documents are allowed. The flags True/False give
            ' StoricoDocumenti enabled, while True/True on advanced search with documents False
            ' still leaves it disabled.
            If G_PermessiDocumentiRicercaAvanzata = True Then
                StoricoDocumenti.Enabled = True
            Else
                StoricoDocumenti.Enabled = False
            End If
            DuplicazioneDocumentiToolStripMenuItem.Enabled = True
            ElencoClientiFornitori.Enabled = True
            ' Electronic invoices, NSO orders and automatic invoice notifications follow the
            ' general documents permission. No separate column controls them.
            FattureElettroniche.Enabled = True
            OrdiniNSOToolStripMenuItem.Enabled = True
            NotificheFEAutomatiche.Enabled = True
        Else
            NuovoDocumento.Enabled = False
            NuovoDocumentoFornitore.Enabled = False
            CreazioneMultiplaDocumenti.Enabled = False
            StoricoDocumenti.Enabled = False
            DuplicazioneDocumentiToolStripMenuItem.Enabled = False
            ElencoClientiFornitori.Enabled = False
            FattureElettroniche.Enabled = False
            OrdiniNSOToolStripMenuItem.Enabled = False
            NotificheFEAutomatiche.Enabled = False
        End If
        ' Uses the same two-level rule as documents. ElencoAnagrafiche needs both the general flag
        ' and the advanced-search flag, while NuovaAnagrafica needs only the general one.
        If G_PermessiAnagrafiche = True Then
            NuovaAnagrafica.Enabled = True
            If G_PermessiAnagraficheRicercaAvanzata = True Then
                ElencoAnagrafiche.Enabled = True
            Else
                ElencoAnagrafiche.Enabled = False
            End If
        Else
            NuovaAnagrafica.Enabled = False
            ElencoAnagrafiche.Enabled = False
        End If
        ' The due-dates panel on the form is hidden rather than disabled, so a user without this
        ' permission does not see the due-date grid at all. The three related menu items are
        ' disabled alongside it.
        If G_PermessiScadenzario = True Then
            GroupBoxInfoScadenze.Visible = True
            Scadenzario.Enabled = True
            StampaSituazioneCompletaPagamentiDocumenti.Enabled = True
            EstrattoContoClientiFornitori.Enabled = True

        Else
            GroupBoxInfoScadenze.Visible = False
            Scadenzario.Enabled = False
            StampaSituazioneCompletaPagamentiDocumenti.Enabled = False
            EstrattoContoClientiFornitori.Enabled = False
        End If
        If G_PermessiStatistiche = True Then
            Statistiche.Enabled = True
        Else
            Statistiche.Enabled = False
        End If
        If G_PermessiPrimaNota = True Then
            PrimaNota.Enabled = True
        Else
            PrimaNota.Enabled = False
        End If
        If G_PermessiAnalisi = True Then
            Analisi.Enabled = True
        Else
            Analisi.Enabled = False
        End If
        ' One flag controls the whole warehouse group, so the top item and each warehouse submenu
        ' entry are switched together.
        If G_PermessiMagazzino = True Then
            Magazzin.Enabled = True
            NuovoArticolo.Enabled = True
            Produzione.Enabled = True
            Inventario.Enabled = True
            Produzione.Enabled = True
            MovimentiSeriale.Enabled = True
            MovimentiMagazzino.Enabled = True
            Inventario.Enabled = True
            RicercaLotti.Enabled = True
            SpostamentoArticoli.Enabled = True
            MovimentiMagazzino.Enabled = True
            EvasioneArticoli.Enabled = True
        Else
            Magazzin.Enabled = False
            NuovoArticolo.Enabled = False
            Produzione.Enabled = False
            Inventario.Enabled = False
            Produzione.Enabled = False
            MovimentiSeriale.Enabled = False
            MovimentiMagazzino.Enabled = False
            Inventario.Enabled = False
            RicercaLotti.Enabled = False
            SpostamentoArticoli.Enabled = False
            MovimentiMagazzino.Enabled = False
            EvasioneArticoli.Enabled = False
        End If
        ' From here on, each permission maps to exactly one menu item, with the same
        ' enable-or-disable pattern.
        If G_PermessiTabelle = True Then
            Tabelle.Enabled = True
        Else
            Tabelle.Enabled = False
        End If
        If G_PermessiUtility = True Then
            Utility.Enabled = True
        Else
            Utility.Enabled = False
        End If
        If G_PermessiRegistroELiquidazioneIva = True Then
            RegistroLiquidazioneIva.Enabled = True
        Else
            RegistroLiquidazioneIva.Enabled = False
        End If
        If G_PermessiRiba = True Then
            RiBa.Enabled = True
        Else
            RiBa.Enabled = False
        End If
        If G_PermessiProvvigioniAgenti = True Then
            ProvvigioniAgenti.Enabled = True
        Else
            ProvvigioniAgenti.Enabled = False
        End If
        If G_PermessiRaggruppamentoDocumenti = True Then
            RaggruppamentoDocumenti.Enabled = True
        Else
            RaggruppamentoDocumenti.Enabled = False
        End If
        If G_PermessiBanco = True Then
            VenditaAlBanco.Enabled = True
        Else
            VenditaAlBanco.Enabled = False
        End If
        If G_PermessiStampaMultiplaDocumenti = True Then
            StampaMultiplaDocumenti.Enabled = True
        Else
            StampaMultiplaDocumenti.Enabled = False
        End If
        If G_PermessiDiarioPresenze = True Then
            DiarioPresenze.Enabled = True
        Else
            DiarioPresenze.Enabled = False
        End If
        If G_PermessiGestioneAutomezziAziendali = True Then
            GestioneAutomezziAziendali.Enabled = True
        Else
            GestioneAutomezziAziendali.Enabled = False
        End If
        If G_PermessiStampaEtichette = True Then
            StampaEtichette.Enabled = True
        Else
            StampaEtichette.Enabled = False
        End If
        If G_PermessiConsultazioneCommesse = True Then
            ConsultaCommesse.Enabled = True
        Else
            ConsultaCommesse.Enabled = False
        End If
        If G_PermessiRitenuteDAcconto = True Then
            RitenuteDAcconto.Enabled = True
        Else
            RitenuteDAcconto.Enabled = False
        End If
        If G_PermessiSollecitiPagamenti = True Then
            SollecitiPagamenti.Enabled = True
        Else
            SollecitiPagamenti.Enabled = False
        End If
        If G_PermessiCalendarioAppuntamenti = True Then
            CalendarioAppuntamenti.Enabled = True
        Else
            CalendarioAppuntamenti.Enabled = False
        End If
        If G_PermessiInterventi = True Then
            GestioneInterventi.Enabled = True
        Else
            GestioneInterventi.Enabled = False
        End If
        If g_PermessiInterventi = False And G_PermessiCalendarioAppuntamenti = False Then
            CalendarioAppuntamenti.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each table handler below follows the same steps. Errors are suppressed, so a failure in Show
    ''' or Focus does not stop the next statement, and the cursor is still reset to Default. The
    ''' form is restored to Normal in case an earlier copy was left minimized. Focus goes to the
    ''' code field only after Show, once the control is on screen and can take it.
    ''' </summary>
    Private Sub BancheToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BancheToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Uses the default instance of the form, so an already open window is brought back rather
        ' than a second one being created.
        F_TabellaBanche.Show()
        F_TabellaBanche.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        F_TabellaBanche.CodiceBanca.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same steps as the banks handler, applied to the VAT codes table.
    ''' </summary>
    Private Sub CodiciIvaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CodiciIvaToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        F_TabellaIva.Show()
        F_TabellaIva.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        F_TabellaIva.Codice.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same steps, applied to the payments table.
    ''' </summary>
    Private Sub PagamentiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PagamentiToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        F_TabellaPagamenti.Show()
        F_TabellaPagamenti.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        F_TabellaPagamenti.Codice.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same steps, applied to the warehouses table. Focus goes to the first warehouse code field.
    ''' </summary>
    Private Sub MagazziniToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MagazziniToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        F_TabellaMagazzini.Show()
        F_TabellaMagazzini.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        F_TabellaMagazzini.CodiceMagazzino01.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same steps, applied to the document types table.
    ''' </summary>
    Private Sub DocumentiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DocumentiToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        F_TabellaDocumenti.Show()
        F_TabellaDocumenti.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        F_TabellaDocumenti.Codice.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same steps, applied to the vehicles table.
    ''' </summary>
    Private Sub AutomezziToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AutomezziToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        F_TabellaAutomezzi.Show()
        F_TabellaAutomezzi.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        F_TabellaAutomezzi.Codice.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same steps, applied to the document wording table.
    ''' </summary>
    Private Sub DicitureDocumentiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DicitureDocumentiToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        F_TabellaDiciture.Show()
        F_TabellaDiciture.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        F_TabellaDiciture.Codice.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same steps, applied to the units of measure table.
    ''' </summary>
    Private Sub UnitàDiMisuraToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UnitàDiMisuraToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        F_TabellaUM.Show()
        F_TabellaUM.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        F_TabellaUM.Codice.Focus()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Clearing the selection on mouse-up and on every selection change keeps the grid from ever
    ''' showing a highlighted row. The grid acts as a list of links rather than a selectable table.
    ''' </summary>
    Private Sub GrigliaUltimiDocumenti_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaUltimiDocumenti.MouseUp
        GrigliaUltimiDocumenti.ClearSelection()
    End Sub
    Private Sub GrigliaUltimiDocumenti_SelectionChanged(sender As Object, e As System.EventArgs) Handles GrigliaUltimiDocumenti.SelectionChanged
        GrigliaUltimiDocumenti.ClearSelection()
    End Sub

    ''' <summary>
    ''' CurrentCellAddress still follows the clicked cell even though the selection is cleared, so
    ''' the column test works on the cell the user just clicked.
    ''' </summary>
    Private Sub GrigliaUltimiDocumenti_Click(sender As Object, e As System.EventArgs) Handles GrigliaUltimiDocumenti.Click
        On Error Resume Next
        If GrigliaUltimiDocumenti.CurrentCellAddress.X = 9 Then
            ' Cell 0 holds the document index. Val turns a blank or non-numeric cell into 0, so
            ' rows without an index do nothing. For example, "125" in cell 0 opens document 125.
            If Val(GrigliaUltimiDocumenti.Rows(GrigliaUltimiDocumenti.CurrentRow.Index).Cells(0).Value) <> 0 Then
                ' The first visible row is stored in PrimaRigaVisualizzataUltimiDocumenti before
                ' the grid loses focus to the document window.
                PrimaRigaVisualizzataUltimiDocumenti = GrigliaUltimiDocumenti.FirstDisplayedScrollingRowIndex
                g_IndiceDocumento = Val(GrigliaUltimiDocumenti.Rows(GrigliaUltimiDocumenti.CurrentRow.Index).Cells(0).FormattedValue)
                Cursor = Cursors.WaitCursor
                ' Closing before showing makes an already open document window come back for the
                ' new g_IndiceDocumento rather than staying on the record it was showing.
                F_Documenti.Close()
                F_Documenti.Show()
                Cursor = Cursors.Default
            End If
        End If
        ' Column 2 opens the full document list, but only on the row whose text is exactly "Altri
        ' documenti ...". Clicks on other rows in column 2 do nothing.
        If GrigliaUltimiDocumenti.CurrentCellAddress.X = 2 And GrigliaUltimiDocumenti.Rows(GrigliaUltimiDocumenti.CurrentRow.Index).Cells(2).FormattedValue = "Altri documenti ..." Then
            F_ElencoDocumenti.Show()
        End If
        On Error GoTo 0
    End Sub

    Private Sub GrigliaUltimiDocumenti_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaUltimiDocumenti.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaUltimiDocumenti_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaUltimiDocumenti.CellMouseMove
        ' And binds tighter than Or, so the test reads as column 9 anywhere, or column 2 only on
        ' row 50. Column 9 on row 3 gives a hand cursor, while column 2 on row 10 gives the
        ' default cursor.
        If e.ColumnIndex = 9 Or e.ColumnIndex = 2 And e.RowIndex = 50 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' As with the documents grid, the due-dates grid never keeps a visible selection.
    ''' </summary>
    Private Sub GrigliaScadenze_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaScadenze.MouseUp
        GrigliaScadenze.ClearSelection()
    End Sub
    Private Sub GrigliaScadenze_SelectionChanged(sender As Object, e As System.EventArgs) Handles GrigliaScadenze.SelectionChanged
        GrigliaScadenze.ClearSelection()
    End Sub

    ''' <summary>
    ''' Column 6 opens the due date whose index is in cell 0. A 0 or blank index does nothing.
    ''' </summary>
    Private Sub GrigliaScadenze_Click(sender As Object, e As System.EventArgs) Handles GrigliaScadenze.Click
        On Error Resume Next
        If GrigliaScadenze.CurrentCellAddress.X = 6 Then
            If Val(GrigliaScadenze.Rows(GrigliaScadenze.CurrentRow.Index).Cells(0).Value) <> 0 Then
                ' The first visible row is stored in PrimaRigaVisualizzataScadenze before the
                ' dialog opens.
                PrimaRigaVisualizzataScadenze = GrigliaScadenze.FirstDisplayedScrollingRowIndex
                g_IndiceScadenza = Val(GrigliaScadenze.Rows(GrigliaScadenze.CurrentRow.Index).Cells(0).FormattedValue)
                ' ShowDialog blocks until the due-date form closes, so the next line runs only
                ' after the user has finished with it.
                F_InserimentoScadenza.ShowDialog()
                ' Runs only after the modal form has closed, passing this form as its argument.
                ActivatedDopoShowDialog(Me)
            End If
        End If
        On Error GoTo 0
    End Sub

    Private Sub GrigliaScadenze_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaScadenze.CellMouseLeave
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Only column 6 reacts to a click, so only column 6 shows the hand cursor, on every row.
    ''' </summary>
    Private Sub GrigliaScadenze_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaScadenze.CellMouseMove
        If e.ColumnIndex = 6 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub



End Class
