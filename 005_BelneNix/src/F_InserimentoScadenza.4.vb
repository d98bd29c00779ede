' Runs the window for entering or editing one scadenza record and for recording manual payments
' against it, using the shared ConnessioneDB connection and module-level globals. On load it fills
' the lookup lists. It then either reads the existing row chosen through g_IndiceScadenza or
' resets the scadenza globals for a new entry. When editing, it locks the amount, bank and
' commessa groups. Any status change recolours the status checkboxes through ColoraStato. In the
' payment fields, Enter moves from date to description to method, and Enter in the amount field
' submits through InserisciPagamento_Click, which writes the row, refreshes the payment grid and
' flags the form as modified.
Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class F_InserimentoScadenza
    Inherits System.Windows.Forms.Form

    Private Sub F_InserimentoScadenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        'Carica l'icona del form

        If g_IconaFormImposta = True Then
            Icon = g_IconaForm
        End If

        'Colora Label Obbligatori
        LabelDataScadenza.BackColor = g_ColoreCampiObbligatori
        Data.BackColor = g_ColoreCampiObbligatori
        LabelAnagrafica.BackColor = g_ColoreCampiObbligatori
        Anagrafica.BackColor = g_ColoreCampiObbligatori

        'Il flag va messo a true prima di caricare i dati sulla griglia
        g_AggiornaF_ScadenzarioInActivated = True

        ' PulisciCampi runs before the lookup lists are filled, so every combo loads into empty
        ' fields; the new-entry branch below calls it again.
        PulisciCampi()
        CaricaComboRagioneSociale()
        CaricaPagamenti()
        CaricaCodiciBanche()
        CaricaComboCommesse()


        ' A non-zero g_IndiceScadenza selects edit mode. Both branches reset it to 0, so the next
        ' opening of the form is a new entry unless the global is set again.
        If g_IndiceScadenza <> 0 Then
            Indice.Text = g_IndiceScadenza
            CaricaDatiScadenza()
            Inserisci.Text = "Modifica"
            g_IndiceScadenza = 0
        Else
            PulisciCampi()
            g_IndiceScadenza = 0
            ' For a new entry every scadenza global is cleared, the date defaults to today and the
            ' status defaults to Aperta.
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
            Data.Text = Now.Date
            Inserisci.Text = "Inserisci"
            Aperta.Checked = True
        End If

        ' The order of these three tests matters. If both Dare and Avere are non-zero, the Avere
        ' call runs last and wins. If both are zero, for example 0,00 and 0,00, the third test is
        ' true and the form defaults to Avere.
        If ConvertiInNumero(Dare.Text) <> 0 Then
            AbilitaDisabilitaDareAvere("Abilita Dare")
        End If

        If ConvertiInNumero(Avere.Text) <> 0 Then
            AbilitaDisabilitaDareAvere("Abilita Avere")
        End If

        If ConvertiInNumero(Avere.Text) = 0 And ConvertiInNumero(Dare.Text) = 0 Then
            AbilitaDisabilitaDareAvere("Abilita Avere")
        End If

        ' Tab navigation skips the status and visibility selectors and moves only through the data
        ' fields.
        Aperta.TabStop = False
        Saldata.TabStop = False
        Insoluta.TabStop = False

        AbilitaDare.TabStop = False
        AbilitaAvere.TabStop = False
        Visibile.TabStop = False
        Nascosta.TabStop = False

        CaricaMetodiDiPagamento()
        CaricaConti()
        CancellaPagamentiDaCancellare()
        CancellaPagamentiTemporanei()
        AggiornaGrigliaPagamenti()

        ' From here on, edit mode is tested on Val(Indice.Text), because g_IndiceScadenza has
        ' already been reset to 0.
        If Val(Indice.Text) <> 0 Then
            GroupBoxImporti.Enabled = False
            GroupBox1.Enabled = False
            GroupBoxBancaPropria.Enabled = False
            GroupBoxBancaFornitore.Enabled = False
            GroupBoxCommessa.Enabled = False
            GroupBoxImporti.Enabled = False
        Else
            GroupBoxImporti.Enabled = True
            GroupBox1.Enabled = True
            GroupBoxBancaPropria.Enabled = True
            GroupBoxBancaFornitore.Enabled = True
            GroupBoxCommessa.Enabled = True
            GroupBoxImporti.Enabled = True
        End If


        ' A scadenza linked to a document (IndiceDocumento greater than 0) hides Cancella. An
        ' empty IndiceDocumento gives Val 0, so Cancella stays visible.
        If Val(IndiceDocumento.Text) > 0 Then
            Cancella.Visible = False
        Else
            Cancella.Visible = True
        End If

        'Carica manualmente il conto di pagamento se non esiste la riga del pagamento
        If Val(Indice.Text) <> 0 Then
            Dim ContoTrovato As String
            ' This must follow CaricaConti, which blanks both account combos. The own bank's
            ' account is preferred; the payment code's account is used only when the bank lookup
            ' returns "" and a payment code is filled in.
            ContoTrovato = TrovaDatiBancaPropriaDaCodice(CodiceBanca.Text, "Conto")
            If ContoTrovato = "" And CodicePagamento.Text <> "" Then
                ContoTrovato = TrovaDatiPagamentoDaCodice(CodicePagamento.Text, "Conto")
            End If
            If ContoTrovato <> "" Then
                ContoPagamento.Text = ContoTrovato
                ContoSaldo.Text = ContoTrovato
            End If

        End If

        Data.Focus()

        ' Cleared last, after every field has been filled, so the form opens in an unmodified
        ' state.
        Modificato = False

    End Sub

    Sub CaricaDatiScadenza()
        Dim Comando As New MySqlCommand
        ' Val turns the index text into a number before it is concatenated, so only a number
        ' reaches the query. If no row matches, the fields stay as PulisciCampi left them.
        g_Comando = "Select * from TabellaScadenze where indice = " & Val(Indice.Text) & ""
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Dim DatoFinale As MySqlDataReader = Comando.ExecuteReader()

        If DatoFinale.HasRows Then

            ' Only the first row is read; the index identifies a single scadenza.
            DatoFinale.Read()

            If Not IsDBNull(DatoFinale("IndiceDocumentoAssociato")) Then IndiceDocumento.Text = DatoFinale("IndiceDocumentoAssociato") Else IndiceDocumento.Text = ""
            Data.Text = DatoFinale("Data")

            IndiceAnagrafica.Text = DatoFinale("IndiceAnagrafica")
            ' The flag is true only while the stored name is written into the field.
            NonAggiornareAnagrafica = True
            Anagrafica.Text = DatoFinale("Anagrafica")
            NonAggiornareAnagrafica = False

            Descrizione.Text = DatoFinale("Descrizione255")
            Riferimento.Text = DatoFinale("Riferimento")

            If Not IsDBNull(DatoFinale("CodicePagamento")) Then CodicePagamento.Text = DatoFinale("CodicePagamento") Else CodicePagamento.Text = ""
            ' As with the anagrafica, the flag covers only the assignment of the stored payment
            ' description.
            NonCaricareCodicePagamento = True
            If Not IsDBNull(DatoFinale("Pagamento")) Then Pagamento.Text = DatoFinale("Pagamento") Else Pagamento.Text = ""
            NonCaricareCodicePagamento = False

            If Not IsDBNull(DatoFinale("CodiceBanca")) Then CodiceBanca.Text = DatoFinale("CodiceBanca") Else CodiceBanca.Text = ""
            If Not IsDBNull(DatoFinale("Banca")) Then Banca.Text = DatoFinale("Banca") Else Banca.Text = ""

            ' Null amounts become empty text, while stored amounts are shown with g_DecimaliValuta
            ' decimals.
            If Not IsDBNull(DatoFinale("Dare")) Then Dare.Text = FormatNumber(DatoFinale("Dare"), g_DecimaliValuta) Else Dare.Text = ""
            If Not IsDBNull(DatoFinale("Avere")) Then Avere.Text = FormatNumber(DatoFinale("Avere"), g_DecimaliValuta) Else Avere.Text = ""

            Aperta.Checked = Converti10(DatoFinale("Aperta"))
            Saldata.Checked = Converti10(DatoFinale("Saldata"))
            Insoluta.Checked = Converti10(DatoFinale("Insoluta"))

            Visibile.Checked = Converti10(DatoFinale("Visibile"))
            Nascosta.Checked = Converti10(DatoFinale("Nascosta"))


            If Not IsDBNull(DatoFinale("NoteInterneScadenza")) Then Note.Text = DatoFinale("NoteInterneScadenza") Else Note.Text = ""
            ' A null esigibilità is shown as "Immediata".
            If Not IsDBNull(DatoFinale("EsigibilitaIva")) Then LabelIva.Text = "Esig. iva: " & DatoFinale("EsigibilitaIva") & "" Else LabelIva.Text = "Esig. iva: Immediata"

            ' NonAggiornareCommessa stays true through the whole commessa load, including
            ' CaricaDatiCommessa, and is cleared whichever branch ran.
            NonAggiornareCommessa = True
            If Not IsDBNull(DatoFinale("IndiceCommessa")) Then
                IndiceCommessa.Text = DatoFinale("IndiceCommessa")
                CodiceCommessa.Text = DatoFinale("CodiceCommessa")
                CaricaDatiCommessa("Indice")
            Else
                PulisciCampiCommessa()
            End If
            NonAggiornareCommessa = False

            If Not IsDBNull(DatoFinale("BancaFornitore")) Then BancaFornitore.Text = DatoFinale("BancaFornitore") Else BancaFornitore.Text = ""
            If Not IsDBNull(DatoFinale("IBANFornitore")) Then IBANFornitore.Text = DatoFinale("IBANFornitore") Else IBANFornitore.Text = ""

        End If
        ' The reader is closed before Load continues, because the following queries reuse the same
        ' connection, which can hold only one open reader.
        DatoFinale.Close()

    End Sub

    Sub CaricaConti()

        ' Errors raised inside this routine are skipped instead of being reported.
        On Error Resume Next

        Dim DatoLetto As String
        Dim Comando As New MySqlCommand

        ContoPagamento.Text = ""
        ContoPagamento.Items.Clear()

        ContoSaldo.Text = ""
        ContoSaldo.Items.Clear()

        ' The leading blank item lets either account be left unset. Both combos receive the same
        ' list.
        ContoPagamento.Items.Add("")
        ContoSaldo.Items.Add("")

        ' Only accounts with Indice greater than 0 are listed, sorted by name.
        g_Comando = "Select Conto FROM TabellaContiPrimaNota WHERE Indice > 0 ORDER BY Conto "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Dim Datoletto2 As MySqlDataReader = Comando.ExecuteReader()
        If Datoletto2.HasRows Then
            Do While Datoletto2.Read()
                DatoLetto = Datoletto2("Conto")

                ContoPagamento.Items.Add(DatoLetto)
                ContoSaldo.Items.Add(DatoLetto)

            Loop
        End If
        Datoletto2.Close()

        On Error GoTo 0

    End Sub

    Sub ColoraStato()
        On Error Resume Next

        ' Enabling of the saldo group is refreshed first, on every status change.
        AbilitaDisabilitaGroupBoxSaldo()

        If Saldata.Checked = True Then
            ' A checked Saldata is green and a checked Insoluta or Aperta is dark red (192, 0, 0);
            ' any unchecked box is DimGray.
            Saldata.ForeColor = Color.Green
        Else
            Saldata.ForeColor = Color.DimGray
        End If

        If Insoluta.Checked = True Then
            Insoluta.ForeColor = Color.FromArgb(192, 0, 0)
        Else
            Insoluta.ForeColor = Color.DimGray
        End If

        If Aperta.Checked = True Then
            Aperta.ForeColor = Color.FromArgb(192, 0, 0)
        Else
            Aperta.ForeColor = Color.DimGray
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' All three status handlers call ColoraStato, so a change to any one recolours all three.
    ''' </summary>
    Private Sub Insoluta_CheckedChanged(sender As Object, e As EventArgs) Handles Insoluta.CheckedChanged
        ColoraStato()
    End Sub

    Private Sub Aperta_CheckedChanged(sender As Object, e As EventArgs) Handles Aperta.CheckedChanged
        ColoraStato()
    End Sub

    Private Sub Saldata_CheckedChanged(sender As Object, e As EventArgs) Handles Saldata.CheckedChanged
        ColoraStato()
    End Sub

    Private Sub Dare_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Dare.KeyPress
        Dim NewNum As Short = Asc(e.KeyChar)
        ' Key code 46 is the period; it is replaced with a comma, so either key enters the decimal
        ' comma.
        If NewNum = 46 Then e.KeyChar = ","
    End Sub

    Private Sub Avere_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Avere.KeyPress
        Dim NewNum As Short = Asc(e.KeyChar)
        If NewNum = 46 Then e.KeyChar = ","
    End Sub

    Private Sub DataPagamento_DoubleClick(sender As Object, e As EventArgs) Handles DataPagamento.DoubleClick
        On Error Resume Next

        ' The current date is passed to the calendar through g_DataSelezionata and read back
        ' afterwards. An empty result leaves the field unchanged.
        g_DataSelezionata = DataPagamento.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            DataPagamento.Text = g_DataSelezionata
            DescrizionePagamento.Focus()
        End If

        On Error GoTo 0
    End Sub

    Private Sub DataPagamento_LostFocus(sender As Object, e As EventArgs) Handles DataPagamento.LostFocus
        ' The typed date is normalised through ConvertiInData when the field is left.
        DataPagamento.Text = ConvertiInData(DataPagamento.Text)
    End Sub

    Private Sub ImportoPagamento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ImportoPagamento.KeyPress
        Dim NewNum As Short = Asc(e.KeyChar)

        If NewNum = 46 Then e.KeyChar = ","

        ' Enter submits the payment directly. InserisciPagamento_Click does not use its sender or
        ' e arguments, so placeholders are passed.
        If NewNum = 13 Then InserisciPagamento_Click("", AcceptButton)

        e.Handled = True

        Dim m As Integer
        ' The final Handled value comes from the key code: Enter is swallowed, and any other key,
        ' including the substituted comma, passes through. This overrides the True set just above.
        m = Convert.ToInt32(e.KeyChar)
        If (m = 13) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub DataPagamento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataPagamento.KeyPress
        Dim NewNum As Short = Asc(e.KeyChar)
        ' Enter moves on to the description and is not typed into the field.
        If NewNum = 13 Then DescrizionePagamento.Focus()

        Dim m As Integer
        m = Convert.ToInt32(e.KeyChar)
        If m = 13 Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub DescrizionePagamento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DescrizionePagamento.KeyPress
        Dim NewNum As Short = Asc(e.KeyChar)
        ' Enter moves on to the payment method, continuing the chain that starts at the date
        ' field.
        If NewNum = 13 Then MetodoDiPagamento.Focus()

        e.Handled = True

        Dim m As Integer
        m = Convert.ToInt32(e.KeyChar)
        If (m = 13) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Sub InserisciPagamento_Click(sender As Object, e As EventArgs) Handles InserisciPagamento.Click

        Dim Comando As New MySqlCommand

        ' Validation stops at the first failure: date first, then sign, then the residual limit.
        If Not IsDateCris(DataPagamento.Text) Then
            MsgBox("Attenzione valorizzare correttamente la data!", vbCritical + vbOKOnly)
            DataPagamento.Focus()
            Exit Sub
        End If

        ' Zero is allowed here; only negative amounts are rejected.
        If ConvertiInNumero(ImportoPagamento.Text) < 0 Then
            MsgBox("Attenzione l'importo non può essere negativo!", vbCritical + vbOKOnly)
            Exit Sub
        End If

        ' Both sides are rounded to g_DecimaliValuta before they are compared. With Residuo 100
        ' and Pagato 50 the limit is 150; if CalcolaTotalePagato returns 50 and 120 is entered,
        ' the total is 170, which exceeds 150, so the payment is refused.
        If ConvertiInNumero(FormatNumber(CalcolaTotalePagato() + ConvertiInNumero(ImportoPagamento.Text), g_DecimaliValuta)) > ConvertiInNumero(FormatNumber(ConvertiInNumero(Residuo.Text) + ConvertiInNumero(Pagato.Text), g_DecimaliValuta)) Then
            If AbilitaAvere.Checked Then
                MsgBox("Attenzione il valore inserito supera il residuo da avere!", vbCritical + vbOKOnly)
            Else
                MsgBox("Attenzione il valore inserito supera il residuo da dare!", vbCritical + vbOKOnly)
            End If
            Exit Sub
        End If


        Dim Reader As MySqlDataReader

        ' This lookup decides between editing an existing payment row and adding a new one. An
        ' empty IndicePagamento gives Val 0.
        g_Comando = "Select Indice FROM TabellaPagamentiScadenza where indice = " & Val(IndicePagamento.Text) & " "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Reader = Comando.ExecuteReader

        If Reader.HasRows Then

            ' The reader must be closed before the same connection runs the write below.
            Reader.Close()

            ' An existing payment is not overwritten in place. The old row receives the new values
            ' and is flagged RecordDaCancellare = 1 and RecordTemporaneo = 0, then a copy is
            ' inserted as a temporary row (1, 0). Both statements travel in one command text.
            g_Comando = "UPDATE TabellaPagamentiScadenza SET "
            g_Comando = g_Comando & "IndiceAssociatoScadenza = @IndiceScadenza, "
            g_Comando = g_Comando & "DataPagamento = @DataPagamento, "
            g_Comando = g_Comando & "DescrizionePagamento = @DescrizionePagamento, "
            g_Comando = g_Comando & "ImportoPagamento = @ImportoPagamento, "
            g_Comando = g_Comando & "RecordTemporaneo = 0,"
            g_Comando = g_Comando & "RecordDaCancellare = 1, "
            g_Comando = g_Comando & "TipoRecord = 'Manuale', "
            g_Comando = g_Comando & "EsigibilitaIva = @EsigibilitaIva, "
            g_Comando = g_Comando & "CodicePagamento = @CodicePagamento, "
            g_Comando = g_Comando & "MetodoDiPagamento = @MetodoDiPagamento, "
            g_Comando = g_Comando & "Conto = @Conto "
            g_Comando = g_Comando & "WHERE Indice = @IndicePagamento; "
            g_Comando = g_Comando & "INSERT INTO TabellaPagamentiScadenza (IndiceAssociatoScadenza, DataPagamento, DescrizionePagamento, ImportoPagamento, RecordTemporaneo, RecordDaCancellare, TipoRecord, EsigibilitaIva, CodicePagamento, MetodoDiPagamento, Conto)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@IndiceScadenza, "
            g_Comando = g_Comando & "@DataPagamento, "
            g_Comando = g_Comando & "@DescrizionePagamento, "
            g_Comando = g_Comando & "@ImportoPagamento,"
            g_Comando = g_Comando & "1,"
            g_Comando = g_Comando & "0,"
            g_Comando = g_Comando & "'Manuale', "
            g_Comando = g_Comando & "@EsigibilitaIva, "
            g_Comando = g_Comando & "@CodicePagamento, "
            g_Comando = g_Comando & "@MetodoDiPagamento, "
            g_Comando = g_Comando & "@Conto "
            g_Comando = g_Comando & ");"


        Else

            Reader.Close()

            ' A new payment is inserted as a temporary row (RecordTemporaneo 1, RecordDaCancellare
            ' 0) of type 'Manuale'.
            g_Comando = "INSERT INTO TabellaPagamentiScadenza (IndiceAssociatoScadenza, DataPagamento, DescrizionePagamento, ImportoPagamento, RecordTemporaneo, RecordDaCancellare, TipoRecord, EsigibilitaIva, CodicePagamento, MetodoDiPagamento, Conto)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@IndiceScadenza, "
            g_Comando = g_Comando & "@DataPagamento, "
            g_Comando = g_Comando & "@DescrizionePagamento, "
            g_Comando = g_Comando & "@ImportoPagamento,"
            g_Comando = g_Comando & "1,"
            g_Comando = g_Comando & "0,"
            g_Comando = g_Comando & "'Manuale', "
            g_Comando = g_Comando & "@EsigibilitaIva, "
            g_Comando = g_Comando & "@CodicePagamento, "
            g_Comando = g_Comando & "@MetodoDiPagamento, "
            g_Comando = g_Comando & "@Conto "
            g_Comando = g_Comando & ");"

        End If

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' One parameter set serves both command texts; only the UPDATE references
        ' @IndicePagamento.
        Comando.Parameters.Clear()
        ' For a scadenza not yet saved, Val of the empty Indice gives 0.
        Comando.Parameters.AddWithValue("@IndiceScadenza", Val(Indice.Text))
        Comando.Parameters.AddWithValue("@DataPagamento", ConvertiInDataPerDBMySQL(DateValue(DataPagamento.Text)))
        Comando.Parameters.AddWithValue("@DescrizionePagamento", DescrizionePagamento.Text)
        Comando.Parameters.AddWithValue("@ImportoPagamento", ConvertiInNumero(ImportoPagamento.Text))
        ' The esigibilità is read from the stored scadenza, not from the form.
        Comando.Parameters.AddWithValue("@EsigibilitaIva", TrovaDatiScadenzaDaIndice(Val(Indice.Text), "EsigibilitaIva"))
        Comando.Parameters.AddWithValue("@CodicePagamento", CodicePagamentoScadenza.Text)
        Comando.Parameters.AddWithValue("@MetodoDiPagamento", MetodoDiPagamento.Text)
        Comando.Parameters.AddWithValue("@Conto", ContoPagamento.Text)
        Comando.Parameters.AddWithValue("@IndicePagamento", Val(IndicePagamento.Text))

        Dim numAggiornamenti As Integer
        numAggiornamenti = Comando.ExecuteNonQuery()

        Comando.Dispose()

        ' After the write, the grid is reloaded, the payment fields are cleared, the form is
        ' flagged as modified and focus returns to the date for the next payment.
        AggiornaGrigliaPagamenti()
        PulisciCampiPagamenti()

        Modificato = True

        DataPagamento.Focus()

    End Sub

End Class
