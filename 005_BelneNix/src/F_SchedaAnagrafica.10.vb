' Event handlers and loaders for the contact record form cover credit limit, sex, extra fields,
' automatic code, bank, contact type, VAT, payment terms, discounts and the delivery-address grid.
' Most edit handlers only raise the shared Modificato flag, which the close path checks through
' VerificaModificato before leaving. The combo loaders and the bank and payment lookups all read
' tables of DataSetGenericoDiAppoggio, so those tables must be filled before these routines run.
' The flag NonFareCodiceBancaAssociataSelectedIndexChanged stops the bank combo's handler from
' re-entering while its own text is set. Global variables hand results to other forms, such as the
' chosen record index, a copied record index and label lines.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

#Region "SezioniDatiAnagrafici"
#Region "Fido"
    Private Sub ImportoFido_LostFocus(sender As Object, e As System.EventArgs) Handles ImportoFido.LostFocus
        ' Only a positive amount is kept and rewritten with g_DecimaliValuta decimals. For
        ' example, 1500 with two decimals is shown with two decimal places. Zero, negative, or
        ' text that converts to zero empties the box, so a cleared limit reads as blank rather
        ' than 0.
        If ConvertiInNumero(ImportoFido.Text) > 0 Then
            ImportoFido.Text = FormatNumber(ConvertiInNumero(ImportoFido.Text), g_DecimaliValuta)
        Else
            ImportoFido.Text = ""
        End If
    End Sub
    Private Sub ImportoFido_TextChanged(sender As Object, e As System.EventArgs) Handles ImportoFido.TextChanged
        Modificato = True
    End Sub
    Private Sub NoteFido_TextChanged(sender As Object, e As System.EventArgs) Handles NoteFido.TextChanged
        Modificato = True
    End Sub
    Private Sub MessaggioSuperamentoFido_TextChanged(sender As Object, e As System.EventArgs)
        Modificato = True
    End Sub
#End Region

#Region "Sesso"
    ''' <summary>
    ''' Makes the two checkboxes act like a pair of options. Checking one unchecks the other, but
    ''' unchecking one leaves the other alone, so both can end up empty. The check is done on
    ''' MouseUp, after the click has already changed the Checked state.
    ''' </summary>
    Private Sub Maschio_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Maschio.MouseUp
        If Maschio.Checked = True Then
            Femmina.Checked = False
        End If

    End Sub
    Private Sub Femmina_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Femmina.MouseUp
        If Femmina.Checked = True Then
            Maschio.Checked = False
        End If


    End Sub
#End Region

#Region "GestioneCampiExtra"
    ''' <summary>
    ''' Enter (character code 13) moves the cursor down a fixed chain: Campo1 to Campo9, then Note.
    ''' Each handler below repeats this with the next control.
    ''' </summary>
    Private Sub Campo1_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo1.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Campo2.Focus()
        End If

        ' Marking Enter as handled keeps the text box from processing it itself. Other keys pass
        ' through untouched.
        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Campo2_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo2.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Campo3.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Campo3_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo3.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Campo4.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Campo4_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo4.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Campo5.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Campo5_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo5.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Campo6.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Campo6_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo6.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Campo7.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Campo7_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo7.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Campo8.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Campo8_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo8.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Campo9.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Campo9_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo9.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Note.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub

#End Region
#Region "Codice"
    Private Sub ProponiCodiceAutomaticamente_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ProponiCodiceAutomaticamente.MouseUp
        ' The option is saved as a persistent integer before anything else, so it survives a
        ' restart whichever branch runs below.
        ScriviVarInteger("F_SchedaAnagrafica_ProponiCodiceAutomaticamente", ConvertiTrueFalse(ProponiCodiceAutomaticamente.Checked))
        ' The checks Val(Indice.Text) = 0 limit both branches to a record that has not been saved
        ' yet. A stored record keeps its code whatever the checkbox says.
        If ProponiCodiceAutomaticamente.Checked = True And Codice.Text = "" And Val(Indice.Text) = 0 Then
            'E' un nuovo record e la casella Proponi codice automaticamente e' stata controllata ora, quindi va ricavato subito il codice della nuova anagrafica
            Codice.Text = CalcolaCodiceAnagrafica()
            RagioneSociale.Focus()
        End If
        ' Turning the option off on a new record throws away the proposed code and sends the user
        ' to type one by hand.
        If ProponiCodiceAutomaticamente.Checked = False And Codice.Text <> "" And Val(Indice.Text) = 0 Then
            Codice.Text = ""
            Codice.Focus()
        End If
        ' Toggling the option is a preference, not a data edit, so the change flag is cleared
        ' after the code field may have been rewritten.
        Modificato = False
        ' Mirrors the checkbox into the global so other code can read the current choice without
        ' opening this form.
        g_ProponiCodiceAnagraficaAutomaticamente = ProponiCodiceAutomaticamente.Checked
        If g_DisabilitaLogOperazioni = False Then
            If ProponiCodiceAutomaticamente.Checked = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Proponi codice anagrafica automaticamente: Attivo", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Proponi codice anagrafica automaticamente: Disattivo", False)
            End If
        End If
    End Sub

#End Region

#Region "Banca"
    ''' <summary>
    ''' Fills the bank combo from the Codice column of TabellaBanche. An empty first item lets the
    ''' user pick no bank.
    ''' </summary>
    Public Sub CaricaCodiciBanche()
        CodiceBancaAssociata.Text = ""
        CodiceBancaAssociata.Items.Clear()
        CodiceBancaAssociata.Items.Add("")

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1 Step 1
            CodiceBancaAssociata.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i)("Codice"))
        Next
    End Sub
    ''' <summary>
    ''' Looks up the code currently in the combo and copies bank, branch, IBAN and BIC into the side
    ''' fields. The first matching row wins, and the loop stops there.
    ''' </summary>
    Public Sub CaricaDatiBancaDaCodice()

        'Tramite anagrafica associata: CodiceAnagraficaBancaAssociata carichiamo il codice banca associata, il banca e l'agenzia nei rispettivi campi
        '  e carica l' IBAN nascosto in IBANAssociata che verrà poi copiato nell' iban del giroconto
        'E carica infine anche il BIC-SWIFT della banca associata in BICAssociata
        Dim L_Trovata As Boolean = False

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1 Step 1

            If DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i)("Codice") = CodiceBancaAssociata.Text Then
                ' Writing the combo's Text can raise its SelectedIndexChanged event, which would
                ' call this routine again. The flag makes that handler exit at once until the
                ' fields are filled.
                NonFareCodiceBancaAssociataSelectedIndexChanged = True
                CodiceBancaAssociata.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i)("Codice").ToString
                BancaAssociata.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i)("Banca").ToString
                AgenziaAssociata.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i)("Agenzia").ToString
                IbanAssociata.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i)("Iban").ToString
                BicAssociata.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i)("Bic").ToString
                NonFareCodiceBancaAssociataSelectedIndexChanged = False
                L_Trovata = True
                Exit For

            End If
        Next

        ' A code that is not in the table, including an empty one, clears all five fields under
        ' the same guard. For example, a code typed by hand that no row has leaves the bank
        ' section blank.
        If L_Trovata = False Then
            NonFareCodiceBancaAssociataSelectedIndexChanged = True
            CodiceBancaAssociata.Text = ""
            BancaAssociata.Text = ""
            AgenziaAssociata.Text = ""
            IbanAssociata.Text = ""
            BicAssociata.Text = ""
            NonFareCodiceBancaAssociataSelectedIndexChanged = False


        End If
    End Sub
    Private Sub CodiceBancaAssociata_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CodiceBancaAssociata.SelectedIndexChanged
        ' Returns at once while CaricaDatiBancaDaCodice is filling the combo, so no nested lookup
        ' or false change flag happens.
        If NonFareCodiceBancaAssociataSelectedIndexChanged = True Then Exit Sub

        CaricaDatiBancaDaCodice()

        'Nascondiamo o meno la freccina azzurra che indica che ha un IBAN associato
        If IbanAssociata.Text <> "" Then
            InfoBancaAssociata.Image = ImmagineInfoBlu.Image
            InfoBancaAssociata.Cursor = Cursors.Hand

        Else
            InfoBancaAssociata.Image = ImmagineInfoGrigia.Image
            InfoBancaAssociata.Cursor = Cursors.Default
        End If
        Modificato = True

    End Sub
    Private Sub CodiceBanca_TextChanged(sender As Object, e As System.EventArgs)
        Modificato = True
    End Sub
    ''' <summary>
    ''' Enter moves through the bank fields in a loop: Banca, Agenzia, Iban, Bic, NoteBanca, then
    ''' the bank combo.
    ''' </summary>
    Private Sub Banca_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Banca.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Agenzia.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Banca_TextChanged(sender As Object, e As System.EventArgs) Handles Banca.TextChanged
        Modificato = True
    End Sub
    Private Sub Agenzia_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Agenzia.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Iban.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub

    Private Sub NoteBanca_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NoteBanca.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            CodiceBancaAssociata.Focus()
        End If

        e.Handled = (Keyascii = 13)
    End Sub

    Private Sub Agenzia_TextChanged(sender As Object, e As System.EventArgs) Handles Agenzia.TextChanged
        Modificato = True
    End Sub

    Private Sub Iban_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Iban.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            Bic.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Iban_TextChanged(sender As Object, e As System.EventArgs) Handles Iban.TextChanged
        Modificato = True
    End Sub

    Private Sub Bic_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Bic.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 13 Then
            NoteBanca.Focus()
        End If

        e.Handled = (Keyascii = 13)


    End Sub
    Private Sub Bic_TextChanged(sender As Object, e As System.EventArgs) Handles Bic.TextChanged
        Modificato = True
    End Sub

    Private Sub Sia_TextChanged(sender As Object, e As System.EventArgs)
        Modificato = True
    End Sub
    Private Sub CodiceBancaAssociata_TextChanged(sender As Object, e As System.EventArgs) Handles CodiceBancaAssociata.TextChanged
        Modificato = True
    End Sub

    Private Sub Iban_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Iban.KeyUp
        ' The IBAN is checked while typing only at exactly 27 characters. A failed check turns the
        ' box red. Any other non-empty length stays neutral, because it cannot be checked yet.
        If Len(Iban.Text) = 27 Then
            If CheckIban.ValidateIBAN(Iban.Text) = False Then
                Iban.BackColor = Color.Red
            Else
                Iban.BackColor = Color.WhiteSmoke
            End If
        ElseIf Iban.Text = "" Then
            Iban.BackColor = Color.White
        Else
            Iban.BackColor = Color.WhiteSmoke

        End If

    End Sub
    Private Sub Iban_GotFocus(sender As Object, e As System.EventArgs) Handles Iban.GotFocus
        ' Entering the box resets its color. The KeyUp and LostFocus handlers then recolor it from
        ' the content.
        Iban.BackColor = Color.White
    End Sub
    Private Sub Iban_LostFocus(sender As Object, e As System.EventArgs) Handles Iban.LostFocus
        ' Uses the same three outcomes as KeyUp: red for a failed 27-character check, white for
        ' empty, and neutral for any other text.
        If Len(Iban.Text) = 27 Then
            If CheckIban.ValidateIBAN(Iban.Text) = False Then
                'sbagliato!!
                Iban.BackColor = Color.Red

            Else
                Iban.BackColor = Color.WhiteSmoke
            End If
        Else
            If Iban.Text = "" Then
                'corretto lasciare bianco
                Iban.BackColor = Color.White
            Else
                'sbagliato non verificabile
                Iban.BackColor = Color.WhiteSmoke
            End If
        End If

    End Sub

#End Region

#Region "Tipologia"
    ''' <summary>
    ''' Rebuilds the contact-type grid from scratch. It drops the data source, rows and columns
    ''' first, so repeated calls do not stack extra columns.
    ''' </summary>
    Public Sub CaricaGrigliaTipologieAnagrafiche()

        GrigliaTipologiaAnagrafica.DataSource = Nothing
        GrigliaTipologiaAnagrafica.RowCount = 1
        GrigliaTipologiaAnagrafica.CurrentCell = Nothing
        GrigliaTipologiaAnagrafica.ColumnCount = 0
        GrigliaTipologiaAnagrafica.Refresh()
        ' The first column holds the type label and fills the spare width. The second is a
        ' checkbox column that records whether the type applies.
        Dim FoglioCol0 As New DataGridViewTextBoxColumn()
        FoglioCol0.HeaderText = "Tipologia"
        FoglioCol0.Width = 188
        FoglioCol0.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim FoglioCol1 As New DataGridViewCheckBoxColumn

        FoglioCol1.HeaderText = ""
        FoglioCol1.Width = 30

        GrigliaTipologiaAnagrafica.Columns.Insert(0, FoglioCol0)
        GrigliaTipologiaAnagrafica.Columns.Insert(1, FoglioCol1)

        ' Rows 0 to 3 are the four fixed types, in a fixed order. Other code that reads these rows
        ' by index depends on this order.
        GrigliaTipologiaAnagrafica.Rows.Add(4)

        GrigliaTipologiaAnagrafica.Rows(0).Cells(0).Value = "Cliente"
        GrigliaTipologiaAnagrafica.Rows(1).Cells(0).Value = "Fornitore"
        GrigliaTipologiaAnagrafica.Rows(2).Cells(0).Value = "Vettore"
        GrigliaTipologiaAnagrafica.Rows(3).Cells(0).Value = "Dipendente"

        ' A new grid starts with only Cliente checked.
        GrigliaTipologiaAnagrafica.Rows(0).Cells(1).Value = True
        GrigliaTipologiaAnagrafica.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaTipologiaAnagrafica.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaTipologiaAnagrafica.ClearSelection()

    End Sub
    Private Sub GrigliaTipologiaAnagrafica_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaTipologiaAnagrafica.MouseUp
        ' Errors are ignored here, so a click that leaves no current row, such as a click on the
        ' header, does nothing instead of failing.
        On Error Resume Next
        ' Any click on a row flips its checkbox, whichever column was hit. The selection is then
        ' cleared so no highlight stays.
        If GrigliaTipologiaAnagrafica.Rows(GrigliaTipologiaAnagrafica.CurrentRow.Index).Cells(1).Value = True Then
            GrigliaTipologiaAnagrafica.Rows(GrigliaTipologiaAnagrafica.CurrentRow.Index).Cells(1).Value = False
        Else
            GrigliaTipologiaAnagrafica.Rows(GrigliaTipologiaAnagrafica.CurrentRow.Index).Cells(1).Value = True
        End If

        GrigliaTipologiaAnagrafica.ClearSelection()
        Modificato = True
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Returns True if at least one row is checked. Every row is scanned, and a row whose cell has
    ''' no value counts as unchecked.
    ''' </summary>
    Public Function TipologiaSelezionata() As Boolean
        TipologiaSelezionata = False
        For i = 0 To GrigliaTipologiaAnagrafica.RowCount - 1 Step 1
            If GrigliaTipologiaAnagrafica.Rows(i).Cells(1).Value = True Then
                TipologiaSelezionata = True
            End If
        Next
    End Function
#End Region

#Region "CodiceIva"
    ''' <summary>
    ''' Both VAT combos get the same codes from TabellaIVA, each with an empty first item. Errors
    ''' are ignored, so a missing table leaves only the empty entry.
    ''' </summary>
    Public Sub CaricaCodiciIva()
        On Error Resume Next
        CodiceIva.Text = ""
        CodiceIva.Items.Clear()
        CodiceIva.Text = ""
        IvaSpese.Text = ""
        IvaSpese.Items.Clear()
        IvaSpese.Text = ""

        CodiceIva.Items.Add("")
        IvaSpese.Items.Add("")

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1 Step 1
            CodiceIva.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(i)("Codice"))
            IvaSpese.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(i)("Codice"))
        Next
        On Error GoTo 0

    End Sub

#End Region

#Region "Pagamenti"
    ''' <summary>
    ''' The payment combo shows descriptions, not codes. The matching code is looked up separately
    ''' by CaricaCodicePagamento and kept in CodicePagamento.
    ''' </summary>
    Public Sub CaricaPagamenti()
        On Error Resume Next
        Pagamento.Text = ""
        Pagamento.Items.Clear()
        CodicePagamento.Text = ""
        Pagamento.Items.Add("")

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1 Step 1
            Pagamento.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i)("Descrizione"))
        Next
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Matches the chosen description against TabellaPagamenti without regard to case. For example,
    ''' "rimessa diretta" matches "RIMESSA DIRETTA", and that row's Codice is copied. If nothing
    ''' matches, CodicePagamento keeps its previous value.
    ''' </summary>
    Public Sub CaricaCodicePagamento()
        'Dato il pagamento restituisce il codice pagamento per scriverlo nella tabella
        On Error Resume Next
        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1 Step 1

            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i)("Descrizione")) = UCase(ConvertiInStringa(Pagamento.Text)) Then
                CodicePagamento.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i)("Codice")
                Exit For
            End If
        Next
        On Error GoTo 0
    End Sub
    Private Sub Pagamento_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Pagamento.SelectedIndexChanged
        CaricaCodicePagamento()
        Modificato = True
    End Sub

#End Region

#Region "Sconto"
    Private Sub Sconto2_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Sconto2.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        ' A typed period (code 46) is replaced by a comma, so the decimal separator entered is
        ' always a comma.
        If Keyascii = 46 Then
            e.KeyChar = ","c
        End If

        If Keyascii = 13 Then
            ' This assignment is overwritten by the one below, which gives the same result. Enter
            ' moves from Sconto2 on to the bank section.
            e.Handled = True
            Banca.Focus()
        End If


        e.Handled = (Keyascii = 13)

    End Sub
    Private Sub Sconto1_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Sconto1.KeyPress
        Dim Keyascii As Short = CShort(Asc(e.KeyChar))
        If Keyascii = 46 Then
            e.KeyChar = ","c
        End If

        ' Enter moves from Sconto1 to Sconto2. Any other key, including the comma produced above,
        ' reaches the text box normally.
        If Keyascii = 13 Then
            e.Handled = True
            Sconto2.Focus()
        End If

        e.Handled = (Keyascii = 13)

    End Sub
#End Region

#End Region

#Region "TastoCopiaAnagraficaInDocumento_Click"

    Private Sub InserisciAnagraficaInDocumento_Click(sender As Object, e As System.EventArgs) Handles InserisciAnagraficaInDocumento.Click
        On Error Resume Next
        'Chiude la scheda anagrafica e imposta il g_IndiceAnagrafica, che poi prende il form chiamante per recuperare i dati dell'anagrafica
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If
        ' Val of an empty index gives 0, so closing a record that was never saved passes 0 to the
        ' caller.
        g_IndiceAnagrafica = Val(Indice.Text)
        Me.Close()

        On Error GoTo 0
    End Sub
    Private Sub CopiaAnagrafica_Click(sender As Object, e As System.EventArgs) Handles CopiaAnagrafica.Click
        ' Only stores the current record index in a global. Nothing is copied at this point.
        g_IndiceAnagraficaCopiata = Val(Indice.Text)
    End Sub


    Private Sub Sconto2_LostFocus(sender As Object, e As System.EventArgs) Handles Sconto2.LostFocus
        ' The text is normalized through ConvertiInNumero, and a result of "0" is shown as blank.
        ' An empty discount and a zero discount therefore look the same.
        Sconto2.Text = ConvertiInNumero(Sconto2.Text)
        If Sconto2.Text = "0" Then
            Sconto2.Text = ""
        End If
    End Sub
    Private Sub Sconto2_TextChanged(sender As Object, e As System.EventArgs) Handles Sconto2.TextChanged
        Modificato = True
    End Sub

    Private Sub Sconto1_LostFocus(sender As Object, e As System.EventArgs) Handles Sconto1.LostFocus
        Sconto1.Text = ConvertiInNumero(Sconto1.Text)
        If Sconto1.Text = "0" Then
            Sconto1.Text = ""
        End If
    End Sub
    Private Sub Sconto1_TextChanged(sender As Object, e As System.EventArgs) Handles Sconto1.TextChanged
        Modificato = True
    End Sub

    Private Sub Listino_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Listino.SelectedIndexChanged
        Modificato = True
    End Sub

    Private Sub CodiceIva_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CodiceIva.SelectedIndexChanged
        Modificato = True
        ' Besides marking the change, the VAT wording label is refreshed from the new code every
        ' time the selection changes.
        DicituraIva.Text = TrovaDicituraInStampaCodiceIva(CodiceIva.Text)
    End Sub

    Private Sub ResetCampiDestinazione_Click(sender As Object, e As System.EventArgs) Handles ResetCampiDestinazione.Click
        PulisciCampiDestinazione()
    End Sub

    Private Sub StampaFoglioAdesivoPerPacchi_Click(sender As Object, e As System.EventArgs) Handles StampaFoglioAdesivoPerPacchi.Click

        ' The label needs at least a company name, so the dialog never opens without one.
        If RagioneSocialeDestinazione.Text = "" Then
            MsgBox("Attenzione, selezionare la destinazione o valorizzare manualmente la ragione sociale!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The label lines go into globals before ShowDialog, so they are in place when the label
        ' form opens.
        g_RagioneSocialeEtichettePacchi = RagioneSocialeDestinazione.Text

        g_Riga1EtichettePacchi = IndirizzoDestinazione.Text

        'Carica le righe da stampare sulle etichette pacchi
        If Trim(ProvinciaDestinazione.Text) <> "" Then
            g_Riga2EtichettePacchi = CapDestinazione.Text + " " + ComuneDestinazione.Text + " (" + ProvinciaDestinazione.Text + ")"
        Else
            g_Riga2EtichettePacchi = CapDestinazione.Text + " " + ComuneDestinazione.Text
        End If
        g_Riga3EtichettePacchi = NoteDestinazione.Text

        'Stampa le etichette pacchi
        F_Etichette.ShowDialog()

    End Sub

#Region "DimensionaGriglia"
    ''' <summary>
    ''' Rebuilds the delivery-address grid with twelve columns whose positions are fixed. Code that
    ''' reads cells by index depends on this order.
    ''' </summary>
    Public Sub DimensionaGriglia()

        ' The grid is hidden while its columns are replaced and shown again at the end of the
        ' routine.
        Griglia.Visible = False
        Dim Immagine As Image

        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' With automatic columns off, binding a data source later cannot add columns beyond the
        ' twelve defined here.
        Griglia.AutoGenerateColumns = False

        Dim GrigliaCol0 As New DataGridViewTextBoxColumn()
        GrigliaCol0.HeaderText = "Codice"
        GrigliaCol0.DefaultCellStyle.BackColor = Color.WhiteSmoke
        GrigliaCol0.Width = 60


        Dim GrigliaCol1 As New DataGridViewTextBoxColumn()
        GrigliaCol1.HeaderText = "Denominazione"
        GrigliaCol1.DefaultCellStyle.BackColor = Color.WhiteSmoke
        GrigliaCol1.Width = 175

        Dim GrigliaCol2 As New DataGridViewTextBoxColumn()
        GrigliaCol2.HeaderText = "Indirizzo"
        GrigliaCol2.Width = 240
        GrigliaCol2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim GrigliaCol3 As New DataGridViewTextBoxColumn()
        GrigliaCol3.HeaderText = "CapDestinazione"
        GrigliaCol3.Width = 100

        Dim GrigliaCol4 As New DataGridViewTextBoxColumn()
        GrigliaCol4.HeaderText = "ComuneDestinazione"
        GrigliaCol4.Width = 100

        Dim GrigliaCol5 As New DataGridViewTextBoxColumn()
        GrigliaCol5.HeaderText = "ProvinciaDestinazione"
        GrigliaCol5.Width = 100

        Dim GrigliaCol6 As New DataGridViewTextBoxColumn()
        GrigliaCol6.HeaderText = "StatoDestinazione"
        GrigliaCol6.Width = 100

        Dim GrigliaCol7 As New DataGridViewTextBoxColumn()
        GrigliaCol7.HeaderText = "TelefonoDestinazione"
        GrigliaCol7.Width = 100

        Dim GrigliaCol8 As New DataGridViewTextBoxColumn()
        GrigliaCol8.HeaderText = "NoteDestinazione"
        GrigliaCol8.Width = 100

        ' Column 9 shows the same button image in every row, taken from PulsantePerImmagine. It
        ' has no data binding.
        Dim GrigliaCol9 As New DataGridViewImageColumn()
        Immagine = PulsantePerImmagine.Image
        GrigliaCol9.Image = Immagine
        GrigliaCol9.DataPropertyName = ""
        GrigliaCol9.HeaderText = ""
        GrigliaCol9.Name = ""
        GrigliaCol9.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GrigliaCol9.Width = 30

        Dim GrigliaCol10 As New DataGridViewCheckBoxColumn

        ' Column 10 is the only column bound by DataPropertyName, to the Predefinita field. It
        ' marks the default address.
        GrigliaCol10.DataPropertyName = "Predefinita"
        GrigliaCol10.HeaderText = "Pr."
        GrigliaCol10.Name = "Predefinita"
        GrigliaCol10.DefaultCellStyle.BackColor = Color.LightGray
        GrigliaCol10.Width = 30

        Dim GrigliaCol11 As New DataGridViewTextBoxColumn()
        GrigliaCol11.HeaderText = "ZoneDestinazione"
        GrigliaCol11.Width = 100

        Griglia.Columns.Insert(0, GrigliaCol0)
        Griglia.Columns.Insert(1, GrigliaCol1)
        Griglia.Columns.Insert(2, GrigliaCol2)
        Griglia.Columns.Insert(3, GrigliaCol3)
        Griglia.Columns.Insert(4, GrigliaCol4)
        Griglia.Columns.Insert(5, GrigliaCol5)
        Griglia.Columns.Insert(6, GrigliaCol6)
        Griglia.Columns.Insert(7, GrigliaCol7)
        Griglia.Columns.Insert(8, GrigliaCol8)
        Griglia.Columns.Insert(9, GrigliaCol9)
        Griglia.Columns.Insert(10, GrigliaCol10)
        Griglia.Columns.Insert(11, GrigliaCol11)

        ' Columns 3 to 8 and 11 hold the address details and zone. They stay in the grid as hidden
        ' storage for each row, while only code, name, address, button and default flag are shown.
        Griglia.Columns(3).Visible = False
        Griglia.Columns(4).Visible = False
        Griglia.Columns(5).Visible = False
        Griglia.Columns(6).Visible = False
        Griglia.Columns(7).Visible = False
        Griglia.Columns(8).Visible = False
        Griglia.Columns(11).Visible = False
        ' Sorting is turned off on every column, so the row order stays as loaded.
        For i = 0 To Griglia.ColumnCount - 1 Step 1
            Griglia.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

        Next
        Griglia.Visible = True

        ' Clears the field that tracks the chosen grid row, since the rebuilt grid has no
        ' selection.
        RigaSelezionata.Text = ""

        Griglia.ClearSelection()

    End Sub
#End Region
#End Region
End Class
