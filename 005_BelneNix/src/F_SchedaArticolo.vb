' Saves the article shown on this form to TabellaArticoli. It updates the row whose index is in
' the Indice box, or inserts a new row when no row has that index (Val of the box gives 0 for a
' new article). One click handler runs a chain of validation checks, and any one of them can stop
' the save with a message. It then builds a single SQL statement: numbers are inlined as literals
' and text values are bound as named parameters, using the same names in both the UPDATE and the
' INSERT form. After the write it finds the article's index, saves its image and warehouse totals,
' refreshes cached datasets, optionally copies components and opening stock, logs the operation
' and reloads the form. The form flags ArticoloCreato, ArticoloModificato, RegistrazioneCompletata
' and Modificato, plus several globals, carry the outcome to later steps and to other forms.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the save button. Every validation check runs first, and each failing one returns
    ''' before the cursor, the status indicator or any table row is touched. From then on the method
    ''' runs straight through, so each later step can rely on a written row. For a new article it
    ''' can also rely on an index written back into Indice.Text. Throughout, a zero from
    ''' Val(Indice.Text), including an empty box, stands for a new article.
    ''' </summary>
    Private Sub SalvaArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaArticolo.Click

        ' Index of a newly inserted article, read back after the INSERT. It stays 0 if that lookup
        ' returns no row.
        Dim LastArticleAdded As Integer
        ' The same command object carries the existence query, then the UPDATE or INSERT with its
        ' parameters, and finally the lookup of the new index.
        Dim comando As New MySqlCommand
        ' Used for both the existence check and the new-index lookup. Each reader must be closed
        ' before the next command runs on the same connection.
        Dim Reader As MySqlDataReader

        ' si controllano eventuali dati obbligatori non inseriti e si blocca il salvataggio
        If ControllaCampi() = False Then
            Exit Sub
        End If

        ' The read-only licence type blocks saving here. This happens after the field checks and
        ' before any duplicate query reaches the database.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' A code already used by a dicitura blocks the save, so article codes and dicitura codes
        ' never overlap through this form.
        If EsistenzaCodiceDicitura(Codice.Text) Then
            MsgBox("Attenzione esiste già una dicitura con questo codice: """ & Codice.Text & """." & Chr(13) & "Impossibile memorizzare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The literal and True are passed unchanged to EsistenzaCodiceArticolo. A True result
        ' stops the save before anything is written.
        If EsistenzaCodiceArticolo("Non caricare indice", True) Then
            MsgBox("Attenzione esiste già un articolo in magazzino con questo codice: """ & Codice.Text & """. Impossibile memorizzare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The barcode check is also driven by the code text, and the message quotes Codice.Text as
        ' the clashing barcode.
        If EsistenzaCodiceCodiceABarre("Non caricare indice") Then
            MsgBox("Attenzione esiste già un articolo in magazzino con questo codice a barre: """ & Codice.Text & """. Impossibile memorizzare!", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' This check and the next one block a code change once the article is referenced by
        ' movements or by a bill of materials. Those references therefore keep pointing at a code
        ' that still exists.
        If ModificatoCodiceArticoloConMovimenti() Then
            MsgBox("Attenzione, non è possibile modificare il codice all'articolo in quanto esistono già dei movimenti ad esso associati!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If ModificatoCodiceArticoloConEsistenzaInDistintaBase() Then
            MsgBox("Attenzione, non è possibile modificare il codice all'articolo in quanto questo articolo fa parte di una distinta base!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The codes held in g_CodiceRigaRivalsaINPS and g_CodiceRigaContributoCassaPrevidenziale
        ' are reserved. Both sides are upper-cased, so "abc" is rejected when the reserved code is
        ' "ABC".
        If UCase(Codice.Text) = UCase(g_CodiceRigaRivalsaINPS) Or UCase(Codice.Text) = UCase(g_CodiceRigaContributoCassaPrevidenziale) Then
            MsgBox("Attenzione, codice articolo non valido!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Confirmation is asked only when editing an existing article and only if
        ' NoMSGConfermaOperazione is False. New articles save without a prompt. Answering No
        ' returns before anything has changed.
        If Val(Indice.Text) <> 0 Then
            If NoMSGConfermaOperazione = False Then
                If MsgBox("Attenzione salvare le modifiche apportate all'articolo selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' Only new articles have their code trimmed here. The INSERT binds Trim(Codice.Text)
        ' again, while the UPDATE binds the text as it stands.
        If Val(Indice.Text) = 0 Then
            Codice.Text = Trim(Codice.Text)
        End If

        ' For a new article with an empty warehouse grid, the grid is filled first so that
        ' SalvaSituazioneMagazzini later has rows to save.
        If Val(Indice.Text) = 0 And GrigliaMagazzini.RowCount = 0 Then
            AggiornaGrigliaMagazzini()
        End If

        ' When an existing article is marked as present in all warehouses, column 3 of every grid
        ' row is set to 1 before the totals are saved.
        If Val(Indice.Text) > 0 Then
            If InTuttiIMagazzini.Checked = True Then
                For I As Integer = 0 To GrigliaMagazzini.RowCount - 1 Step 1
                    GrigliaMagazzini.Rows(I).Cells(3).Value = 1
                Next
            End If
        End If

        ' The description is cleaned once, here. The Descrizione255 length test, the log entry and
        ' the parameters below all work on this cleaned text.
        Descrizione.Text = PulisciStringaDaCaratteriSpeciali(Descrizione.Text)

        ' Each discount text box is converted by CalcolaValorePercentualeDaTesto and written into
        ' the matching numeric Sconto1 box, which the SQL below reads. The typed text itself is
        ' also stored, through the ScontoXxxTEXT parameters.
        Sconto1Acquisto.Text = CalcolaValorePercentualeDaTesto(ScontoAcquistoTEXT.Text)
        Sconto1Vendita1.Text = CalcolaValorePercentualeDaTesto(ScontoVendita1TEXT.Text)
        Sconto1Vendita2.Text = CalcolaValorePercentualeDaTesto(ScontoVendita2TEXT.Text)
        Sconto1Vendita3.Text = CalcolaValorePercentualeDaTesto(ScontoVendita3TEXT.Text)
        Sconto1Vendita4.Text = CalcolaValorePercentualeDaTesto(ScontoVendita4TEXT.Text)
        Sconto1Vendita5.Text = CalcolaValorePercentualeDaTesto(ScontoVendita5TEXT.Text)

        ' Semaforo("Rosso") here and Semaforo("Verde") at the end bracket the database work. The
        ' wait cursor set just below is likewise reset only at the end.
        Semaforo("Rosso")

        ' Starts the form's background worker. BackgroundWorker.RunWorkerAsync throws
        ' InvalidOperationException if the worker is still busy from an earlier run.
        BackgroundWorker1.RunWorkerAsync()
        Me.Cursor = Cursors.WaitCursor

        ' Builds a pipe-delimited list from column 0 of the barcode grid, with a pipe before the
        ' first code and after every code. For example, rows "A" and "B" give "|A|B|". An empty
        ' grid leaves "", which is bound to @CodiciAggiuntivi as an empty string.
        Dim CodiciABarreAggiuntivi As String = ""
        For i2 As Integer = 0 To GrigliaCodiciABarre.RowCount - 1 Step 1
            If CodiciABarreAggiuntivi = "" Then
                CodiciABarreAggiuntivi = "|" & GrigliaCodiciABarre.Rows(i2).Cells(0).FormattedValue & "|"
            Else
                CodiciABarreAggiuntivi = CodiciABarreAggiuntivi & GrigliaCodiciABarre.Rows(i2).Cells(0).FormattedValue & "|"
            End If
        Next

        ' Keeps only the first 255 characters, so any codes beyond that point are dropped or cut
        ' short.
        If CodiciABarreAggiuntivi.Length > 255 Then
            CodiciABarreAggiuntivi = CodiciABarreAggiuntivi.Substring(0, 255)
        End If

        ' Both flags are reset, and exactly one of them is set by the branch below. ArticoloCreato
        ' later decides how the index is found, whether opening stock is posted and which log text
        ' is written.
        ArticoloCreato = False
        ArticoloModificato = False

        ' Whether the row exists is decided by this query, not by Val(Indice.Text) alone. Index 0,
        ' or an index with no matching row, both lead to the INSERT branch.
        g_Comando = "Select Indice FROM TabellaArticoli where indice = " & Val(Indice.Text) & " "
        comando.CommandText = g_Comando
        comando.Connection = ConnessioneDB
        Reader = comando.ExecuteReader

        ' The reader stays open through both branches. Only the SQL text and the @Codice parameter
        ' are built inside them, and the reader is closed before the statement is executed.
        If Reader.HasRows = True Then

            ' variazione articolo esistente

            ' si aggiorna prima il prezzo così come centralizzato nella form
            CalcolaPrezzi()


            ' Text fields use named placeholders that are bound after the branch. Numbers are
            ' inlined through Str, which always writes a period as the decimal separator and a
            ' leading space for non-negative values; for example, Str(12.5) gives " 12.5".
            g_Comando = "UPDATE TabellaArticoli SET "
            g_Comando = g_Comando & "Codice = @Codice, "
            ' For edits, @Codice is bound with the code as typed.
            comando.Parameters.AddWithValue("@Codice", Codice.Text)
            g_Comando = g_Comando & "Descrizione = @Descrizione, "
            g_Comando = g_Comando & "UM = @UM, "
            g_Comando = g_Comando & "CodiceIva = @CodiceIva, "
            ' An empty VAT value box stores NULL. Otherwise the converted number is inlined.
            If ValoreIva.Text = "" Then
                g_Comando = g_Comando & "ValoreIva = null, "
            Else
                g_Comando = g_Comando & "ValoreIva = " & ConvertiInNumero(ValoreIva.Text) & ", "
            End If
            g_Comando = g_Comando & "Note = @Note, "

            ' Prices, discounts, minimum stock and reorder quantity all follow one rule: a
            ' converted value of 0 stores NULL, not 0. A blank box and an explicit zero therefore
            ' end up identical in the table.
            If ConvertiInNumero(PrezzoAcquisto.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoAcquisto = null, "
            Else
                g_Comando = g_Comando & "PrezzoAcquisto = " & Str(ConvertiInNumero(PrezzoAcquisto.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita1.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita1 = null, "
            Else
                g_Comando = g_Comando & "PrezzoVendita1 = " & Str(ConvertiInNumero(PrezzoVendita1.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita2.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita2 = null, "
            Else
                g_Comando = g_Comando & "PrezzoVendita2 = " & Str(ConvertiInNumero(PrezzoVendita2.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita3.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita3 = null, "
            Else
                g_Comando = g_Comando & "PrezzoVendita3 = " & Str(ConvertiInNumero(PrezzoVendita3.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita4.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita4 = null, "
            Else
                g_Comando = g_Comando & "PrezzoVendita4 = " & Str(ConvertiInNumero(PrezzoVendita4.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita5.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita5 = null, "
            Else
                g_Comando = g_Comando & "PrezzoVendita5 = " & Str(ConvertiInNumero(PrezzoVendita5.Text)) & ", "
            End If

            g_Comando = g_Comando & "Campo1 = @Campo1, "
            g_Comando = g_Comando & "Campo2 = @Campo2, "
            g_Comando = g_Comando & "Campo3 = @Campo3, "
            g_Comando = g_Comando & "Campo4 = @Campo4, "

            ' Mark-ups are always written as numbers, so a blank box stores 0 here, unlike the
            ' price columns.
            g_Comando = g_Comando & "RicaricoVendita1 = " & Str(ConvertiInNumero(RicaricoVendita1.Text)) & ", "
            g_Comando = g_Comando & "RicaricoVendita2 = " & Str(ConvertiInNumero(RicaricoVendita2.Text)) & ", "
            g_Comando = g_Comando & "RicaricoVendita3 = " & Str(ConvertiInNumero(RicaricoVendita3.Text)) & ", "
            g_Comando = g_Comando & "RicaricoVendita4 = " & Str(ConvertiInNumero(RicaricoVendita4.Text)) & ", "
            g_Comando = g_Comando & "RicaricoVendita5 = " & Str(ConvertiInNumero(RicaricoVendita5.Text)) & ", "

            ' Sconto1Acquisto and the five Sconto1Vendita boxes hold the values just computed from
            ' the text boxes above. The Sconto2 boxes are stored as the user entered them.
            If ConvertiInNumero(Sconto1Acquisto.Text) = 0 Then
                g_Comando = g_Comando & "Sconto1Acquisto = null, "
            Else
                g_Comando = g_Comando & "Sconto1Acquisto = " & Str(ConvertiInNumero(Sconto1Acquisto.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Acquisto.Text) = 0 Then
                g_Comando = g_Comando & "Sconto2Acquisto = null, "
            Else
                g_Comando = g_Comando & "Sconto2Acquisto = " & Str(ConvertiInNumero(Sconto2Acquisto.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita1.Text) = 0 Then
                g_Comando = g_Comando & "Sconto1Vendita1 = null, "
            Else
                g_Comando = g_Comando & "Sconto1Vendita1 = " & Str(ConvertiInNumero(Sconto1Vendita1.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita2.Text) = 0 Then
                g_Comando = g_Comando & "Sconto1Vendita2 = null, "
            Else
                g_Comando = g_Comando & "Sconto1Vendita2 = " & Str(ConvertiInNumero(Sconto1Vendita2.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita3.Text) = 0 Then
                g_Comando = g_Comando & "Sconto1Vendita3 = null, "
            Else
                g_Comando = g_Comando & "Sconto1Vendita3 = " & Str(ConvertiInNumero(Sconto1Vendita3.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita4.Text) = 0 Then
                g_Comando = g_Comando & "Sconto1Vendita4 = null, "
            Else
                g_Comando = g_Comando & "Sconto1Vendita4 = " & Str(ConvertiInNumero(Sconto1Vendita4.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita5.Text) = 0 Then
                g_Comando = g_Comando & "Sconto1Vendita5 = null, "
            Else
                g_Comando = g_Comando & "Sconto1Vendita5 = " & Str(ConvertiInNumero(Sconto1Vendita5.Text)) & ", "
            End If


            If ConvertiInNumero(Sconto2Vendita1.Text) = 0 Then
                g_Comando = g_Comando & "Sconto2Vendita1 = null, "
            Else
                g_Comando = g_Comando & "Sconto2Vendita1 = " & Str(ConvertiInNumero(Sconto2Vendita1.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita2.Text) = 0 Then
                g_Comando = g_Comando & "Sconto2Vendita2 = null, "
            Else
                g_Comando = g_Comando & "Sconto2Vendita2 = " & Str(ConvertiInNumero(Sconto2Vendita2.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita3.Text) = 0 Then
                g_Comando = g_Comando & "Sconto2Vendita3 = null, "
            Else
                g_Comando = g_Comando & "Sconto2Vendita3 = " & Str(ConvertiInNumero(Sconto2Vendita3.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita4.Text) = 0 Then
                g_Comando = g_Comando & "Sconto2Vendita4 = null, "
            Else
                g_Comando = g_Comando & "Sconto2Vendita4 = " & Str(ConvertiInNumero(Sconto2Vendita4.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita5.Text) = 0 Then
                g_Comando = g_Comando & "Sconto2Vendita5 = null, "
            Else
                g_Comando = g_Comando & "Sconto2Vendita5 = " & Str(ConvertiInNumero(Sconto2Vendita5.Text)) & ", "
            End If


            ' CheckState is concatenated as its numeric value: 0 when unchecked, 1 when checked, 2
            ' when indeterminate.
            g_Comando = g_Comando & "ArticoloAttivo = " & ArticoloAttivo.CheckState & ", "
            g_Comando = g_Comando & "NonMovimentaMagazzino = " & NonMovimentaMagazzino.CheckState & ", "

            ' Gross purchase price. When a net price exists but the gross box is zero, gross = net
            ' + net / 100 × rate, with the rate taken from TrovaValoreCodiceIva for the selected
            ' VAT code. For example, net 100 at rate 22 gives 100 + 1 × 22 = 122. A non-zero gross
            ' box is stored as entered, and when both are zero NULL is stored.
            If ConvertiInNumero(PrezzoAcquisto.Text) <> 0 And ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = " & Str(ConvertiInNumero(PrezzoAcquisto.Text) + (ConvertiInNumero(PrezzoAcquisto.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = null, "
                Else
                    g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = " & Str(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text)) & ", "
                End If
            End If

            ' The same rule applies to each of the five sale prices. A gross price the user has
            ' entered is never recomputed from the net price here.
            If ConvertiInNumero(PrezzoVendita1.Text) <> 0 And ConvertiInNumero(PrezzoVendita1IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita1IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita1.Text) + (ConvertiInNumero(PrezzoVendita1.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita1IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita1IvaInclusa = null, "
                Else
                    g_Comando = g_Comando & "PrezzoVendita1IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita1IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita2.Text) <> 0 And ConvertiInNumero(PrezzoVendita2IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita2IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita2.Text) + (ConvertiInNumero(PrezzoVendita2.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita2IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita2IvaInclusa = null, "
                Else
                    g_Comando = g_Comando & "PrezzoVendita2IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita2IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita3.Text) <> 0 And ConvertiInNumero(PrezzoVendita3IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita3IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita3.Text) + (ConvertiInNumero(PrezzoVendita3.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita3IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita3IvaInclusa = null, "
                Else
                    g_Comando = g_Comando & "PrezzoVendita3IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita3IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita4.Text) <> 0 And ConvertiInNumero(PrezzoVendita4IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita4IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita4.Text) + (ConvertiInNumero(PrezzoVendita4.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita4IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita4IvaInclusa = null, "
                Else
                    g_Comando = g_Comando & "PrezzoVendita4IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita4IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita5.Text) <> 0 And ConvertiInNumero(PrezzoVendita5IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoVendita5IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita5.Text) + (ConvertiInNumero(PrezzoVendita5.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita5IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita5IvaInclusa = null, "
                Else
                    g_Comando = g_Comando & "PrezzoVendita5IvaInclusa = " & Str(ConvertiInNumero(PrezzoVendita5IvaInclusa.Text)) & ", "
                End If
            End If


            If ConvertiInNumero(ScortaMinima.Text) = 0 Then
                g_Comando = g_Comando & "ScortaMinima = null, "
            Else
                g_Comando = g_Comando & "ScortaMinima = " & Str(ConvertiInNumero(ScortaMinima.Text)) & ", "
            End If

            If ConvertiInNumero(QuantitaRiordino.Text) = 0 Then
                g_Comando = g_Comando & "QuantitaRiordino = null, "
            Else
                g_Comando = g_Comando & "QuantitaRiordino = " & Str(ConvertiInNumero(QuantitaRiordino.Text)) & ", "
            End If

            ' Three-way type choice. If neither Articolo nor ArticoloCompostoKit is checked,
            ' 'ArticoloCompostoProduzione' is written, so that value is the fallback.
            If Articolo.Checked = True Then
                g_Comando = g_Comando & "Tipologia = 'Articolo', "
            Else
                If ArticoloCompostoKit.Checked = True Then
                    g_Comando = g_Comando & "Tipologia = 'ArticoloCompostoKit', "
                Else
                    g_Comando = g_Comando & "Tipologia = 'ArticoloCompostoProduzione', "
                End If
            End If

            ' Each default-price flag is turned by ConvertiTrueFalse into the literal inlined
            ' here.
            g_Comando = g_Comando & "PredefinitoAcquisto = " & ConvertiTrueFalse(PredefinitoAcquisto.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoAcquistoIvato = " & ConvertiTrueFalse(PredefinitoAcquistoIvato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita1 = " & ConvertiTrueFalse(PredefinitoVendita1.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita1Ivato = " & ConvertiTrueFalse(PredefinitoVendita1Ivato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita2 = " & ConvertiTrueFalse(PredefinitoVendita2.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita2Ivato = " & ConvertiTrueFalse(PredefinitoVendita2Ivato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita3 = " & ConvertiTrueFalse(PredefinitoVendita3.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita3Ivato = " & ConvertiTrueFalse(PredefinitoVendita3Ivato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita4 = " & ConvertiTrueFalse(PredefinitoVendita4.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita4Ivato = " & ConvertiTrueFalse(PredefinitoVendita4Ivato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita5 = " & ConvertiTrueFalse(PredefinitoVendita5.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita5Ivato = " & ConvertiTrueFalse(PredefinitoVendita5Ivato.Checked) & ", "

            ' @Descrizione255 receives at most the first 255 characters of the cleaned
            ' description; it is bound after the branch.
            g_Comando = g_Comando & "Descrizione255 = @Descrizione255, "

            g_Comando = g_Comando & "AggiornaSoloPrezzoFornitore = " & AggiornaSoloPrezzoFornitore.CheckState & ", "
            g_Comando = g_Comando & "InTuttiIMagazzini = " & InTuttiIMagazzini.CheckState & ", "
            g_Comando = g_Comando & "EscludiDaStampaListino = " & EscludiDaStampaListino.CheckState & ", "

            g_Comando = g_Comando & "Campo5 = @Campo5, "

            g_Comando = g_Comando & "UMCampoCalcolato = @UMCampoCalcolato, "
            ' ValoreCampoCalcolato is always inlined as a number, including 0.
            g_Comando = g_Comando & "ValoreCampoCalcolato = " & Str(ConvertiInNumero(ValoreCampoCalcolato.Text)) & ", "
            g_Comando = g_Comando & "DicituraAggiuntivaCampoCalcolato = @DicituraAggiuntivaCampoCalcolato, "

            g_Comando = g_Comando & "ScontoAcquistoTEXT = @ScontoAcquistoTEXT, "
            g_Comando = g_Comando & "ScontoVendita1TEXT = @ScontoVendita1TEXT, "
            g_Comando = g_Comando & "ScontoVendita2TEXT = @ScontoVendita2TEXT, "
            g_Comando = g_Comando & "ScontoVendita3TEXT = @ScontoVendita3TEXT, "
            g_Comando = g_Comando & "ScontoVendita4TEXT = @ScontoVendita4TEXT, "
            g_Comando = g_Comando & "ScontoVendita5TEXT = @ScontoVendita5TEXT, "

            ' The last SET item has no trailing comma. The WHERE clause targets the same index
            ' that the existence query found.
            g_Comando = g_Comando & "CodiciAggiuntivi = @CodiciAggiuntivi "

            ' The statement ends with "; " so that the text returned by
            ' StringaScriviValoreAggiornamentoDB can be appended to the same command.
            g_Comando = g_Comando & "WHERE indice = " & Val(Indice.Text) & "; "
            ArticoloModificato = True

        Else

            ' nuovo articolo

            ' si aggiorna prima il prezzo così come centralizzato nella form
            CalcolaPrezzi()

            ' The column list and the VALUES list are matched by position only. Adding or moving a
            ' column means changing both lists, and the UPDATE branch too.
            g_Comando = "INSERT INTO TabellaArticoli (Codice, Descrizione, UM, CodiceIva, ValoreIva, Note, PrezzoAcquisto, PrezzoVendita1, PrezzoVendita2, PrezzoVendita3, PrezzoVendita4, PrezzoVendita5, Campo1, Campo2, Campo3, Campo4, RicaricoVendita1, RicaricoVendita2, RicaricoVendita3, RicaricoVendita4, RicaricoVendita5, Sconto1Acquisto, Sconto2Acquisto, Sconto1Vendita1, Sconto1Vendita2, Sconto1Vendita3, Sconto1Vendita4, Sconto1Vendita5, Sconto2Vendita1, Sconto2Vendita2, Sconto2Vendita3, Sconto2Vendita4, Sconto2Vendita5, ArticoloAttivo, NonMovimentaMagazzino, PrezzoAcquistoIvaInclusa, PrezzoVendita1IvaInclusa, PrezzoVendita2IvaInclusa, PrezzoVendita3IvaInclusa, PrezzoVendita4IvaInclusa, PrezzoVendita5IvaInclusa, ScortaMinima, QuantitaRiordino, Tipologia, PredefinitoAcquisto, PredefinitoAcquistoIvato, PredefinitoVendita1, PredefinitoVendita1Ivato, PredefinitoVendita2, PredefinitoVendita2Ivato, PredefinitoVendita3, PredefinitoVendita3Ivato, PredefinitoVendita4, PredefinitoVendita4Ivato, PredefinitoVendita5, PredefinitoVendita5Ivato, Descrizione255, AggiornaSoloPrezzoFornitore, InTuttiIMagazzini, EscludiDaStampaListino, Campo5, UMCampoCalcolato, ValoreCampoCalcolato, DicituraAggiuntivaCampoCalcolato, ScontoAcquistoTEXT, ScontoVendita1TEXT, ScontoVendita2TEXT, ScontoVendita3TEXT, ScontoVendita4TEXT, ScontoVendita5TEXT, CodiciAggiuntivi)"

            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@Codice,"
            ' For new articles the code is bound trimmed.
            comando.Parameters.AddWithValue("@Codice", Trim(Codice.Text))
            g_Comando = g_Comando & "@Descrizione,"
            g_Comando = g_Comando & "@UM,"
            g_Comando = g_Comando & "@CodiceIva,"
            ' Each value below mirrors the UPDATE rule for the same column, in column-list order.
            ' Zero numbers become NULL, while mark-ups and ValoreCampoCalcolato are always
            ' numbers.
            If ValoreIva.Text = "" Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & ConvertiInNumero(ValoreIva.Text) & ","
            End If
            g_Comando = g_Comando & "@Note,"

            If ConvertiInNumero(PrezzoAcquisto.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoAcquisto.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita1.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita1.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita2.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita2.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita3.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita3.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita4.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita4.Text)) & ", "
            End If

            If ConvertiInNumero(PrezzoVendita5.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita5.Text)) & ", "
            End If

            g_Comando = g_Comando & "@Campo1,"
            g_Comando = g_Comando & "@Campo2,"
            g_Comando = g_Comando & "@Campo3,"
            g_Comando = g_Comando & "@Campo4,"

            g_Comando = g_Comando & "" & Str(ConvertiInNumero(RicaricoVendita1.Text)) & ","
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(RicaricoVendita2.Text)) & ","
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(RicaricoVendita3.Text)) & ","
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(RicaricoVendita4.Text)) & ","
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(RicaricoVendita5.Text)) & ","

            If ConvertiInNumero(Sconto1Acquisto.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto1Acquisto.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Acquisto.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto2Acquisto.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita1.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto1Vendita1.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita2.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto1Vendita2.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita3.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto1Vendita3.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita4.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto1Vendita4.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto1Vendita5.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto1Vendita5.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita1.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto2Vendita1.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita2.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto2Vendita2.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita3.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto2Vendita3.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita4.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto2Vendita4.Text)) & ", "
            End If

            If ConvertiInNumero(Sconto2Vendita5.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto2Vendita5.Text)) & ", "
            End If

            g_Comando = g_Comando & "" & ArticoloAttivo.CheckState & ", "
            g_Comando = g_Comando & "" & NonMovimentaMagazzino.CheckState & ", "

            ' The gross price is derived as in the UPDATE. For example, net 50 at rate 10 with a
            ' zero gross box gives 50 + 0.5 × 10 = 55.
            If ConvertiInNumero(PrezzoAcquisto.Text) <> 0 And ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoAcquisto.Text) + (ConvertiInNumero(PrezzoAcquisto.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "null, "
                Else
                    g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita1.Text) <> 0 And ConvertiInNumero(PrezzoVendita1IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita1.Text) + (ConvertiInNumero(PrezzoVendita1.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita1IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "null, "
                Else
                    g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita1IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita2.Text) <> 0 And ConvertiInNumero(PrezzoVendita2IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita2.Text) + (ConvertiInNumero(PrezzoVendita2.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita2IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "null, "
                Else
                    g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita2IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita3.Text) <> 0 And ConvertiInNumero(PrezzoVendita3IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita3.Text) + (ConvertiInNumero(PrezzoVendita3.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita3IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "null, "
                Else
                    g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita3IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita4.Text) <> 0 And ConvertiInNumero(PrezzoVendita4IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita4.Text) + (ConvertiInNumero(PrezzoVendita4.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita4IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "null, "
                Else
                    g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita4IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(PrezzoVendita5.Text) <> 0 And ConvertiInNumero(PrezzoVendita5IvaInclusa.Text) = 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita5.Text) + (ConvertiInNumero(PrezzoVendita5.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text))) & ", "
            Else
                If ConvertiInNumero(PrezzoVendita5IvaInclusa.Text) = 0 Then
                    g_Comando = g_Comando & "null, "
                Else
                    g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoVendita5IvaInclusa.Text)) & ", "
                End If
            End If

            If ConvertiInNumero(ScortaMinima.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(ScortaMinima.Text)) & ", "
            End If

            If ConvertiInNumero(QuantitaRiordino.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(QuantitaRiordino.Text)) & ", "
            End If


            ' The same three-way type choice as in the UPDATE, with the production type as the
            ' fallback.
            If Articolo.Checked = True Then
                g_Comando = g_Comando & "'Articolo', "
            Else
                If ArticoloCompostoKit.Checked = True Then
                    g_Comando = g_Comando & "'ArticoloCompostoKit', "
                Else
                    g_Comando = g_Comando & "'ArticoloCompostoProduzione', "
                End If
            End If

            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoAcquisto.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoAcquistoIvato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita1.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita1Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita2.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita2Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita3.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita3Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita4.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita4Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita5.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita5Ivato.Checked) & ", "

            g_Comando = g_Comando & "@Descrizione255, "

            g_Comando = g_Comando & "" & AggiornaSoloPrezzoFornitore.CheckState & ","
            g_Comando = g_Comando & "" & InTuttiIMagazzini.CheckState & ", "
            g_Comando = g_Comando & "" & EscludiDaStampaListino.CheckState & ", "

            g_Comando = g_Comando & "@Campo5, "

            g_Comando = g_Comando & "@UMCampoCalcolato, "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(ValoreCampoCalcolato.Text)) & ", "
            g_Comando = g_Comando & "@DicituraAggiuntivaCampoCalcolato, "

            g_Comando = g_Comando & "@ScontoAcquistoTEXT, "
            g_Comando = g_Comando & "@ScontoVendita1TEXT, "
            g_Comando = g_Comando & "@ScontoVendita2TEXT, "
            g_Comando = g_Comando & "@ScontoVendita3TEXT, "
            g_Comando = g_Comando & "@ScontoVendita4TEXT, "
            g_Comando = g_Comando & "@ScontoVendita5TEXT, "
            g_Comando = g_Comando & "@CodiciAggiuntivi "
            ' ");" closes the INSERT so that the appended statement starts after a terminator.
            g_Comando = g_Comando & ");"

            ' The index of the new row is not known yet; it is read back after the write.
            ArticoloCreato = True

        End If

        ' operazioni generali valide sia in creazione che in modifica
        Reader.Close()

        ' Parameters shared by both statements are bound once, here. Every name bound here appears
        ' in both the UPDATE and the INSERT text, so the names must stay in step with both.
        comando.Parameters.AddWithValue("@Descrizione", PulisciStringaDaCaratteriSpeciali(Descrizione.Text))
        comando.Parameters.AddWithValue("@UM", UM.Text)
        comando.Parameters.AddWithValue("@CodiceIva", CodiceIva.Text)
        comando.Parameters.AddWithValue("@Note", Note.Text)
        comando.Parameters.AddWithValue("@Campo1", Campo1.Text)
        comando.Parameters.AddWithValue("@Campo2", Campo2.Text)
        comando.Parameters.AddWithValue("@Campo3", Campo3.Text)
        comando.Parameters.AddWithValue("@Campo4", Campo4.Text)
        ' The length test and the cut both use the text cleaned at the start. For example, a
        ' 300-character description stores all 300 characters in Descrizione and the first 255 in
        ' Descrizione255.
        If Len(Descrizione.Text) > 255 Then
            comando.Parameters.AddWithValue("@Descrizione255", Mid(PulisciStringaDaCaratteriSpeciali(Descrizione.Text), 1, 255))
        Else
            comando.Parameters.AddWithValue("@Descrizione255", PulisciStringaDaCaratteriSpeciali(Descrizione.Text))
        End If
        comando.Parameters.AddWithValue("@Campo5", Campo5.Text)
        comando.Parameters.AddWithValue("@UMCampoCalcolato", UMCampoCalcolato.Text)
        ' This is the only text parameter trimmed before binding.
        comando.Parameters.AddWithValue("@DicituraAggiuntivaCampoCalcolato", Trim(DicituraAggiuntivaCampoCalcolato.Text))
        comando.Parameters.AddWithValue("@ScontoAcquistoTEXT", ScontoAcquistoTEXT.Text)
        comando.Parameters.AddWithValue("@ScontoVendita1TEXT", ScontoVendita1TEXT.Text)
        comando.Parameters.AddWithValue("@ScontoVendita2TEXT", ScontoVendita2TEXT.Text)
        comando.Parameters.AddWithValue("@ScontoVendita3TEXT", ScontoVendita3TEXT.Text)
        comando.Parameters.AddWithValue("@ScontoVendita4TEXT", ScontoVendita4TEXT.Text)
        comando.Parameters.AddWithValue("@ScontoVendita5TEXT", ScontoVendita5TEXT.Text)
        comando.Parameters.AddWithValue("@CodiciAggiuntivi", CodiciABarreAggiuntivi)

        ' The article statement and the text from StringaScriviValoreAggiornamentoDB("Articoli",
        ' False) run in a single ExecuteNonQuery. The reader had to be closed first, because
        ' MySql.Data will not run a command while a reader is open on the same connection.
        comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Articoli", False)
        comando.Connection = ConnessioneDB
        comando.ExecuteNonQuery()
        comando.Dispose()

        ' salvataggio dell'immagine

        If ArticoloCreato = True Then
            ' The new article's index is taken as the highest positive Indice in the table. It is
            ' written into Indice.Text, which the image, warehouse and reload steps read.
            g_Comando = "Select Indice from TabellaArticoli where indice > 0 order by indice desc LIMIT 1"
            comando.CommandText = g_Comando
            comando.Connection = ConnessioneDB
            Reader = comando.ExecuteReader

            ' If no row comes back, LastArticleAdded stays 0 and Indice.Text keeps its previous
            ' value.
            If Reader.HasRows = True Then
                Reader.Read()
                LastArticleAdded = Reader("Indice")
                Indice.Text = Reader("Indice")
            End If
            Reader.Close()
            ' The image is stored under the index just read back.
            SalvaImmagine(LastArticleAdded)

        Else
            ' For edits, the index already in the box is used, converted to Long through Val and
            ' CLng.
            SalvaImmagine(CLng(Val(Indice.Text)))
        End If

        ' aggiornamento dei totali in magazzino
        SalvaSituazioneMagazzini()

        ' The two cached datasets named here are reloaded so that later lookups include the saved
        ' article.
        CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
        CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

        ' This runs only when both globals ask for components to be copied: the copy flag must be
        ' True and the source index must be positive.
        If g_DuplicaAncheComponentiArticoloComposto = True And g_IndiceArticoloCompostoDaCuiCopiareComponenti > 0 Then
            InserisciArticoliAssociatiInDistintaBase()
        End If

        ' Aggiornamento dei prezzi dei prodotti composti o kit
        If ArticoloCreato = False And Articolo.Checked = True Then
            ' This runs only for an existing article of the plain type. New articles, kits and
            ' production articles skip it.
            AggiornaPrezzoArticoloComposto(Codice.Text)
        End If

        ' Opening stock is posted only when an article is created, and only for a non-zero
        ' Giacenza. For edits the box is ignored here.
        If ArticoloCreato = True And ConvertiInNumero(Giacenza.Text) <> 0 Then
            AggiornaGiacenzaArticoloManualmente()
        End If


        ' Logging can be switched off globally. Each entry records the user, machine name, time,
        ' and the code with its description.
        If g_DisabilitaLogOperazioni = False Then
            If ArticoloCreato = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione articolo (" & Codice.Text & " - " & Descrizione.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica articolo (" & Codice.Text & " - " & Descrizione.Text & ")", False)
            End If
        End If

        ' Reloading by index refreshes every field from the stored row. Values stored as NULL for
        ' zero, and the derived gross prices, then appear as the table holds them.
        CaricaArticolo("Indice")
        ' The save is marked complete and the unsaved-changes flag is cleared.
        RegistrazioneCompletata = True
        Modificato = False

        ' These flags ask the start form and the warehouse form to refresh when they are next
        ' activated, since stock and article data may have changed.
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True
        g_AggiornaF_MagazzinoInActivated = True
        ' Restores the cursor and indicator that were set before the database work.
        Me.Cursor = Cursors.Default
        Semaforo("Verde")
        ' This global is set as the last step of every save that reaches this point.
        g_ChiudiFormComunicazioneDatabaseWeb = True


    End Sub

End Class
