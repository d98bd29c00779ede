' Runs this form's document search against MySQL and shows the matches in Griglia, one row per
' document. AggiornaGriglia reads the filter controls and picks a base query that joins the
' reference and line tables only when a filter needs them. It then appends one AND clause per
' filled filter, collecting matching parameters alongside, and groups by document index so the
' joins cannot repeat a document. The result fills a DataSet through ConnessioneDB and is bound to
' thirty hand-built columns, and the later hiding and sorting steps depend on their positions.
' Last, a saved sort column and direction are applied and the count label is refreshed.
Imports MySql.Data.MySqlClient
Imports System.Data.DataView
Imports System.Data.SqlTypes
Imports System
Imports System.Data.SqlClient
Imports System.Security
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Math
Imports System.Linq
Imports System.Text.RegularExpressions
Imports System.Net.Mail

Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call, so it can simply be called again after any
    ''' filter change. The wait cursor set here is put back to Default as the final step.
    ''' </summary>
    Public Sub AggiornaGriglia()

        ' Comando is assembled in three stages: base SELECT, then filter clauses, then GROUP BY.
        ' The GROUP BY must come last because every filter appends to the WHERE part.
        Dim Comando As String
        Dim Adattatore As MySqlDataAdapter
        Dim Tabella_DB As DataSet
        ' Parametri grows in step with Comando: each @name written into the text gets one
        ' MySqlParameter here. The whole list is attached to the select command just before Fill,
        ' and since the parameters are named, their order in the list does not matter.
        Dim Parametri As New System.Collections.Generic.List(Of MySqlParameter)

        Me.Cursor = Cursors.WaitCursor

        ' The grid is hidden and unbound before the new layout is built, so it does not repaint or
        ' react to binding changes while its columns are half-built.
        With Griglia
            .Visible = False
            .DataSource = Nothing
            ' RowCount can only be set on a grid with no DataSource, which is why the binding is
            ' cleared on the line before.
            .RowCount = 1
            ' Under Mono removing columns below a current cell fails: the cell is released first.
            .CurrentCell = Nothing
            ' Setting ColumnCount to 0 drops the columns left from the previous call. Without it,
            ' the Insert calls below would add a second set and shift the fixed indices used for
            ' hiding.
            .ColumnCount = 0
            .Refresh()
        End With

        ' With automatic generation off, only the columns created below appear. Each one binds
        ' through its DataPropertyName, which must equal one of the SQL aliases exactly.
        Griglia.AutoGenerateColumns = False

        ' The condition lists the filters whose clauses below refer to TabellaRiferimentiDocumenti
        ' or TabellaRighe. A new filter on either table must be added here too, or its clause
        ' would name a table missing from FROM.
        If FunzioniGenerali.IsDateCris(DalRiferimento.Text) = True Or FunzioniGenerali.IsDateCris(AlRiferimento.Text) = True Or Riferimento.Text <> "" Or NumeroRiferimento.Text <> "" Or CodiceArticolo.Text <> "" Or DescrizioneArticolo.Text <> "" Then
            ' Every field is wrapped in MIN because the LEFT JOINs give one joined row per
            ' combination of reference and line. For example, a document with 3 lines and 2
            ' references yields 6 rows, and GROUP BY Indice with MIN folds them back into 1. The
            ' displayed Riferimento fields come from TabellaDocumenti, not from the joined
            ' reference table.
            Comando = "Select MIN(TabellaDocumenti.Indice) as PrimoDiIndice, MIN(TabellaDocumenti.CodiceDocumento) as PrimoDiCodiceDocumento, MIN(TabellaDocumenti.TipoDocumento) as PrimoDiTipoDocumento, MIN(TabellaDocumenti.NumeroDocumento) as PrimoDiNumeroDocumento, " &
                        " MIN(TabellaDocumenti.SerieDocumento) as PrimoDiSerieDocumento, MIN(TabellaDocumenti.DataDocumento) as PrimoDiDataDocumento, MIN(TabellaDocumenti.CodiceAnagrafica) as PrimoDiCodiceAnagrafica, MIN(TabellaDocumenti.RagioneSociale) as PrimoDiRagioneSociale, " &
                        " MIN(TabellaDocumenti.TotaleImponibile) as PrimoDiTotaleImponibile, MIN(TabellaDocumenti.TotaleIva) as PrimoDiTotaleIva, MIN(TabellaDocumenti.TotaleDaVisualizzareInCercaDocumenti) as PrimoDiTotaleDaVisualizzareInCercaDocumenti, " &
                        " MIN(TabellaDocumenti.Riferimento) as PrimoDiRiferimento, MIN(TabellaDocumenti.DataRiferimento) as PrimoDiDataRiferimento, MIN(TabellaDocumenti.NumeroRiferimento) as PrimoDiNumeroRiferimento, MIN(TabellaDocumenti.ProgressivoInvioFEInviato) as PrimoDiProgressivoInvioFEInviato, " &
                        " MIN(TabellaDocumenti.RagioneSocialeDestinazione) as RagioneSocialeDestinazione, MIN(TabellaDocumenti.IndirizzoDestinazione) as IndirizzoDestinazione, MIN(TabellaDocumenti.CapDestinazione) as CapDestinazione, MIN(TabellaDocumenti.ComuneDestinazione) as ComuneDestinazione, " &
                        " MIN(TabellaDocumenti.ProvinciaDestinazione) as ProvinciaDestinazione, MIN(TabellaDocumenti.TelefonoDestinazione) as TelefonoDestinazione, MIN(TabellaDocumenti.Pagamento) as Pagamento, MIN(TabellaDocumenti.Peso) as Peso, MIN(TabellaDocumenti.Colli) as Colli, " &
                        " MIN(TabellaAnagrafiche.TelefonoUfficio) as TelefonoUfficio, MIN(TabellaAnagrafiche.PredefinitoEmail1) as PredefinitoEmail1, MIN(TabellaAnagrafiche.Email1) as Email1, MIN(TabellaAnagrafiche.PredefinitoEmail2) as PredefinitoEmail2, MIN(TabellaAnagrafiche.Email2) as Email2, MIN(TabellaAnagrafiche.CellularePrivato) as CellularePrivato " &
                        " FROM ((TabellaDocumenti " &
                        " LEFT JOIN TabellaRiferimentiDocumenti ON TabellaRiferimentiDocumenti.IndiceDocumentoAssociato = TabellaDocumenti.Indice) " &
                        " LEFT JOIN TabellaRighe ON TabellaRighe.IndiceDocumento = TabellaDocumenti.Indice) " &
                        " LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " &
                        " WHERE TabellaDocumenti.Indice > 0 "

        Else
            ' Without reference or line filters those joins are left out, which avoids the row
            ' multiplication entirely. The anagrafiche join stays in both branches because its
            ' contact fields feed hidden columns. The WHERE opens with Indice > 0 so every later
            ' filter can be appended the same way, starting with " and".
            Comando = "Select MIN(TabellaDocumenti.Indice) as PrimoDiIndice, MIN(TabellaDocumenti.CodiceDocumento) as PrimoDiCodiceDocumento, MIN(TabellaDocumenti.TipoDocumento) as PrimoDiTipoDocumento, MIN(TabellaDocumenti.NumeroDocumento) as PrimoDiNumeroDocumento, " &
                        " MIN(TabellaDocumenti.SerieDocumento) as PrimoDiSerieDocumento, MIN(TabellaDocumenti.DataDocumento) as PrimoDiDataDocumento, MIN(TabellaDocumenti.CodiceAnagrafica) as PrimoDiCodiceAnagrafica, MIN(TabellaDocumenti.RagioneSociale) as PrimoDiRagioneSociale, " &
                        " MIN(TabellaDocumenti.TotaleImponibile) as PrimoDiTotaleImponibile, MIN(TabellaDocumenti.TotaleIva) as PrimoDiTotaleIva, MIN(TabellaDocumenti.TotaleDaVisualizzareInCercaDocumenti) as PrimoDiTotaleDaVisualizzareInCercaDocumenti, " &
                        " MIN(TabellaDocumenti.Riferimento) as PrimoDiRiferimento, MIN(TabellaDocumenti.DataRiferimento) as PrimoDiDataRiferimento, MIN(TabellaDocumenti.NumeroRiferimento) as PrimoDiNumeroRiferimento, MIN(TabellaDocumenti.ProgressivoInvioFEInviato) as PrimoDiProgressivoInvioFEInviato, " &
                        " MIN(TabellaDocumenti.RagioneSocialeDestinazione) as RagioneSocialeDestinazione, MIN(TabellaDocumenti.IndirizzoDestinazione) as IndirizzoDestinazione, MIN(TabellaDocumenti.CapDestinazione) as CapDestinazione, MIN(TabellaDocumenti.ComuneDestinazione) as ComuneDestinazione, " &
                        " MIN(TabellaDocumenti.ProvinciaDestinazione) as ProvinciaDestinazione, MIN(TabellaDocumenti.TelefonoDestinazione) as TelefonoDestinazione, MIN(TabellaDocumenti.Pagamento) as Pagamento, MIN(TabellaDocumenti.Peso) as Peso, MIN(TabellaDocumenti.Colli) as Colli, " &
                        " MIN(TabellaAnagrafiche.TelefonoUfficio) as TelefonoUfficio, MIN(TabellaAnagrafiche.PredefinitoEmail1) as PredefinitoEmail1, MIN(TabellaAnagrafiche.Email1) as Email1, MIN(TabellaAnagrafiche.PredefinitoEmail2) as PredefinitoEmail2, MIN(TabellaAnagrafiche.Email2) as Email2, MIN(TabellaAnagrafiche.CellularePrivato) as CellularePrivato " &
                        " FROM TabellaDocumenti" &
                        " LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " &
                        " WHERE TabellaDocumenti.Indice > 0 "
        End If

        ' Code filters are exact matches: empty text adds no clause, and any other text must equal
        ' the stored value.
        If CodiceDocumento.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.CodiceDocumento = @CodiceDocumento "
            Parametri.Add(New MySqlParameter("@CodiceDocumento", CodiceDocumento.Text))
        End If

        If CodiceAnagrafica.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.CodiceAnagrafica = @CodiceAnagrafica "
            Parametri.Add(New MySqlParameter("@CodiceAnagrafica", CodiceAnagrafica.Text))
        End If

        ' The three date blocks are mutually exclusive. Both texts accepted by IsDateCris give a
        ' closed range, only Dal gives a lower bound, and only Al an upper bound. If neither is
        ' accepted, nothing is added, so a rejected text counts as empty. Both bounds are
        ' inclusive.
        If (FunzioniGenerali.IsDateCris(Dal.Text)) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then

            ' DateValue turns the text into a Date, and ConvertiInDataPerDBMySQL formats it. The
            ' result is written into the SQL between quotes rather than sent as a parameter.
            Comando = Comando & " and TabellaDocumenti.DataDocumento >= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'  and TabellaDocumenti.DataDocumento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "

        End If

        If FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = False Then

            Comando = Comando & " and TabellaDocumenti.DataDocumento >= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "

        End If

        If FunzioniGenerali.IsDateCris(Dal.Text) = False And FunzioniGenerali.IsDateCris(Al.Text) = True Then

            Comando = Comando & " and TabellaDocumenti.DataDocumento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "

        End If

        ' Val reads only the leading number, so "12" and "12abc" both search for document 12.
        ' Empty or non-numeric text gives 0 and adds no filter, so a document numbered 0 cannot be
        ' searched this way.
        If Val(NumeroDocumento.Text) <> 0 Then Comando = Comando & " and TabellaDocumenti.NumeroDocumento = " & Val(NumeroDocumento.Text) & " "

        ' LIKE with % on both sides matches anywhere in the text: "Rom" finds both "Roma" and
        ' "Piromallo". Any % or _ the user types also acts as a wildcard.
        If Riferimento.Text <> "" Then
            Comando = Comando & " and TabellaRiferimentiDocumenti.DocumentoRiferimento like @Riferimento "
            ' The % signs go into the parameter value, not the SQL, so the placeholder in Comando
            ' stays a plain @name.
            Parametri.Add(New MySqlParameter("@Riferimento", "%" & Riferimento.Text & "%"))
        End If

        ' The reference number is matched exactly, unlike the substring match on reference text
        ' above.
        If NumeroRiferimento.Text <> "" Then
            Comando = Comando & " and TabellaRiferimentiDocumenti.NumeroDocumentoRiferimento = @NumeroRiferimento "
            Parametri.Add(New MySqlParameter("@NumeroRiferimento", NumeroRiferimento.Text))
        End If

        ' The same three-way bound logic as for document dates, applied to
        ' DataDocumentoRiferimento of the joined reference rows. A document passes if any one of
        ' its references falls in range.
        If (FunzioniGenerali.IsDateCris(DalRiferimento.Text)) = True And FunzioniGenerali.IsDateCris(AlRiferimento.Text) = True Then

            Comando = Comando & " and TabellaRiferimentiDocumenti.DataDocumentoRiferimento >= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(DalRiferimento.Text)) & "'  and TabellaRiferimentiDocumenti.DataDocumentoRiferimento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(AlRiferimento.Text)) & "' "

        End If

        If FunzioniGenerali.IsDateCris(DalRiferimento.Text) = True And FunzioniGenerali.IsDateCris(AlRiferimento.Text) = False Then

            Comando = Comando & " and TabellaRiferimentiDocumenti.DataDocumentoRiferimento >= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(DalRiferimento.Text)) & "' "

        End If

        If FunzioniGenerali.IsDateCris(DalRiferimento.Text) = False And FunzioniGenerali.IsDateCris(AlRiferimento.Text) = True Then

            Comando = Comando & " and TabellaRiferimentiDocumenti.DataDocumentoRiferimento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(AlRiferimento.Text)) & "' "

        End If

        ' Agent, like the codes above, is an exact match.
        If CodiceAgente.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.CodiceAgente = @CodiceAgente"
            Parametri.Add(New MySqlParameter("@CodiceAgente", CodiceAgente.Text))
        End If

        ' All destination filters match by substring. A document whose field is NULL never matches
        ' a filled one, because LIKE on NULL is not true.
        If CodiceDestinazione.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.CodiceDestinazione like @CodiceDestinazione "
            Parametri.Add(New MySqlParameter("@CodiceDestinazione", "%" & CodiceDestinazione.Text & "%"))
        End If

        If RagioneSocialeDestinazione.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.RagioneSocialeDestinazione like @RagioneSocialeDestinazione "
            Parametri.Add(New MySqlParameter("@RagioneSocialeDestinazione", "%" & RagioneSocialeDestinazione.Text & "%"))
        End If

        If IndirizzoDestinazione.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.IndirizzoDestinazione like @IndirizzoDestinazione "
            Parametri.Add(New MySqlParameter("@IndirizzoDestinazione", "%" & IndirizzoDestinazione.Text & "%"))
        End If

        If CapDestinazione.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.CapDestinazione like @CapDestinazione "
            Parametri.Add(New MySqlParameter("@CapDestinazione", "%" & CapDestinazione.Text & "%"))
        End If

        If ComuneDestinazione.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.ComuneDestinazione like @ComuneDestinazione "
            Parametri.Add(New MySqlParameter("@ComuneDestinazione", "%" & ComuneDestinazione.Text & "%"))
        End If

        If ProvinciaDestinazione.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.ProvinciaDestinazione like @ProvinciaDestinazione "
            Parametri.Add(New MySqlParameter("@ProvinciaDestinazione", "%" & ProvinciaDestinazione.Text & "%"))
        End If

        If StatoDestinazione.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.StatoDestinazione like @StatoDestinazione "
            Parametri.Add(New MySqlParameter("@StatoDestinazione", "%" & StatoDestinazione.Text & "%"))
        End If

        If TelefonoDestinazione.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.TelefonoDestinazione like @TelefonoDestinazione "
            Parametri.Add(New MySqlParameter("@TelefonoDestinazione", "%" & TelefonoDestinazione.Text & "%"))
        End If

        ' Line filters test TabellaRighe. A document is kept when at least one of its lines
        ' matches, and GROUP BY then shows it once.
        If CodiceArticolo.Text <> "" Then
            Comando = Comando & " and TabellaRighe.Codice like @CodiceArticolo"
            Parametri.Add(New MySqlParameter("@CodiceArticolo", "%" & CodiceArticolo.Text & "%"))
        End If

        If DescrizioneArticolo.Text <> "" Then
            Comando = Comando & " and TabellaRighe.Descrizione like @DescrizioneArticolo"
            Parametri.Add(New MySqlParameter("@DescrizioneArticolo", "%" & DescrizioneArticolo.Text & "%"))
        End If

        ' The invoiced flags add fixed literals. The two checks are independent: with both ticked,
        ' Fatturato = 1 and Fatturato = 0 together exclude every row.
        If SoloFatturati.Checked = True Then Comando = Comando & " and TabellaDocumenti.Fatturato = 1"

        If SoloNonFatturati.Checked = True Then Comando = Comando & " and TabellaDocumenti.Fatturato = 0"

        ' Bank, reference type, payment, reason, other and carrier are all exact matches on the
        ' stored text.
        If CodiceBanca.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.CodiceBanca = @CodiceBanca "
            Parametri.Add(New MySqlParameter("@CodiceBanca", CodiceBanca.Text))
        End If

        If ComboRiferimentoDocumento.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.ComboRiferimentoDocumento = @ComboRiferimentoDocumento "
            Parametri.Add(New MySqlParameter("@ComboRiferimentoDocumento", ComboRiferimentoDocumento.Text))
        End If

        If Pagamento.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.Pagamento = @Pagamento "
            Parametri.Add(New MySqlParameter("@Pagamento", Pagamento.Text))
        End If

        If Causale.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.Causale = @Causale "
            Parametri.Add(New MySqlParameter("@Causale", Causale.Text))
        End If

        If Altro.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.Altro = @Altro "
            Parametri.Add(New MySqlParameter("@Altro", Altro.Text))
        End If

        If CodiceVettore.Text <> "" Then
            Comando = Comando & " and TabellaDocumenti.CodiceVettore = @CodiceVettore "
            Parametri.Add(New MySqlParameter("@CodiceVettore", CodiceVettore.Text))
        End If

        ' Grouping on Indice alone is what keeps one grid row per document. Every selected field
        ' is an aggregate, so none falls outside the grouping.
        Comando = Comando & " GROUP BY TabellaDocumenti.Indice "

        Try

            ' A fresh DataSet is made on each call, and Fill stores the result under the table
            ' name "TabellaDocumenti", which the binding below reads back. A failure while running
            ' the query or building columns lands in the Catch.
            Tabella_DB = New DataSet
            Adattatore = New MySqlDataAdapter(Comando, ConnessioneDB)
            Adattatore.SelectCommand.Parameters.AddRange(Parametri.ToArray())
            Adattatore.Fill(Tabella_DB, "TabellaDocumenti")

            ' This column carries the document index on every row. It is hidden after binding, at
            ' position 0.
            Dim Colonna00 As DataGridViewTextBoxColumn
            Colonna00 = New DataGridViewTextBoxColumn
            Colonna00.DataPropertyName = "PrimoDiIndice"
            Colonna00.HeaderText = "Indice"
            Colonna00.Name = "PrimoDiIndice"

            Dim RigaDiLettura = 1
            Dim ColonnaCodiceDocumento As DataGridViewTextBoxColumn
            ColonnaCodiceDocumento = New DataGridViewTextBoxColumn
            ColonnaCodiceDocumento.DataPropertyName = "PrimoDiCodiceDocumento"
            ColonnaCodiceDocumento.HeaderText = " "
            ColonnaCodiceDocumento.Name = "PrimoDiCodiceDocumento"
            ' Columns describing the document itself take their background from the Indice control
            ' on the form, so their shade follows that control's colour.
            ColonnaCodiceDocumento.DefaultCellStyle.BackColor = Indice.BackColor
            ColonnaCodiceDocumento.Width = 55

            Dim ColonnaTipoDocumento As DataGridViewTextBoxColumn
            ColonnaTipoDocumento = New DataGridViewTextBoxColumn
            ColonnaTipoDocumento.DataPropertyName = "PrimoDiTipoDocumento"
            ColonnaTipoDocumento.HeaderText = "Documento"
            ColonnaTipoDocumento.Name = "PrimoDiTipoDocumento"
            ColonnaTipoDocumento.DefaultCellStyle.BackColor = Indice.BackColor
            ColonnaTipoDocumento.Width = 115

            Dim ColonnaNumeroDocumento As DataGridViewTextBoxColumn
            ColonnaNumeroDocumento = New DataGridViewTextBoxColumn
            ColonnaNumeroDocumento.DataPropertyName = "PrimoDiNumeroDocumento"
            ColonnaNumeroDocumento.HeaderText = "N°"
            ColonnaNumeroDocumento.Name = "PrimoDiNumeroDocumento"
            ' Numbers are right aligned and dates centred, so values line up down the column.
            ColonnaNumeroDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaNumeroDocumento.DefaultCellStyle.BackColor = Indice.BackColor
            ColonnaNumeroDocumento.Width = 45

            Dim ColonnaSerieDocumento As DataGridViewTextBoxColumn
            ColonnaSerieDocumento = New DataGridViewTextBoxColumn
            ColonnaSerieDocumento.DataPropertyName = "PrimoDiSerieDocumento"
            ColonnaSerieDocumento.HeaderText = "S."
            ColonnaSerieDocumento.Name = "PrimoDiSerieDocumento"
            ColonnaSerieDocumento.DefaultCellStyle.BackColor = Indice.BackColor
            ColonnaSerieDocumento.Width = 30

            Dim ColonnaDataDocumento As DataGridViewTextBoxColumn
            ColonnaDataDocumento = New DataGridViewTextBoxColumn
            ColonnaDataDocumento.DataPropertyName = "PrimoDiDataDocumento"
            ColonnaDataDocumento.HeaderText = "Data"
            ColonnaDataDocumento.Name = "PrimoDiDataDocumento"
            ColonnaDataDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaDataDocumento.DefaultCellStyle.BackColor = Indice.BackColor
            ColonnaDataDocumento.Width = 70

            Dim ColonnaCodiceAnagrafica As DataGridViewTextBoxColumn 'Codice Anagrafica
            ColonnaCodiceAnagrafica = New DataGridViewTextBoxColumn
            ColonnaCodiceAnagrafica.DataPropertyName = "PrimoDiCodiceAnagrafica"
            ColonnaCodiceAnagrafica.HeaderText = " "
            ColonnaCodiceAnagrafica.Name = "PrimoDiCodiceAnagrafica"
            ColonnaCodiceAnagrafica.Width = 50

            Dim ColonnaRagioneSociale As DataGridViewTextBoxColumn 'già visibile
            ColonnaRagioneSociale = New DataGridViewTextBoxColumn
            ColonnaRagioneSociale.DataPropertyName = "PrimoDiRagioneSociale"
            ColonnaRagioneSociale.HeaderText = "Ragione Sociale"
            ColonnaRagioneSociale.Name = "PrimoDiRagioneSociale"
            ' Ragione Sociale uses Fill mode with a 125-pixel minimum, so it takes leftover width
            ' and never shrinks below that.
            ColonnaRagioneSociale.MinimumWidth = 125
            ColonnaRagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Dim ColonnaTotaleImponibile As DataGridViewTextBoxColumn
            ColonnaTotaleImponibile = New DataGridViewTextBoxColumn
            ColonnaTotaleImponibile.DataPropertyName = "PrimoDiTotaleImponibile"
            ColonnaTotaleImponibile.HeaderText = "Imponibile"
            ColonnaTotaleImponibile.Name = "PrimoDiTotaleImponibile"
            ColonnaTotaleImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Amount columns share the g_FormatoValuta format and bold Arial 9. Only Dovuto also
            ' gets the document background colour.
            ColonnaTotaleImponibile.DefaultCellStyle.Format = DichiarazioniGenerali.g_FormatoValuta
            ColonnaTotaleImponibile.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
            ColonnaTotaleImponibile.Width = 70

            Dim ColonnaTotaleIva As DataGridViewTextBoxColumn
            ColonnaTotaleIva = New DataGridViewTextBoxColumn
            ColonnaTotaleIva.DataPropertyName = "PrimoDiTotaleIva"
            ColonnaTotaleIva.HeaderText = "Iva"
            ColonnaTotaleIva.Name = "PrimoDiTotaleIva"
            ColonnaTotaleIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaTotaleIva.DefaultCellStyle.Format = DichiarazioniGenerali.g_FormatoValuta
            ColonnaTotaleIva.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
            ColonnaTotaleIva.Width = 65

            Dim ColonnaTotaleDaVisualizzareInCercaDocumenti As DataGridViewTextBoxColumn
            ColonnaTotaleDaVisualizzareInCercaDocumenti = New DataGridViewTextBoxColumn
            ColonnaTotaleDaVisualizzareInCercaDocumenti.DataPropertyName = "PrimoDiTotaleDaVisualizzareInCercaDocumenti"
            ColonnaTotaleDaVisualizzareInCercaDocumenti.HeaderText = "Dovuto"
            ColonnaTotaleDaVisualizzareInCercaDocumenti.Name = "PrimoDiTotaleDaVisualizzareInCercaDocumenti"
            ColonnaTotaleDaVisualizzareInCercaDocumenti.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaTotaleDaVisualizzareInCercaDocumenti.DefaultCellStyle.Format = DichiarazioniGenerali.g_FormatoValuta
            ColonnaTotaleDaVisualizzareInCercaDocumenti.DefaultCellStyle.BackColor = Indice.BackColor
            ColonnaTotaleDaVisualizzareInCercaDocumenti.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
            ColonnaTotaleDaVisualizzareInCercaDocumenti.Width = 70

            ' Riferimento also uses Fill, so the grid splits the spare width between it and
            ' Ragione Sociale by FillWeight and overrides the Width set here. The reference group
            ' shares a WhiteSmoke background and a regular header font to set it apart from the
            ' document columns.
            Dim ColonnaRiferimento As DataGridViewTextBoxColumn
            ColonnaRiferimento = New DataGridViewTextBoxColumn
            ColonnaRiferimento.DataPropertyName = "PrimoDiRiferimento"
            ColonnaRiferimento.HeaderText = "Riferimento"
            ColonnaRiferimento.Name = "PrimoDiRiferimento"
            ColonnaRiferimento.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaRiferimento.Width = 160
            ColonnaRiferimento.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ColonnaRiferimento.HeaderCell.Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)

            Dim ColonnaNumeroRiferimento As DataGridViewTextBoxColumn
            ColonnaNumeroRiferimento = New DataGridViewTextBoxColumn
            ColonnaNumeroRiferimento.DataPropertyName = "PrimoDiNumeroRiferimento"
            ColonnaNumeroRiferimento.HeaderText = "N°"
            ColonnaNumeroRiferimento.Name = "PrimoDiNumeroRiferimento"
            ColonnaNumeroRiferimento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaNumeroRiferimento.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaNumeroRiferimento.Width = 80
            ColonnaNumeroRiferimento.HeaderCell.Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)

            Dim ColonnaDataRiferimento As DataGridViewTextBoxColumn
            ColonnaDataRiferimento = New DataGridViewTextBoxColumn
            ColonnaDataRiferimento.DataPropertyName = "PrimoDiDataRiferimento"
            ColonnaDataRiferimento.HeaderText = "Data"
            ColonnaDataRiferimento.Name = "PrimoDiDataRiferimento"
            ColonnaDataRiferimento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaDataRiferimento.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaDataRiferimento.Width = 70
            ColonnaDataRiferimento.HeaderCell.Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)

            ' Shows ProgressivoInvioFEInviato, right aligned like the other numbers.
            Dim ColonnaProgrFE As DataGridViewTextBoxColumn
            ColonnaProgrFE = New DataGridViewTextBoxColumn
            ColonnaProgrFE.DataPropertyName = "PrimoDiProgressivoInvioFEInviato"
            ColonnaProgrFE.HeaderText = "FE"
            ColonnaProgrFE.Name = "PrimoDiProgressivoInvioFEInviato"
            ColonnaProgrFE.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaProgrFE.Width = 50

            'Colonne nascoste
            '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            Dim ColonnaRagSoc As DataGridViewTextBoxColumn
            ' From here on the columns are bound but later hidden. Each row still carries
            ' destination, payment, weight, package and customer contact values, which stay
            ' readable through the column Name without using screen space.
            ColonnaRagSoc = New DataGridViewTextBoxColumn
            ColonnaRagSoc.DataPropertyName = "RagioneSocialeDestinazione"
            ColonnaRagSoc.HeaderText = "RagioneSocialeDestinazione"
            ColonnaRagSoc.Name = "RagioneSocialeDestinazione"
            ColonnaRagSoc.Width = 100

            Dim ColonnaInd As DataGridViewTextBoxColumn
            ColonnaInd = New DataGridViewTextBoxColumn
            ColonnaInd.DataPropertyName = "IndirizzoDestinazione"
            ColonnaInd.HeaderText = "IndirizzoDestinazione"
            ColonnaInd.Name = "IndirizzoDestinazione"
            ColonnaInd.Width = 100

            Dim ColonnaCap As DataGridViewTextBoxColumn
            ColonnaCap = New DataGridViewTextBoxColumn
            ColonnaCap.DataPropertyName = "CapDestinazione"
            ColonnaCap.HeaderText = "CapDestinazione"
            ColonnaCap.Name = "CapDestinazione"
            ColonnaCap.Width = 100

            Dim ColonnaCom As DataGridViewTextBoxColumn
            ColonnaCom = New DataGridViewTextBoxColumn
            ColonnaCom.DataPropertyName = "ComuneDestinazione"
            ColonnaCom.HeaderText = "ComuneDestinazione"
            ColonnaCom.Name = "ComuneDestinazione"
            ColonnaCom.Width = 100

            Dim ColonnaProv As DataGridViewTextBoxColumn
            ColonnaProv = New DataGridViewTextBoxColumn
            ColonnaProv.DataPropertyName = "ProvinciaDestinazione"
            ColonnaProv.HeaderText = "ProvinciaDestinazione"
            ColonnaProv.Name = "ProvinciaDestinazione"
            ColonnaProv.Width = 100

            Dim ColonnaTelDest As DataGridViewTextBoxColumn
            ColonnaTelDest = New DataGridViewTextBoxColumn
            ColonnaTelDest.DataPropertyName = "TelefonoDestinazione"
            ColonnaTelDest.HeaderText = "TelefonoDestinazione"
            ColonnaTelDest.Name = "TelefonoDestinazione"
            ColonnaTelDest.Width = 100


            Dim ColonnaPagamento As DataGridViewTextBoxColumn
            ColonnaPagamento = New DataGridViewTextBoxColumn
            ColonnaPagamento.DataPropertyName = "Pagamento"
            ColonnaPagamento.HeaderText = "Pagamento"
            ColonnaPagamento.Name = "Pagamento"
            ColonnaPagamento.Width = 100

            Dim ColonnaPeso As DataGridViewTextBoxColumn
            ColonnaPeso = New DataGridViewTextBoxColumn
            ColonnaPeso.DataPropertyName = "Peso"
            ColonnaPeso.HeaderText = "Peso"
            ColonnaPeso.Name = "Peso"
            ColonnaPeso.Width = 100

            Dim ColonnaColli As DataGridViewTextBoxColumn
            ColonnaColli = New DataGridViewTextBoxColumn
            ColonnaColli.DataPropertyName = "Colli"
            ColonnaColli.HeaderText = "Colli"
            ColonnaColli.Name = "Colli"
            ColonnaColli.Width = 100

            ' These contact fields come from TabellaAnagrafiche through a LEFT JOIN. They are NULL
            ' when no customer matches CodiceAnagrafica.
            Dim ColonnaTelUffAnagr As DataGridViewTextBoxColumn
            ColonnaTelUffAnagr = New DataGridViewTextBoxColumn
            ColonnaTelUffAnagr.DataPropertyName = "TelefonoUfficio"
            ColonnaTelUffAnagr.HeaderText = "TelefonoUfficio"
            ColonnaTelUffAnagr.Name = "TelefonoUfficio"
            ColonnaTelUffAnagr.Width = 100

            Dim ColonnaPredEmail1 As DataGridViewTextBoxColumn
            ColonnaPredEmail1 = New DataGridViewTextBoxColumn
            ColonnaPredEmail1.DataPropertyName = "PredefinitoEmail1"
            ColonnaPredEmail1.HeaderText = "PredefinitoEmail1"
            ColonnaPredEmail1.Name = "PredefinitoEmail1"
            ColonnaPredEmail1.Width = 100

            Dim ColonnaEmail1 As DataGridViewTextBoxColumn
            ColonnaEmail1 = New DataGridViewTextBoxColumn
            ColonnaEmail1.DataPropertyName = "Email1"
            ColonnaEmail1.HeaderText = "Email1"
            ColonnaEmail1.Name = "Email1"
            ColonnaEmail1.Width = 100

            Dim ColonnaPredEmail2 As DataGridViewTextBoxColumn
            ColonnaPredEmail2 = New DataGridViewTextBoxColumn
            ColonnaPredEmail2.DataPropertyName = "PredefinitoEmail2"
            ColonnaPredEmail2.HeaderText = "PredefinitoEmail2"
            ColonnaPredEmail2.Name = "PredefinitoEmail2"
            ColonnaPredEmail2.Width = 100

            Dim ColonnaEmail2 As DataGridViewTextBoxColumn
            ColonnaEmail2 = New DataGridViewTextBoxColumn
            ColonnaEmail2.DataPropertyName = "Email2"
            ColonnaEmail2.HeaderText = "Email2"
            ColonnaEmail2.Name = "Email2"
            ColonnaEmail2.Width = 100

            Dim ColonnaTelCellAnagr As DataGridViewTextBoxColumn
            ColonnaTelCellAnagr = New DataGridViewTextBoxColumn
            ColonnaTelCellAnagr.DataPropertyName = "CellularePrivato"
            ColonnaTelCellAnagr.HeaderText = "CellularePrivato"
            ColonnaTelCellAnagr.Name = "CellularePrivato"
            ColonnaTelCellAnagr.Width = 100


            ' Insert positions set the screen order, which differs from the build order: the
            ' reference group sits at 8 to 10, before the totals. The hiding code below uses
            ' positions 0 and 15 to 29, so it depends on this exact sequence.
            With Griglia
                .Columns.Insert(0, Colonna00)
                .Columns.Insert(1, ColonnaCodiceDocumento)
                .Columns.Insert(2, ColonnaTipoDocumento)
                .Columns.Insert(3, ColonnaNumeroDocumento)
                .Columns.Insert(4, ColonnaSerieDocumento)
                .Columns.Insert(5, ColonnaDataDocumento)
                .Columns.Insert(6, ColonnaCodiceAnagrafica)
                .Columns.Insert(7, ColonnaRagioneSociale)
                .Columns.Insert(8, ColonnaRiferimento)
                .Columns.Insert(9, ColonnaNumeroRiferimento)
                .Columns.Insert(10, ColonnaDataRiferimento)

                .Columns.Insert(11, ColonnaTotaleImponibile)
                .Columns.Insert(12, ColonnaTotaleIva)
                .Columns.Insert(13, ColonnaTotaleDaVisualizzareInCercaDocumenti)
                .Columns.Insert(14, ColonnaProgrFE)

                .Columns.Insert(15, ColonnaRagSoc)
                .Columns.Insert(16, ColonnaInd)
                .Columns.Insert(17, ColonnaCap)
                .Columns.Insert(18, ColonnaCom)
                .Columns.Insert(19, ColonnaProv)
                .Columns.Insert(20, ColonnaTelDest)
                .Columns.Insert(21, ColonnaPagamento)
                .Columns.Insert(22, ColonnaPeso)
                .Columns.Insert(23, ColonnaColli)

                .Columns.Insert(24, ColonnaTelUffAnagr)
                .Columns.Insert(25, ColonnaPredEmail1)
                .Columns.Insert(26, ColonnaEmail1)
                .Columns.Insert(27, ColonnaPredEmail2)
                .Columns.Insert(28, ColonnaEmail2)
                .Columns.Insert(29, ColonnaTelCellAnagr)
                ' DataSource is set only after all thirty columns exist, so each one binds to its
                ' alias straight away. Any extra DataSet field would stay unshown, since
                ' AutoGenerateColumns is off.
                .DataSource = Tabella_DB.Tables("TabellaDocumenti").DefaultView
            End With

        Catch ex As Exception
            ' The error only produces a message box. Execution then goes on to the hiding and
            ' sorting steps below.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Position 0 is the document index column.
        Griglia.Columns(0).Visible = False

        ' Positions 15 to 23 are the destination, payment, weight and package columns.
        Griglia.Columns(15).Visible = False
        Griglia.Columns(16).Visible = False
        Griglia.Columns(17).Visible = False
        Griglia.Columns(18).Visible = False
        Griglia.Columns(19).Visible = False
        Griglia.Columns(20).Visible = False
        Griglia.Columns(21).Visible = False
        Griglia.Columns(22).Visible = False
        Griglia.Columns(23).Visible = False

        ' Positions 24 to 29 are the customer phone and email columns.
        Griglia.Columns(24).Visible = False
        Griglia.Columns(25).Visible = False
        Griglia.Columns(26).Visible = False
        Griglia.Columns(27).Visible = False
        Griglia.Columns(28).Visible = False
        Griglia.Columns(29).Visible = False


        ' CaricaOrdinamentoGriglia is called twice with this form's and grid's names: once for the
        ' column to sort by, used as the key into Columns, and once for the direction. The sort
        ' runs while the grid is still hidden, so only the sorted order is drawn.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))
        Griglia.Visible = True

        ' The count is read after binding and sorting, so it reflects the rows the query returned.
        LabelNumeroDocumenti.Text = "N° documenti visualizzati: " & Griglia.RowCount

        ' Binding usually selects the first row, so the selection is cleared to leave no row
        ' highlighted after a search.
        Griglia.ClearSelection()

        ' Restores the normal cursor set to WaitCursor at the start of the refresh.
        Me.Cursor = Cursors.Default

    End Sub

End Class
