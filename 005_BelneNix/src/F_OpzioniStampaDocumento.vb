' Lets the user choose, for one document code, which parts of the printout to omit or add and
' which attached conditions to print. On load the form resets every checkbox, fills the conditions
' list from the database, and then restores saved values stored under keys that end with
' F_Documenti.CodiceDocumento.Text. Last, it forces some options off depending on the current
' state of F_Documenti. On closing it writes every option back under the same keys, and it writes
' a log entry only when a checkbox MouseUp set the change flag. F_Documenti must therefore show
' the same document code at load and at close.
Imports MySql.Data.MySqlClient

Public Class F_OpzioniStampaDocumento

    ''' <summary>
    ''' Change flag. Load clears it, only the checkbox MouseUp handlers set it, and FormClosing
    ''' reads it to decide whether to log.
    ''' </summary>
    Private ModificateImpostazioniDiStampaTMP As Boolean

    Private Sub F_OpzioniStampaDocumento_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Boolean.GetHashCode returns 1 for True and 0 for False, so each option is stored as the
        ' integer 1 or 0. For code "FT" this writes key
        ' "F_OpzioniStampaDocumento_NonStamparePrezziSingoli_FT".
        ScriviVarInteger("F_OpzioniStampaDocumento_NonStamparePrezziSingoli_" & F_Documenti.CodiceDocumento.Text, NonStamparePrezziSingoli.Checked.GetHashCode)
        ScriviVarInteger("F_OpzioniStampaDocumento_NonStampareQuantita_" & F_Documenti.CodiceDocumento.Text, NonStampareQuantita.Checked.GetHashCode)
        ScriviVarInteger("F_OpzioniStampaDocumento_NonStampareSeriali_" & F_Documenti.CodiceDocumento.Text, NonStampareSeriali.Checked.GetHashCode)
        ScriviVarInteger("F_OpzioniStampaDocumento_NonStampareCodiceArticolo_" & F_Documenti.CodiceDocumento.Text, NonStampareCodiceArticolo.Checked.GetHashCode)
        ScriviVarInteger("F_OpzioniStampaDocumento_NonStampareTotali_" & F_Documenti.CodiceDocumento.Text, NonStampareTotali.Checked.GetHashCode)
        ScriviVarInteger("F_OpzioniStampaDocumento_StampaTotaliQuantita_" & F_Documenti.CodiceDocumento.Text, StampaTotaliQuantita.Checked.GetHashCode)
        ScriviVarInteger("F_OpzioniStampaDocumento_NonStampareLotti_" & F_Documenti.CodiceDocumento.Text, NonStampareLotti.Checked.GetHashCode)
        ScriviVarInteger("F_OpzioniStampaDocumento_StampaAgente_" & F_Documenti.CodiceDocumento.Text, StampaAgente.Checked.GetHashCode)
        ScriviVarInteger("F_OpzioniStampaDocumento_StampaCodiceAnagrafica_" & F_Documenti.CodiceDocumento.Text, StampaCodiceAnagrafica.Checked.GetHashCode)


        ' Holds the combo's text, which is the empty string when the blank first entry is chosen.
        ScriviVarString("F_OpzioniStampaDocumento_CondizioniDaAllegare_" & F_Documenti.CodiceDocumento.Text, CondizioniDaAllegare.Text)

        ' The options are saved on every close, but the log entry is written only when the user
        ' clicked a checkbox.
        If ModificateImpostazioniDiStampaTMP = True Then
            ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Modifica opzioni di stampa documento (" & F_Documenti.CodiceDocumento.Text & ")", False)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the conditions combo. It clears the text and items and puts an empty entry first,
    ''' so "no conditions" can be chosen. It then adds every name with Indice &gt; 0 in name order,
    ''' using the shared ConnessioneDB, which must already be open.
    ''' </summary>
    Sub CaricaDocumenti()
        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader

        CondizioniDaAllegare.Text = ""
        CondizioniDaAllegare.Items.Clear()
        CondizioniDaAllegare.Items.Add("")

        ' Overwrites the shared g_Comando with this query.
        g_Comando = " select Nome from TabellaCondizioniAllegate where Indice > 0 ORDER by Nome "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows = True Then
            While Rs.Read
                CondizioniDaAllegare.Items.Add(Rs("Nome"))
            End While
        End If
        ' Closes the reader so the shared connection can run other commands.
        Rs.Close()

    End Sub

    Private Sub F_OpzioniStampaDocumento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        ModificateImpostazioniDiStampaTMP = False

        ' Starts from known defaults before the saved values are read, so an option that has never
        ' been saved stays unchecked.
        NonStamparePrezziSingoli.Checked = False
        NonStampareQuantita.Checked = False
        NonStampareSeriali.Checked = False
        NonStampareCodiceArticolo.Checked = False
        NonStampareTotali.Checked = False
        StampaTotaliQuantita.Checked = False
        NonStampareLotti.Checked = False
        StampaAgente.Checked = False
        StampaCodiceAnagrafica.Checked = (False)

        ' Re-enables every checkbox, because the Credito/Debito and Agente rules below may have
        ' disabled some of them when this form instance was shown before.
        NonStamparePrezziSingoli.Enabled = True
        NonStampareQuantita.Enabled = True
        NonStampareSeriali.Enabled = True
        NonStampareCodiceArticolo.Enabled = True
        NonStampareTotali.Enabled = True
        StampaTotaliQuantita.Enabled = True
        NonStampareLotti.Enabled = True
        StampaAgente.Enabled = True
        StampaCodiceAnagrafica.Enabled = True

        ' Must run before the saved selection is restored below, because CaricaDocumenti clears
        ' CondizioniDaAllegare.Text.
        CaricaDocumenti()

        ' Renames the serial-number option to match the configured identifier name; any other
        ' value keeps the designer caption.
        If g_NomeCodiceIdentificativoArticolo = "Seriale" Then NonStampareSeriali.Text = "Non stampare seriali"
        If g_NomeCodiceIdentificativoArticolo = "Matricola" Then NonStampareSeriali.Text = "Non stampare matricole"
        If g_NomeCodiceIdentificativoArticolo = "IMEI" Then NonStampareSeriali.Text = "Non stampare IMEI"

        ' Each stored integer passes through Converti10 to set Checked. The key is the same one
        ' FormClosing writes, built from the current document code.
        NonStamparePrezziSingoli.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_NonStamparePrezziSingoli_" & F_Documenti.CodiceDocumento.Text))
        NonStampareQuantita.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareQuantita_" & F_Documenti.CodiceDocumento.Text))
        NonStampareSeriali.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareSeriali_" & F_Documenti.CodiceDocumento.Text))
        NonStampareCodiceArticolo.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareCodiceArticolo_" & F_Documenti.CodiceDocumento.Text))
        NonStampareTotali.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareTotali_" & F_Documenti.CodiceDocumento.Text))
        StampaTotaliQuantita.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaTotaliQuantita_" & F_Documenti.CodiceDocumento.Text))
        NonStampareLotti.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareLotti_" & F_Documenti.CodiceDocumento.Text))
        StampaAgente.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaAgente_" & F_Documenti.CodiceDocumento.Text))
        StampaCodiceAnagrafica.Checked = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaCodiceAnagrafica_" & F_Documenti.CodiceDocumento.Text))

        CondizioniDaAllegare.Text = LeggiVarString("F_OpzioniStampaDocumento_CondizioniDaAllegare_" & F_Documenti.CodiceDocumento.Text)

        ' Shows the document code and type, for example "FT - Fattura".
        Documento.Text = F_Documenti.CodiceDocumento.Text & " - " & F_Documenti.TipoDocumento.Text

        ' Credit and debit documents override any saved choice. Totals, quantities and unit prices
        ' are always printed and their checkboxes are locked. Because FormClosing saves the
        ' Checked states, False is what gets written back for this code.
        If F_Documenti.CreaCreditoDebito.Text = "Credito" Or F_Documenti.CreaCreditoDebito.Text = "Debito" Then
            NonStampareTotali.Checked = (False)
            NonStampareQuantita.Checked = (False)
            NonStamparePrezziSingoli.Checked = (False)

            NonStampareTotali.Enabled = (False)
            NonStampareQuantita.Enabled = (False)
            NonStamparePrezziSingoli.Enabled = (False)
        End If

        ' When the agent field is hidden on F_Documenti, the agent option is forced off and
        ' locked, and it is saved as off on close.
        If F_Documenti.Agente.Visible = False Then
            StampaAgente.Checked = (False)
            StampaAgente.Enabled = (False)
        End If
    End Sub

    ''' <summary>
    ''' Like the handlers below, this only marks that the user changed something. The values
    ''' themselves are read from the controls when the form closes.
    ''' </summary>
    Private Sub NonStampareTotali_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NonStampareTotali.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

    Private Sub NonStamparePrezziSingoli_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NonStamparePrezziSingoli.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

    Private Sub NonStampareQuantita_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NonStampareQuantita.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

    Private Sub NonStampareSeriali_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NonStampareSeriali.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

    Private Sub NonStampareLotti_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NonStampareLotti.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

    Private Sub NonStampareCodiceArticolo_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NonStampareCodiceArticolo.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

    Private Sub StampaTotaliQuantita_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles StampaTotaliQuantita.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

    Private Sub StampaAgente_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles StampaAgente.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

    Private Sub StampaCodiceAnagrafica_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles StampaCodiceAnagrafica.MouseUp
        ModificateImpostazioniDiStampaTMP = True
    End Sub

End Class
