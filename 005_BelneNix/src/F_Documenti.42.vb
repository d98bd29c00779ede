' Covers part of a document-editing form: locking the document, placeholder labels over the bank
' fields, the row-function menu on the Righe grid, and panels that overlay the grid. The lock
' checkbox works in two steps. MouseUp asks for confirmation and saves the new state through
' ScriviSuDBBloccoDocumento, while CheckedChanged only updates the padlock image and which
' controls are enabled through BloccaSbloccaComponentiDocumento. Most field handlers set the
' shared Modificato flag, which QRCode_Click checks before opening its dialog. Row insertion and
' deletion keep the grid, row numbering, related data and totals in step by calling
' RiallineaNumeriRiga, CancellaRigheCorrispondentiAltriDati and CalcolaTotali in a fixed order
' around the grid change.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Security.Cryptography


Partial Public Class F_Documenti
  Inherits System.Windows.Forms.Form

  Private Sub LabelModalitaPrezzi_TextChanged(sender As Object, e As EventArgs) Handles LabelModalitaPrezzi.TextChanged
    ' The literal includes the double-quote characters, so the text must be exactly "IVA INCLUSA"
    ' with quotes to turn olive. Any other text, including an empty one, gives dark gray.
    If LabelModalitaPrezzi.Text = """IVA INCLUSA""" Then LabelModalitaPrezzi.ForeColor = Color.Olive Else LabelModalitaPrezzi.ForeColor = Color.DarkGray
  End Sub
  Private Sub LabelEsigibilitaIva_TextChanged(sender As Object, e As EventArgs) Handles LabelEsigibilitaIva.TextChanged
  End Sub
  ''' <summary>
  ''' This handler runs for every change of Checked, including the reverts made in
  ''' DocumentoBloccato_MouseUp. It therefore only updates the padlock image and control states and
  ''' never writes to the database.
  ''' </summary>
  Private Sub DocumentoBloccato_CheckedChanged(sender As Object, e As EventArgs) Handles DocumentoBloccato.CheckedChanged
    If DocumentoBloccato.Checked = True Then
      DocumentoBloccato.Image = ImmagineLucchettoChiuso.Image
      BloccaSbloccaComponentiDocumento("Blocca")
    Else
      DocumentoBloccato.Image = ImmagineLucchettoAperto.Image
      BloccaSbloccaComponentiDocumento("Sblocca")
    End If
  End Sub
  ''' <summary>
  ''' Checked is read here as the state the click has just produced. Confirming persists that state.
  ''' Declining sets Checked back, which raises CheckedChanged again and restores the image and the
  ''' enabled controls.
  ''' </summary>
  Private Sub DocumentoBloccato_MouseUp(sender As Object, e As MouseEventArgs) Handles DocumentoBloccato.MouseUp
    Dim msg As Boolean
    If DocumentoBloccato.Checked = True Then
      msg = MsgBox("Attenzione, bloccare il documento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes
      If msg = True Then
        ScriviSuDBBloccoDocumento(True)
      Else
        DocumentoBloccato.Checked = False
      End If
    Else
      msg = MsgBox("Attenzione, sbloccare il documento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes
      If msg = True Then
        ScriviSuDBBloccoDocumento(False)
      Else
        DocumentoBloccato.Checked = True
      End If
    End If
  End Sub
  ''' <summary>
  ''' Writes only the lock flag of the row whose Indice matches Val(Indice.Text); Val yields 0 when
  ''' the text is not numeric. The shared g_Comando string is overwritten, and ConnessioneDB must
  ''' already be open for ExecuteNonQuery to run.
  ''' </summary>
  Public Sub ScriviSuDBBloccoDocumento(Bloccato As Boolean)
    Dim MyCommand As New MySqlCommand
    g_Comando = "UPDATE TabellaDocumenti SET "
    g_Comando += "DocumentoBloccato = " & ConvertiTrueFalse(Bloccato) & " "
    g_Comando += "WHERE Indice = " & Val(Indice.Text) & "; "
    MyCommand.CommandText = g_Comando : MyCommand.Connection = ConnessioneDB : MyCommand.ExecuteNonQuery()
    MyCommand.Dispose()
  End Sub
  ''' <summary>
  ''' Only the exact strings "Blocca" and "Sblocca" have any effect; any other value leaves every
  ''' control unchanged. Both branches list the same controls, so a control added to one branch must
  ''' also be added to the other to stay symmetric.
  ''' </summary>
  Public Sub BloccaSbloccaComponentiDocumento(CosaFare As String)
    Select Case CosaFare
      Case "Blocca"
        GroupBox2.Enabled = False
        GroupBox5.Enabled = False
        GroupBox8.Enabled = False
        GroupBox31.Enabled = False
        GroupBox35.Enabled = False
        GroupBox36.Enabled = False
        GroupBox37.Enabled = False
        GroupBoxRitenuta.Enabled = False
        GroupBoxEnasarco.Enabled = False
        GroupBox11.Enabled = False
        TabControl1.Enabled = False
        GroupBoxIntestatario.Enabled = False
        GroupBoxDestinazione.Enabled = False
        GroupBoxCommessa.Enabled = False
        GroupBox39.Enabled = False
        TabBancaPagamento.Enabled = False
        TabControlTotali.Enabled = False
        TabControlVarie.Enabled = False
        VisualizzaOpzioniDocumento.Enabled = False
        Righe.Enabled = False
        Allegati.Enabled = False
        SalvaDocumento.Enabled = False
        CancellaDocumento.Enabled = False
        TrasformaDocumento.Enabled = False
        PanelOFT.Enabled = False
        GroupBoxIntestatarioFatturaSemplificata.Enabled = False
      Case "Sblocca"
        GroupBox2.Enabled = True
        GroupBox5.Enabled = True
        GroupBox8.Enabled = True
        GroupBox31.Enabled = True
        GroupBox35.Enabled = True
        GroupBox36.Enabled = True
        GroupBox37.Enabled = True
        GroupBoxRitenuta.Enabled = True
        GroupBoxEnasarco.Enabled = True
        GroupBox11.Enabled = True
        TabControl1.Enabled = True
        GroupBoxIntestatario.Enabled = True
        GroupBoxDestinazione.Enabled = True
        GroupBoxCommessa.Enabled = True
        GroupBox39.Enabled = True
        TabBancaPagamento.Enabled = True
        TabControlTotali.Enabled = True
        TabControlVarie.Enabled = True
        VisualizzaOpzioniDocumento.Enabled = True
        Righe.Enabled = True
        Allegati.Enabled = True
        SalvaDocumento.Enabled = True
        CancellaDocumento.Enabled = True
        TrasformaDocumento.Enabled = True
        PanelOFT.Enabled = True
        GroupBoxIntestatarioFatturaSemplificata.Enabled = True
      Case Else

    End Select
  End Sub
  ''' <summary>
  ''' Each bank field below repeats one placeholder pattern. Clicking the label hides it and focuses
  ''' the box, and GotFocus hides it and selects any existing text. LostFocus shows the label again
  ''' only when the box is empty. TextChanged shows it only when the box is empty and unfocused, so
  ''' clearing a box from code restores the label. Every text change, including one made by code,
  ''' sets Modificato.
  ''' </summary>
  Private Sub LabelCodiceBanca_Click(sender As Object, e As EventArgs) Handles LabelCodiceBanca.Click
    LabelCodiceBanca.Visible = False
    CodiceBanca.Focus()
  End Sub
  Private Sub CodiceBanca_GotFocus(sender As Object, e As EventArgs) Handles CodiceBanca.GotFocus
    LabelCodiceBanca.Visible = False
    If CodiceBanca.Text <> "" Then CodiceBanca.SelectAll()
  End Sub
  Private Sub CodiceBanca_LostFocus(sender As Object, e As EventArgs) Handles CodiceBanca.LostFocus
    If CodiceBanca.Text = "" Then LabelCodiceBanca.Visible = True Else LabelCodiceBanca.Visible = False
  End Sub
  Private Sub CodiceBanca_TextChanged(sender As Object, e As EventArgs) Handles CodiceBanca.TextChanged
    If (CodiceBanca.Text = "") And CodiceBanca.Focused = False Then LabelCodiceBanca.Visible = True Else LabelCodiceBanca.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelBancaBanca_Click(sender As Object, e As EventArgs) Handles LabelBancaBanca.Click
    LabelBancaBanca.Visible = False
    Banca.Focus()
  End Sub
  Private Sub Banca_GotFocus(sender As Object, e As EventArgs) Handles Banca.GotFocus
    LabelBancaBanca.Visible = False
    If Banca.Text <> "" Then Banca.SelectAll()
  End Sub
  Private Sub Banca_LostFocus(sender As Object, e As EventArgs) Handles Banca.LostFocus
    If Banca.Text = "" Then LabelBancaBanca.Visible = True Else LabelBancaBanca.Visible = False
  End Sub
  Private Sub Banca_TextChanged(sender As Object, e As EventArgs) Handles Banca.TextChanged
    If (Banca.Text = "") And Banca.Focused = False Then LabelBancaBanca.Visible = True Else LabelBancaBanca.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelAgenziaBanca_Click(sender As Object, e As EventArgs) Handles LabelAgenziaBanca.Click
    LabelAgenziaBanca.Visible = False
    Agenzia.Focus()
  End Sub
  Private Sub Agenzia_GotFocus(sender As Object, e As EventArgs) Handles Agenzia.GotFocus
    LabelAgenziaBanca.Visible = False
    If Agenzia.Text <> "" Then Agenzia.SelectAll()
  End Sub
  Private Sub Agenzia_LostFocus(sender As Object, e As EventArgs) Handles Agenzia.LostFocus
    If Agenzia.Text = "" Then LabelAgenziaBanca.Visible = True Else LabelAgenziaBanca.Visible = False
  End Sub
  Private Sub Agenzia_TextChanged(sender As Object, e As EventArgs) Handles Agenzia.TextChanged
    If (Agenzia.Text = "") And Agenzia.Focused = False Then LabelAgenziaBanca.Visible = True Else LabelAgenziaBanca.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelIbanBanca_Click(sender As Object, e As EventArgs) Handles LabelIbanBanca.Click
    LabelIbanBanca.Visible = False
    Iban.Focus()
  End Sub
  Private Sub Iban_GotFocus(sender As Object, e As EventArgs) Handles Iban.GotFocus
    LabelIbanBanca.Visible = False
    If Iban.Text <> "" Then Iban.SelectAll()

    ' Validation happens only on entering the box and only when the trimmed length equals
    ' NumColNumeroLotto; any other length leaves the box white. A failed ValidateIBAN paints it
    ' red, and LostFocus resets it to white, so the red shows only while the box has focus.
    If Len(Trim(Iban.Text)) = NumColNumeroLotto Then
      If Not CheckIban.ValidateIBAN(Trim(Iban.Text)) Then Iban.BackColor = Color.Red Else Iban.BackColor = Color.White
    Else
      Iban.BackColor = Color.White
    End If
  End Sub
  Private Sub Iban_LostFocus(sender As Object, e As EventArgs) Handles Iban.LostFocus
    If Iban.Text = "" Then LabelIbanBanca.Visible = True Else LabelIbanBanca.Visible = False
    Iban.BackColor = Color.White
  End Sub
  Private Sub Iban_TextChanged(sender As Object, e As EventArgs) Handles Iban.TextChanged
    If (Iban.Text = "") And Iban.Focused = False Then LabelIbanBanca.Visible = True Else LabelIbanBanca.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelBicBanca_Click(sender As Object, e As EventArgs) Handles LabelBicBanca.Click
    LabelBicBanca.Visible = False
    Bic.Focus()
  End Sub
  Private Sub Bic_GotFocus(sender As Object, e As EventArgs) Handles Bic.GotFocus
    LabelBicBanca.Visible = False
    If Bic.Text <> "" Then Bic.SelectAll()
  End Sub
  Private Sub Bic_LostFocus(sender As Object, e As EventArgs) Handles Bic.LostFocus
    If Bic.Text = "" Then LabelBicBanca.Visible = True Else LabelBicBanca.Visible = False
  End Sub
  Private Sub Bic_TextChanged(sender As Object, e As EventArgs) Handles Bic.TextChanged
    If (Bic.Text = "") And Bic.Focused = False Then LabelBicBanca.Visible = True Else LabelBicBanca.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelDescrizioneBancaCliente_Click(sender As Object, e As EventArgs) Handles LabelDescrizioneBancaCliente.Click
    LabelDescrizioneBancaCliente.Visible = False
    DescrizioneBancaCliente.Focus()
  End Sub
  Private Sub DescrizioneBancaCliente_GotFocus(sender As Object, e As EventArgs) Handles DescrizioneBancaCliente.GotFocus
    LabelDescrizioneBancaCliente.Visible = False
    If DescrizioneBancaCliente.Text <> "" Then DescrizioneBancaCliente.SelectAll()
  End Sub
  Private Sub DescrizioneBancaCliente_LostFocus(sender As Object, e As EventArgs) Handles DescrizioneBancaCliente.LostFocus
    If DescrizioneBancaCliente.Text = "" Then LabelDescrizioneBancaCliente.Visible = True Else LabelDescrizioneBancaCliente.Visible = False
  End Sub
  Private Sub DescrizioneBancaCliente_TextChanged(sender As Object, e As EventArgs) Handles DescrizioneBancaCliente.TextChanged
    If (DescrizioneBancaCliente.Text = "") And DescrizioneBancaCliente.Focused = False Then LabelDescrizioneBancaCliente.Visible = True Else LabelDescrizioneBancaCliente.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelAgenziaBancaCliente_Click(sender As Object, e As EventArgs) Handles LabelAgenziaBancaCliente.Click
    LabelAgenziaBancaCliente.Visible = False
    AgenziaBancaCliente.Focus()
  End Sub
  Private Sub AgenziaBancaCliente_GotFocus(sender As Object, e As EventArgs) Handles AgenziaBancaCliente.GotFocus
    LabelAgenziaBancaCliente.Visible = False
    If AgenziaBancaCliente.Text <> "" Then AgenziaBancaCliente.SelectAll()
  End Sub
  Private Sub AgenziaBancaCliente_LostFocus(sender As Object, e As EventArgs) Handles AgenziaBancaCliente.LostFocus
    If AgenziaBancaCliente.Text = "" Then LabelAgenziaBancaCliente.Visible = True Else LabelAgenziaBancaCliente.Visible = False
  End Sub
  Private Sub AgenziaBancaCliente_TextChanged(sender As Object, e As EventArgs) Handles AgenziaBancaCliente.TextChanged
    If (AgenziaBancaCliente.Text = "") And AgenziaBancaCliente.Focused = False Then LabelAgenziaBancaCliente.Visible = True Else LabelAgenziaBancaCliente.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelIbanBancaCliente_Click(sender As Object, e As EventArgs) Handles LabelIbanBancaCliente.Click
    LabelIbanBancaCliente.Visible = False
    IbanBancaCliente.Focus()
  End Sub
  Private Sub IbanBancaCliente_GotFocus(sender As Object, e As EventArgs) Handles IbanBancaCliente.GotFocus
    LabelIbanBancaCliente.Visible = False
    If IbanBancaCliente.Text <> "" Then IbanBancaCliente.SelectAll()

    ' Same check as the company IBAN box: it runs only on focus and only when the trimmed length
    ' equals NumColNumeroLotto, and the red is cleared again in LostFocus.
    If Len(Trim(IbanBancaCliente.Text)) = NumColNumeroLotto Then
      If Not CheckIban.ValidateIBAN(Trim(IbanBancaCliente.Text)) Then IbanBancaCliente.BackColor = Color.Red Else IbanBancaCliente.BackColor = Color.White
    Else
      IbanBancaCliente.BackColor = Color.White
    End If
  End Sub
  Private Sub IbanBancaCliente_LostFocus(sender As Object, e As EventArgs) Handles IbanBancaCliente.LostFocus
    If IbanBancaCliente.Text = "" Then LabelIbanBancaCliente.Visible = True Else LabelIbanBancaCliente.Visible = False
    IbanBancaCliente.BackColor = Color.White
  End Sub
  Private Sub IbanBancaCliente_TextChanged(sender As Object, e As EventArgs) Handles IbanBancaCliente.TextChanged
    If (IbanBancaCliente.Text = "") And IbanBancaCliente.Focused = False Then LabelIbanBancaCliente.Visible = True Else LabelIbanBancaCliente.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelBicBancaCliente_Click(sender As Object, e As EventArgs) Handles LabelBicBancaCliente.Click
    LabelBicBancaCliente.Visible = False
    BicBancaCliente.Focus()
  End Sub
  Private Sub BicBancaCliente_GotFocus(sender As Object, e As EventArgs) Handles BicBancaCliente.GotFocus
    LabelBicBancaCliente.Visible = False
    If BicBancaCliente.Text <> "" Then BicBancaCliente.SelectAll()
  End Sub
  Private Sub BicBancaCliente_LostFocus(sender As Object, e As EventArgs) Handles BicBancaCliente.LostFocus
    If BicBancaCliente.Text = "" Then LabelBicBancaCliente.Visible = True Else LabelBicBancaCliente.Visible = False
  End Sub
  Private Sub BicBancaCliente_TextChanged(sender As Object, e As EventArgs) Handles BicBancaCliente.TextChanged
    If (BicBancaCliente.Text = "") And BicBancaCliente.Focused = False Then LabelBicBancaCliente.Visible = True Else LabelBicBancaCliente.Visible = False
    Modificato = True
  End Sub
  Private Sub LabelNoteBancaCliente_Click(sender As Object, e As EventArgs) Handles LabelNoteBancaCliente.Click
    LabelNoteBancaCliente.Visible = False
    NoteBancaCliente.Focus()
  End Sub
  Private Sub NoteBancaCliente_GotFocus(sender As Object, e As EventArgs) Handles NoteBancaCliente.GotFocus
    LabelNoteBancaCliente.Visible = False
    If NoteBancaCliente.Text <> "" Then NoteBancaCliente.SelectAll()
  End Sub
  Private Sub NoteBancaCliente_LostFocus(sender As Object, e As EventArgs) Handles NoteBancaCliente.LostFocus
    If NoteBancaCliente.Text = "" Then LabelNoteBancaCliente.Visible = True Else LabelNoteBancaCliente.Visible = False
  End Sub
  Private Sub NoteBancaCliente_TextChanged(sender As Object, e As EventArgs) Handles NoteBancaCliente.TextChanged
    If (NoteBancaCliente.Text = "") And NoteBancaCliente.Focused = False Then LabelNoteBancaCliente.Visible = True Else LabelNoteBancaCliente.Visible = False
    Modificato = True
  End Sub
  ''' <summary>
  ''' Inverts Checked on each mouse release.
  ''' </summary>
  Private Sub TrasformaDocumento_MouseUp(sender As Object, e As MouseEventArgs) Handles TrasformaDocumento.MouseUp
    If TrasformaDocumento.Checked = True Then TrasformaDocumento.Checked = False Else TrasformaDocumento.Checked = True
  End Sub
  Private Sub LabelListinoInUso_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LabelListinoInUso.LinkClicked
    ' NIENTE LISTINO
    If GroupBoxListinoInUso.Visible = True Then
      GroupBoxListinoInUso.Visible = False
    Else
      ' Opening the price-list panel first disables the articles group. The panel is then placed
      ' at the origin of TabControlVarie, 7 pixels higher, and anchored top-right so it follows
      ' the right edge when the form is resized. Hiding the panel does not call
      ' AbilitaDisabilitaGroupBoxArticoli.
      AbilitaDisabilitaGroupBoxArticoli("Disabilita")
      GroupBoxListinoInUso.Location = New Point(TabControlVarie.Location.X, TabControlVarie.Location.Y - 7)
      GroupBoxListinoInUso.Anchor = AnchorStyles.Top Or AnchorStyles.Right
      GroupBoxListinoInUso.Visible = True
    End If

    ' In both branches the document-parameters panel closes and its button gets the "open" image
    ' back, so this handler never leaves both panels showing.
    VisualizzaOpzioniDocumento.Image = ImmagineApriParametriDocumento.Image
    GroupBoxParametriDocumento.Visible = False
  End Sub
  Private Sub FunzioniRighe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FunzioniRighe.SelectedIndexChanged

    Select Case FunzioniRighe.Text
      Case "Inserisci Riga"
        ' A grid with a single row refuses insertion.
        If Righe.RowCount = 1 Then
          MsgBox("Attenzione, impossibile inserire righe!", vbCritical)
        Else
          Righe.Rows(RigaAttuale).Selected = True
          Dim msg As Boolean = MsgBox("Attenzione, inserire una riga nella posizione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes
          If msg = True Then
            ' Renumbering runs before Rows.Insert, while RigaAttuale still points at the row that
            ' will be pushed down. Insert then places one empty row at that index.
            RiallineaNumeriRiga("Inserimento", RigaAttuale)
            Righe.Rows.Insert(RigaAttuale, 1)

            ColoraPulsanteAltriDati()

            Righe.ClearSelection()
            ' The cursor lands one row above the new row. For example, with RigaAttuale = 3 the
            ' new row is at index 3 and the current cell becomes column 0 of row 2.
            Righe.CurrentCell = Righe(0, RigaAttuale - 1)
            Righe.Focus()

            CalcolaTotali()
          Else
            Righe.ClearSelection()
          End If
          ' Set whether or not the user confirmed the insertion.
          Modificato = True
        End If

      Case "Aggiungi Riga"
        ' Appends one row at the end and puts the cursor on it. When there are more than two rows,
        ' the grid scrolls so the last two are visible; with 10 rows the first displayed index
        ' becomes 8.
        Righe.Rows.Add(1)
        Righe.ClearSelection()

        Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
        Righe.Focus()

        CalcolaTotali()
        If Righe.RowCount > 2 Then Righe.FirstDisplayedScrollingRowIndex = Righe.RowCount - 2


        Modificato = True

      Case "Cancella Riga"
        ' The last grid row can never be deleted, and with a single row nothing is removed. In
        ' both cases totals are still recalculated and Modificato is set once the user confirms.
        If Righe.RowCount > 0 Then
          Righe.Rows(RigaAttuale).Selected = True
          Dim msg As Boolean = MsgBox("Attenzione, cancellare la riga?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes
          If msg = True Then
            If RigaAttuale >= 0 And Righe.RowCount > 1 Then
              If RigaAttuale <> Righe.RowCount - 1 Then
                ' Related data and numbering are updated before RemoveAt, while RigaAttuale still
                ' refers to the row being deleted; after removal the rows below shift up by one.
                CancellaRigheCorrispondentiAltriDati(RigaAttuale)

                RiallineaNumeriRiga("Cancellazione", RigaAttuale)

                Righe.Rows.RemoveAt(RigaAttuale)

                ColoraPulsanteAltriDati()

                Righe.ClearSelection()
              Else
                MsgBox("Attenzione impossibile cancellare l'ultima riga!", vbCritical)
                Righe.ClearSelection()
              End If
            End If
            CalcolaTotali()
            Modificato = True
          Else
            Righe.ClearSelection()
          End If
        End If
        Righe.ClearSelection()
      ' The three calculated-row entries all go through InserisciRigaCalcolata and differ only in
      ' the label string passed.
      Case "Inserisci Rivalsa INPS"
        InserisciRigaCalcolata("Rivalsa INPS")

      Case "Inserisci Contributo Cassa"
        InserisciRigaCalcolata("Contributo cassa")

      Case "Inserisci Macro"
        InserisciRigaCalcolata("Inserisci macro ...")

      Case "Aggiungi saldo precedente"
        If Val(IndiceAnagrafica.Text) <> 0 Then
          ' Needs an account holder (IndiceAnagrafica not zero). The balance from
          ' SaldoPrecedenteAnagrafica is negated; for example, -150 becomes 150. A zero result
          ' adds no rows and shows an information message instead.
          Dim SaldoPrecedenteDaRiga As Double = SaldoPrecedenteAnagrafica(CLng(Val(Indice.Text)), CodiceAnagrafica.Text, CLng(Val(IndiceAnagrafica.Text)), "") * (-1)
          If SaldoPrecedenteDaRiga <> 0 Then
            ' Two rows are added. The description goes into column 1 of the second-to-last row,
            ' and the last row stays empty to receive the cursor. CalcolaTotali runs before the
            ' text is written, and the description row holds only text.
            Righe.Rows.Add(2)
            Righe.ClearSelection()
            CalcolaTotali()
            Cursor = Cursors.WaitCursor
            ' The amount is formatted with g_DecimaliValuta decimals and a euro sign, for example
            ' "Saldo precedente: 150,00 €" with two decimals and Italian regional settings.
            Righe.Rows(Righe.RowCount - 2).Cells(1).Value = "Saldo precedente: " & FormatNumber(SaldoPrecedenteDaRiga, g_DecimaliValuta) & " €"
            Cursor = Cursors.Default
            Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
            Righe.Focus()
            If Righe.RowCount > 2 Then Righe.FirstDisplayedScrollingRowIndex = Righe.RowCount - 2
            Modificato = True

          Else
            MsgBox("Saldo precedente pari a zero!", MsgBoxStyle.Information)
          End If
        Else
          MsgBox("Selezionare l'intestatario del documento!", MsgBoxStyle.Information)
        End If



    End Select
    FunzioniRighe.Text = "-----------------  Funzioni Righe"
  End Sub
  Private Sub VisualizzaNote_Click(sender As Object, e As EventArgs) Handles VisualizzaNote.Click
    ' The notes panel and the accompanying-data panel share the same position and size. Opening
    ' either one hides the other, so at most one of them covers the grid.
    If GroupBoxNoteDocumento.Visible = False Then
      GroupBoxDatiAccompagnatori.Visible = False
      GroupBoxNoteDocumento.Location = New Point(4, 269)
      ' The size grows with the form: width is Me.Width - 229 and height is Me.Height - 441. A
      ' 1280x725 form gives 1051x284. Anchoring all four sides then keeps it resizing with the
      ' form.
      GroupBoxNoteDocumento.Size = New System.Drawing.Size(Me.Width - 1280 + 1051, Me.Height - 725 + 284)
      GroupBoxNoteDocumento.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
      GroupBoxNoteDocumento.Visible = True
      NoteDocumento.Focus()
    Else
      GroupBoxNoteDocumento.Visible = False
      Righe.Focus()
      ' Closing the panel puts the cursor on the first cell of the last grid row.
      Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
    End If
  End Sub
  Private Sub VisualizzaDatiAccompagnatori_Click(sender As Object, e As EventArgs) Handles VisualizzaDatiAccompagnatori.Click
    If GroupBoxDatiAccompagnatori.Visible = False Then
      GroupBoxNoteDocumento.Visible = False
      GroupBoxDatiAccompagnatori.Location = New Point(4, 269)
      ' The back color is copied from GroupBox36 so the panel matches that group.
      GroupBoxDatiAccompagnatori.BackColor = GroupBox36.BackColor
      GroupBoxDatiAccompagnatori.Size = New System.Drawing.Size(Me.Width - 1280 + 1051, Me.Height - 725 + 284)
      GroupBoxDatiAccompagnatori.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
      GroupBoxDatiAccompagnatori.Visible = True
      TrasportoAMezzoDi.Focus()
    Else
      GroupBoxDatiAccompagnatori.Visible = False
      Righe.Focus()
      Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
    End If
  End Sub
  ''' <summary>
  ''' X is the sum of the first four column widths plus 5, and Y is fixed at 273. Widths of 40, 300,
  ''' 60 and 80 give X = 485. With fewer than four columns the method exits before it reads any
  ''' missing column.
  ''' </summary>
  Public Sub PosizionaComboTipoPrezzi()
    ' POSIZIONO LA COMBO DEL TIPO PREZZO/IVA SUBITO DOPO LE INTESTAZIONI DELLE COLONNA SULLA GRIGLIA ARTICOLI
    If Righe.ColumnCount < 4 Then Exit Sub
    ComboPrezziIvaInclusa.Location = New Point(Righe.Columns(0).Width + Righe.Columns(1).Width + Righe.Columns(2).Width + Righe.Columns(3).Width + 5, 273)
  End Sub
  ''' <summary>
  ''' Hiding the preview also clears VisualizzaAnteprima, so the toggle stays in step with the
  ''' viewer's visibility.
  ''' </summary>
  Private Sub LinkLabelChiudiAnteprimaDocumento_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelChiudiAnteprimaDocumento.LinkClicked
    Viewer1.Visible = False
    LinkLabelChiudiAnteprimaDocumento.Visible = False
    VisualizzaAnteprima.Checked = False
  End Sub
  Private Sub VisualizzaAnteprima_Click(sender As Object, e As EventArgs) Handles VisualizzaAnteprima.Click

  End Sub

  Private Sub QRCode_Click(sender As Object, e As EventArgs) Handles QRCode.Click
    ' With unsaved changes, VerificaModificato must return True for the dialog to open; False
    ' stops here and nothing else changes.
    If Modificato = True Then
      If VerificaModificato() = False Then
        Exit Sub
      End If
    End If
    ApertoFormQRCode = True
    ' F_QrCode is the form's default instance. Disposing it before ShowDialog means each call
    ' shows a fresh instance instead of reusing a closed one.
    F_QrCode.Dispose()
    F_QrCode.ShowDialog()
    ' Runs after the modal dialog closes, since ShowDialog blocks until then.
    ActivatedDopoShowDialog(Me)
  End Sub
End Class
