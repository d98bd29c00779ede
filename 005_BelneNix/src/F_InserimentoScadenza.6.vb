' Manages the deadline entry and edit form, holding the handlers in this part of the class. Job
' fields are filled by looking up the in-memory TabellaCommesse table, by index or by code.
' Payment-method descriptions are mapped to codes through TabellaPagamenti. Any edit sets the
' shared Modificato flag, and Chiudi_Click consults it before finalising pending payments,
' clearing the g_ deadline globals and closing. Cancella_Click removes the deadline and its linked
' rows in one MySQL batch.
Imports MySql.Data.MySqlClient

Partial Public Class F_InserimentoScadenza
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Tramite selects the lookup key, "Indice" or "Codice"; any other value does nothing. Only the
    ''' first matching row is copied, because of Exit For. When nothing matches,
    ''' PulisciCampiCommessa is called instead.
    ''' </summary>
    Sub CaricaDatiCommessa(ByVal Tramite As String)

        If Tramite = "Indice" Then
            ' Val turns an empty or non-numeric index into 0, so the filter becomes "Indice = 0".
            Dim FoundRows() = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice = " & Val(IndiceCommessa.Text) & "")
            If FoundRows.Count > 0 Then
                For Each Row As DataRow In FoundRows
                    IndiceCommessa.Text = Row("Indice")
                    CodiceCommessa.Text = Row("Codice")
                    ' NonAggiornareCommessa is True only while the description is assigned,
                    ' mirroring NonAggiornareAnagrafica. The DescrizioneCommessa_TextChanged shown
                    ' here does not read it, so Modificato is still set.
                    NonAggiornareCommessa = True
                    DescrizioneCommessa.Text = Row("Descrizione")
                    NonAggiornareCommessa = False
                    AnnotazioniCommessa.Text = Row("Annotazioni")
                    Exit For
                Next Row
            Else
                PulisciCampiCommessa()
            End If
        ElseIf Tramite = "Codice" Then
            ' The code is quoted as a string literal in the DataTable filter expression, unlike
            ' the numeric index lookup above.
            Dim FoundRows2() = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Codice = '" & ConvertiInStringa(CodiceCommessa.Text) & "'")
            If FoundRows2.Count > 0 Then
                For Each Row As DataRow In FoundRows2
                    IndiceCommessa.Text = Row("Indice")
                    CodiceCommessa.Text = Row("Codice")
                    NonAggiornareCommessa = True
                    DescrizioneCommessa.Text = Row("Descrizione")
                    NonAggiornareCommessa = False
                    AnnotazioniCommessa.Text = Row("Annotazioni")
                    Exit For
                Next Row
            Else
                PulisciCampiCommessa()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Enter moves the cursor on to the description field.
    ''' </summary>
    Private Sub CodiceCommessa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceCommessa.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            e.Handled = True
            DescrizioneCommessa.Focus()
        End If

        ' This recomputes the flag just set, with the same result. Keys.Enter is 13, so only the
        ' Enter character is swallowed and every other key reaches the box.
        e.Handled = Convert.ToInt32(e.KeyChar) = (Keys.Enter)

    End Sub

    ''' <summary>
    ''' The lookup by code runs only while no job index is loaded (empty, zero or non-numeric).
    ''' Typing a code for an unlinked deadline fills the remaining fields, while an already linked
    ''' job is not reloaded.
    ''' </summary>
    Private Sub CodiceCommessa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceCommessa.LostFocus
        If Val(IndiceCommessa.Text) = 0 Then
            CaricaDatiCommessa("Codice")
        End If
    End Sub

    Private Sub CodiceCommessa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceCommessa.TextChanged
        Modificato = True
    End Sub

    Private Sub DescrizioneCommessa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescrizioneCommessa.TextChanged
        Modificato = True
    End Sub

    Private Sub AnnotazioniCommessa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnotazioniCommessa.TextChanged
        Modificato = True
    End Sub


    ''' <summary>
    ''' The ID label and window title follow the Indice box. For example, "12" shows "ID: 12" and
    ''' appends "   -   ID: 12" to the title, while an empty or 0 value restores the plain title.
    ''' </summary>
    Private Sub Indice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indice.TextChanged
        If Val(Indice.Text) <> 0 Then
            LabelIndice.Text = "ID: " & Val(Indice.Text)
            Text = "Inserimento / Modifica Scadenza   -   ID: " & Val(Indice.Text)
        Else
            LabelIndice.Text = ""
            Text = "Inserimento / Modifica Scadenza"
        End If
    End Sub

    ''' <summary>
    ''' The calendar dialog exchanges the date through g_DataSelezionata, which is seeded with the
    ''' current text. The field keeps its value if the global comes back empty. On Error Resume Next
    ''' makes any failing step be skipped silently.
    ''' </summary>
    Private Sub LabelDataScadenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDataScadenza.Click
        On Error Resume Next
        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Data.Text = g_DataSelezionata
        End If
        Data.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' LabelDataScadenza acts as a placeholder over the box. Each GotFocus/LostFocus/TextChanged
    ''' trio below follows the same rule: the label is visible only when the box is empty and
    ''' unfocused.
    ''' </summary>
    Private Sub Data_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.GotFocus
        LabelDataScadenza.Visible = False
        If Data.Text <> "" Then
            Data.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The label is updated before normalisation. If ConvertiInData's result fails IsDateCris, the
    ''' text is cleared, and that raises Data_TextChanged, which re-evaluates the label.
    ''' </summary>
    Private Sub Data_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.LostFocus
        If Data.Text = "" Then
            LabelDataScadenza.Visible = True
        Else
            LabelDataScadenza.Visible = False
        End If

        Data.Text = ConvertiInData(Data.Text)
        If IsDateCris(Data.Text) = False Then
            Data.Text = ""
        End If
    End Sub

    Private Sub Data_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Data.TextChanged
        ' The Focused test keeps the placeholder hidden while the user is clearing the box.
        If Data.Text = "" And Data.Focused = False Then
            LabelDataScadenza.Visible = True
        Else
            LabelDataScadenza.Visible = False
        End If
        Modificato = True
    End Sub

    ''' <summary>
    ''' Clicking the placeholder hides it and hands focus to the field it covers; the same holds for
    ''' the other label click handlers.
    ''' </summary>
    Private Sub LabelAnagrafica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAnagrafica.Click
        LabelAnagrafica.Visible = False
        Anagrafica.Focus()
    End Sub

    Private Sub Anagrafica_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anagrafica.GotFocus
        LabelAnagrafica.Visible = False
        If Anagrafica.Text <> "" Then
            Anagrafica.SelectAll()
        End If
    End Sub

    Private Sub Anagrafica_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anagrafica.LostFocus
        If Anagrafica.Text = "" Then
            LabelAnagrafica.Visible = True
        Else
            LabelAnagrafica.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Typing a name by hand unlinks the selected record by clearing IndiceAnagrafica. Code that
    ''' fills the name sets NonAggiornareAnagrafica to keep the index. The placeholder logic runs
    ''' before that early exit, so it applies in both cases.
    ''' </summary>
    Private Sub Anagrafica_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anagrafica.TextChanged
        If Anagrafica.Text = "" And Anagrafica.Focused = False Then
            LabelAnagrafica.Visible = True
        Else
            LabelAnagrafica.Visible = False
        End If
        If NonAggiornareAnagrafica = True Then Exit Sub
        IndiceAnagrafica.Text = ""
        Modificato = True
    End Sub

    Private Sub LabelDescrizione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDescrizione.Click
        LabelDescrizione.Visible = False
        Descrizione.Focus()
    End Sub

    Private Sub Descrizione_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.GotFocus
        LabelDescrizione.Visible = False
        If Descrizione.Text <> "" Then
            Descrizione.SelectAll()
        End If
    End Sub

    Private Sub Descrizione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Descrizione.LostFocus
        If Descrizione.Text = "" Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    Private Sub Descrizione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.TextChanged
        If Descrizione.Text = "" And Descrizione.Focused = False Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
        Modificato = True
    End Sub

    Private Sub LabelRiferimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRiferimento.Click
        LabelRiferimento.Visible = False
        Riferimento.Focus()
    End Sub

    Private Sub Riferimento_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Riferimento.GotFocus
        LabelRiferimento.Visible = False
        If Riferimento.Text <> "" Then
            Riferimento.SelectAll()
        End If
    End Sub

    Private Sub Riferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Riferimento.LostFocus
        If Riferimento.Text = "" Then
            LabelRiferimento.Visible = True
        Else
            LabelRiferimento.Visible = False
        End If
    End Sub

    Private Sub Riferimento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Riferimento.TextChanged
        If Riferimento.Text = "" And Riferimento.Focused = False Then
            LabelRiferimento.Visible = True
        Else
            LabelRiferimento.Visible = False
        End If
        Modificato = True
    End Sub

    Private Sub LabelPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPagamento.Click
        LabelPagamento.Visible = False
        Pagamento.Focus()
    End Sub

    Private Sub Pagamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pagamento.GotFocus
        LabelPagamento.Visible = False
        If Pagamento.Text <> "" Then
            Pagamento.SelectAll()
        End If
    End Sub

    Private Sub Pagamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pagamento.LostFocus
        If Pagamento.Text = "" Then
            LabelPagamento.Visible = True
        Else
            LabelPagamento.Visible = False
        End If
    End Sub

    Private Sub Pagamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pagamento.TextChanged
        If Pagamento.Text = "" And Pagamento.Focused = False Then
            LabelPagamento.Visible = True
        Else
            LabelPagamento.Visible = False
        End If
        Modificato = True
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a new code overwrite the old one. This field has no
    ''' placeholder label.
    ''' </summary>
    Private Sub CodiceBanca_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceBanca.GotFocus
        If CodiceBanca.Text <> "" Then
            CodiceBanca.SelectAll()
        End If
    End Sub

    Private Sub CodiceBanca_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceBanca.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Enter is swallowed here without moving focus, as also in BancaFornitore and IBANFornitore.
    ''' </summary>
    Private Sub Banca_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Banca.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            e.Handled = True
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = (Keys.Enter)
    End Sub

    Private Sub BancaFornitore_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BancaFornitore.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            e.Handled = True
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = (Keys.Enter)
    End Sub

    Private Sub IBANFornitore_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IBANFornitore.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            e.Handled = True
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = (Keys.Enter)
    End Sub

    Private Sub MetodoDiPagamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MetodoDiPagamento.SelectedIndexChanged
        CaricaCodicePagamentoScadenza()
    End Sub

    ''' <summary>
    ''' The code is found by a linear scan of TabellaPagamenti, comparing descriptions
    ''' case-insensitively. The first match wins, and the code stays empty when none matches. For
    ''' example, typing "bonifico" matches a row whose description is "BONIFICO" and copies that
    ''' row's Codice.
    ''' </summary>
    Public Sub CaricaCodicePagamentoScadenza()
        Dim Indice As Integer

        CodicePagamentoScadenza.Text = ""

        For Indice = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Descrizione").ToString) = UCase(ConvertiInStringa(MetodoDiPagamento.Text)) Then
                CodicePagamentoScadenza.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Codice").ToString
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' g_AggiornaF_ScadenzarioInActivated is reset before the modified check, so it stays False
    ''' even when the user cancels and the form remains open.
    ''' </summary>
    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        On Error Resume Next
        g_AggiornaF_ScadenzarioInActivated = False

        ' VerificaModificato returning False keeps the form open with nothing finalised.
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        ' Payments marked for deletion are made definitive before the temporary ones are removed,
        ' and only then are the fields and globals cleared. Under On Error Resume Next, a failing
        ' step is skipped and the close still proceeds.
        ImpostaPagamentiDaCancellareComeDefinitivi()

        CancellaPagamentiTemporanei()

        PulisciCampi()
        ' Every g_ value describing the current deadline is reset, so the next opening of the form
        ' starts empty.
        g_IndiceScadenza = 0
        g_DataScadenza = Nothing
        g_IndiceAnagraficaScadenza = 0
        g_AnagraficaScadenza = ""
        g_DescrizioneScadenza = ""
        g_RiferimentoScadenza = ""
        g_CodiceBancaScadenza = ""
        g_BancaScadenza = ""
        g_CodicePagamentoScadenza = ""
        g_PagamentoScadenza = ""
        g_DareScadenza = 0
        g_AvereScadenza = 0
        g_StatoScadenza = ""

        Close()
        On Error GoTo 0
    End Sub

    Private Sub Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancella.Click
        Dim RisultatoMsg As DialogResult
        Dim DbCommand As New MySqlCommand

        ' Read-only licences get a warning, and nothing is deleted.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
        Else
            ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
            RisultatoMsg = MsgBox("Cancellare la scadenza?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
            If RisultatoMsg = MsgBoxResult.No Then Exit Sub


            ' All deletions go out as one semicolon-separated command on ConnessioneDB. With an
            ' empty Indice, Val yields 0 and the statements target Indice 0.
            g_Comando = "DELETE from TabellaScadenze where Indice = " & Val(Indice.Text) & ";"
            g_Comando = g_Comando & "DELETE from TabellaPagamentiScadenza where IndiceAssociatoScadenza = " & Val(Indice.Text) & ";"

            ' Prima nota movements linked to the deadline are deleted only when their automatic
            ' creation is enabled.
            If g_DisabilitaCreazioneAutomaticaMovimenti = False Then
                g_Comando = g_Comando & "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & Val(Indice.Text) & ";"
            End If

            DbCommand.CommandText = g_Comando
            DbCommand.Connection = ConnessioneDB
            DbCommand.ExecuteNonQuery()
            DbCommand.Dispose()

            ' These flags on F_PrimoAvvio are set after the delete so that its dashboard and
            ' deadline summaries are marked for refresh when it is activated.
            F_PrimoAvvio.AggiornaSituazioneDashboardInActivated = True
            F_PrimoAvvio.AggiornaSituazioneScadenzeInActivated = True

            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione scadenza ID: " & Val(Indice.Text), False)
            End If
            ' The log entry is written only when operation logging is enabled, and the
            ' confirmation dialog is shown before the form closes.
            F_MsgBox.ShowDialog()
            Close()
        End If
    End Sub

    Private Sub MetodoSaldo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MetodoSaldo.SelectedIndexChanged
        CaricaCodiceMetodoSaldo()
    End Sub

    ''' <summary>
    ''' This mirrors CaricaCodicePagamentoScadenza, but for the settlement method and its code box.
    ''' </summary>
    Public Sub CaricaCodiceMetodoSaldo()
        Dim Indice As Integer

        CodiceMetodoSaldo.Text = ""

        For Indice = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Descrizione").ToString) = UCase(ConvertiInStringa(MetodoSaldo.Text)) Then
                CodiceMetodoSaldo.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Codice").ToString
                Exit For
            End If
        Next
    End Sub

    Private Sub Note_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Note.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' The settlement group is editable only when Saldata is checked. When it is disabled, Label5's
    ''' colour is set to the group background, so the label blends in.
    ''' </summary>
    Sub AbilitaDisabilitaGroupBoxSaldo()
        If Saldata.Checked = True Then
            GroupBox2.Enabled = True
            Label5.ForeColor = Color.White
        Else
            GroupBox2.Enabled = False
            Label5.ForeColor = GroupBox2.BackColor
        End If
    End Sub

    Private Sub ImportoPagamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportoPagamento.TextChanged
    End Sub

    ''' <summary>
    ''' While typing, a description not found by EsistenzaDescrizioneMetodoDiPagamento clears the
    ''' code. A valid description does not set the code here; that happens on SelectedIndexChanged.
    ''' </summary>
    Private Sub MetodoDiPagamento_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MetodoDiPagamento.KeyUp
        If EsistenzaDescrizioneMetodoDiPagamento(MetodoDiPagamento.Text) = False Then
            CodicePagamentoScadenza.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This applies the same check to the settlement method, clearing CodiceMetodoSaldo.
    ''' </summary>
    Private Sub MetodoSaldo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MetodoSaldo.KeyUp
        If EsistenzaDescrizioneMetodoDiPagamento(MetodoSaldo.Text) = False Then
            CodiceMetodoSaldo.Text = ""
        End If
    End Sub


End Class
