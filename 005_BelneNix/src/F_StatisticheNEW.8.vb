' Fills two statistics views on the form from MySQL through the shared connection ConnessioneDB.
' Each procedure starts from a fixed SELECT and adds one "and" clause for each filter control that
' is not empty. Text filters are bound as named parameters, while date bounds are converted with
' ConvertiInDataPerDBMySQL and written straight into the SQL text. CalcolaTotaliArticoliUscita
' sums quantity and taxable amount over article rows of documents whose DocumentoDaTerzi flag is 0
' and writes formatted totals into text boxes. AggiornaGrigliaDocumentiIngresso loads documents
' whose flag is 1 into GrigliaIngresso with hand-built columns, then calls
' CalcolaTotaliDocumentiIngresso and updates the record counter. Both read the same customer,
' agent and date filter controls, so the two views follow one filter set.
Imports MySql.Data.MySqlClient
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes TotaleQuantitaArticoliUscita and TotaleImponibileUscita from the current filters.
    ''' ConnessioneDB must already be open with no other reader open on it, because a
    ''' MySqlConnection allows only one open data reader at a time.
    ''' </summary>
    Public Sub CalcolaTotaliArticoliUscita()

        'Totale ARTICOLI in USCITA

        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader
        ' Criterio holds an optional extra WHERE fragment. It is a single space when no condition
        ' is needed, so the concatenation below stays valid.
        Dim Criterio As String

        ' "Articoli (tutti)" counts every article row. Any other view mode keeps only rows whose
        ' document type has ScaricaMagazzino = 1.
        If TipoVisualizzazione.Text = "Articoli (tutti)" Then
            Criterio = " "
        Else
            Criterio = " and TabellaParametriDocumenti.ScaricaMagazzino = 1 "
        End If

        ' The SQL is built in the shared g_Comando field. The base conditions are DocumentoDaTerzi
        ' = 0, Articolo = 1 and PrezzoUnitario >= 0, so rows with a negative unit price are left
        ' out of both sums. The LEFT JOIN keeps rows with no matching TabellaAnagrafiche record,
        ' but any customer-field filter below drops them, because the compared column is then
        ' NULL.
        g_Comando = "Select sum(TabellaRighe.Imponibile) as SommaDiTotale, " & _
                    " sum(TabellaRighe.Qta) as SommaDiQta " & _
                    " From ((TabellaRighe INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaRighe.Codice) " & _
                    " INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaRighe.CodiceDocumento) " & _
                    " LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaRighe.CodiceAnagrafica " & _
                    " WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 and TabellaRighe.Articolo = 1 and TabellaRighe.PrezzoUnitario >= 0 " & Criterio

        ' Each non-empty box adds an equality clause and a parameter. The name in the SQL and the
        ' name in AddWithValue must stay identical, otherwise the command runs with an unbound
        ' parameter. Values are passed as the raw Text strings.
        If Not Campo1Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo1 = @Campo1Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo1Anagrafiche", Campo1Anagrafiche.Text)
        End If

        If Not Campo2Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo2 = @Campo2Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo2Anagrafiche", Campo2Anagrafiche.Text)
        End If

        If Not Campo3Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo3 = @Campo3Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo3Anagrafiche", Campo3Anagrafiche.Text)
        End If

        If Not Campo4Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo4 = @Campo4Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo4Anagrafiche", Campo4Anagrafiche.Text)
        End If

        If Not Campo5Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo5 = @Campo5Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo5Anagrafiche", Campo5Anagrafiche.Text)
        End If

        If Not Campo6Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo6 = @Campo6Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo6Anagrafiche", Campo6Anagrafiche.Text)
        End If

        If Not Campo7Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo7 = @Campo7Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo7Anagrafiche", Campo7Anagrafiche.Text)
        End If

        If Not Campo8Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo8 = @Campo8Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo8Anagrafiche", Campo8Anagrafiche.Text)
        End If

        If Not Campo9Anagrafiche.Text = "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo9 = @Campo9Anagrafiche "
            Comando.Parameters.AddWithValue("@Campo9Anagrafiche", Campo9Anagrafiche.Text)
        End If

        ' The "Articoli" suffix keeps these parameter names distinct from the customer-field
        ' parameters of the same index.
        If Not Campo1.Text = "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo1 = @Campo1Articoli "
            Comando.Parameters.AddWithValue("@Campo1Articoli", Campo1.Text)
        End If

        If Not Campo2.Text = "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo2 = @Campo2Articoli "
            Comando.Parameters.AddWithValue("@Campo2Articoli", Campo2.Text)
        End If

        If Not Campo3.Text = "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo3 = @Campo3Articoli "
            Comando.Parameters.AddWithValue("@Campo3Articoli", Campo3.Text)
        End If

        If Not Campo4.Text = "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo4 = @Campo4Articoli "
            Comando.Parameters.AddWithValue("@Campo4Articoli", Campo4.Text)
        End If

        If Not Campo5.Text = "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo5 = @Campo5Articoli "
            Comando.Parameters.AddWithValue("@Campo5Articoli", Campo5.Text)
        End If

        If Not CodiceAnagrafica.Text = "" Then
            g_Comando = g_Comando & " and TabellaRighe.CodiceAnagrafica = @CodiceAnagrafica "
            Comando.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)
        End If

        ' The three date blocks exclude each other. Two valid dates give a closed range, one valid
        ' date gives a single bound, and with neither valid no date filter is added. For example,
        ' a valid Dal with an empty Al adds only DataDocumento >= the converted Dal. DateValue
        ' drops any time part before conversion, and the result is inserted as a quoted literal,
        ' not a parameter.
        If IsDate(Dal.Text) And IsDate(Al.Text) Then
            g_Comando = g_Comando & " and TabellaRighe.DataDocumento >= " & _
                                    " '" & ConvertiInDataPerDBMySQL(CStr(DateValue(Dal.Text))) & _
                                    "'  and TabellaRighe.DataDocumento <= " & _
                                    " '" & ConvertiInDataPerDBMySQL(CStr(DateValue(Al.Text))) & "' "
        End If

        If IsDate(Dal.Text) And Not IsDate(Al.Text) Then
            g_Comando = g_Comando & " and TabellaRighe.DataDocumento >= " & _
                                    " '" & ConvertiInDataPerDBMySQL(CStr(DateValue(Dal.Text))) & "' "
        End If

        If Not IsDate(Dal.Text) And IsDate(Al.Text) Then
            g_Comando = g_Comando & " and TabellaRighe.DataDocumento <= " & _
                                    " '" & ConvertiInDataPerDBMySQL(CStr(DateValue(Al.Text))) & "' "
        End If


        If Not CodiceAgente.Text = "" Then
            g_Comando = g_Comando & " and TabellaRighe.CodiceAgente = @CodiceAgente"
            Comando.Parameters.AddWithValue("@CodiceAgente", CodiceAgente.Text)
        End If

        If Not CodiceDocumentoUscita.Text = "" Then
            g_Comando = g_Comando & " and TabellaRighe.CodiceDocumento = @CodiceDocumento "
            Comando.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoUscita.Text)
        End If

        ' "Tutti" in the warehouse box means no warehouse filter. Any other text must match
        ' CodiceMagazzino exactly.
        If Not CodiceMagazzino.Text = "Tutti" Then
            g_Comando = g_Comando & " and TabellaRighe.CodiceMagazzino = @CodiceMagazzino "
            Comando.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        End If


        ' CommandText is assigned only after every clause has been appended, and the parameters
        ' are already attached to Comando by then.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' SUM without GROUP BY returns one row even when no line matches, with NULL sums. So the
        ' empty case is handled by the IsDBNull checks that set "", not by the HasRows branch.
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            If Not IsDBNull(Reader("SommaDiQta")) Then
                TotaleQuantitaArticoliUscita.Text = Reader("SommaDiQta")
            Else
                TotaleQuantitaArticoliUscita.Text = ""
            End If
            If Not IsDBNull(Reader("SommaDiTotale")) Then
                TotaleImponibileUscita.Text = Reader("SommaDiTotale")
            Else
                TotaleImponibileUscita.Text = ""
            End If
        Else
            TotaleQuantitaArticoliUscita.Text = ""
            TotaleImponibileUscita.Text = ""
        End If
        ' Closing the reader frees the shared connection for the next command run on it.
        Reader.Close()

        ' Both boxes are parsed again with ConvertiInNumero and shown with g_DecimaliQta or
        ' g_DecimaliValuta decimals. This step also runs when the boxes were just set to "".
        TotaleQuantitaArticoliUscita.Text = FormatNumber(ConvertiInNumero(TotaleQuantitaArticoliUscita.Text), g_DecimaliQta)
        TotaleImponibileUscita.Text = FormatNumber(ConvertiInNumero(TotaleImponibileUscita.Text), g_DecimaliValuta)

        ' The query sums only taxable amount and quantity for each row, so the VAT, total and
        ' withholding boxes are blanked rather than left with values from an earlier view.
        TotaleIvaUscita.Text = ""
        TotaleUscita.Text = ""
        TotaleRitenutaUscita.Text = ""


    End Sub

    ''' <summary>
    ''' Rebuilds GrigliaIngresso from scratch with the documents matching the filters, ordered by
    ''' date, and then refreshes the related totals and the counter.
    ''' </summary>
    Public Sub AggiornaGrigliaDocumentiIngresso()

        ' Unbinding, resetting RowCount and setting ColumnCount to 0 remove the previous layout.
        ' The Insert calls below therefore start from an empty column collection instead of adding
        ' next to old columns.
        GrigliaIngresso.DataSource = Nothing
        GrigliaIngresso.RowCount = 1
        GrigliaIngresso.CurrentCell = Nothing
        GrigliaIngresso.ColumnCount = 0

        GrigliaIngresso.Refresh()

        ' Only the columns defined below appear, and each one finds its data through
        ' DataPropertyName.
        GrigliaIngresso.AutoGenerateColumns = False

        Dim Comando As String
        Dim Campo1 As DataGridViewTextBoxColumn
        Dim Campo2 As DataGridViewTextBoxColumn
        Dim Campo3 As DataGridViewTextBoxColumn
        Dim Campo4 As DataGridViewTextBoxColumn
        Dim Campo5 As DataGridViewTextBoxColumn
        Dim Campo6 As DataGridViewTextBoxColumn
        Dim Campo7 As DataGridViewTextBoxColumn
        Dim Campo8 As DataGridViewTextBoxColumn
        Dim Campo9 As DataGridViewTextBoxColumn
        Dim Campo10 As DataGridViewTextBoxColumn
        Dim Adattatore As MySqlDataAdapter
        Dim ComandoSelezione As New MySqlCommand
        Dim Dati As DataSet
        Dim Errore As Exception
        Dim Indice As Integer
        Dim CriterioSegno As String
        Dim CriterioStampaImporti As String

        ' CriterioSegno is written into the SQL as a multiplier for credit documents. For example,
        ' a document with CreaCredito = 1, CreaDebito = 0 and TotaleImponibile 100 shows -100 in
        ' the credit/debit view and 100 in any other view.
        If TipoVisualizzazione.Text = "Documenti (che creano credito/debito)" Then

            CriterioSegno = "-1"

        Else

            CriterioSegno = "1"

        End If


        ' CriterioStampaImporti is a column name joined into the SQL text. It only ever takes one
        ' of these two fixed names.
        If VisualizzaTotaleDocumento.Checked = True Then
            CriterioStampaImporti = "TotaleDocumento"
        Else
            CriterioStampaImporti = "TotaleDaVisualizzareInCercaDocumenti"
        End If


        ' The nested IFs test CreaDebito first, so a document with both flags set keeps its
        ' positive amount. Only CreaCredito = 1 without CreaDebito = 1 gets the sign, and every
        ' other case returns the plain amount. The same rule applies to taxable amount, VAT and
        ' the chosen total column. TotaleRitenutaTMP is the negated withholding, or an empty
        ' string when it is zero, so zero withholdings show as blank cells. DocumentoDaTerzi = 1
        ' is the opposite of the row-totals query.
        Comando = "Select TabellaDocumenti.Riferimento, TabellaDocumenti.NumeroRiferimento, TabellaDocumenti.DataRiferimento, " & _
        "TabellaDocumenti.CodiceAnagrafica, TabellaDocumenti.RagioneSociale, " & _
                "IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti.TotaleImponibile, " & _
                "IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti.TotaleImponibile * " & CriterioSegno & ", " & _
                "IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, TabellaDocumenti.TotaleImponibile, TabellaDocumenti.TotaleImponibile))) as TotaleImponibileTMP, " & _
                "IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti.TotaleIva, " & _
                "IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti.TotaleIva * " & CriterioSegno & ", " & _
                "IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, TabellaDocumenti.TotaleIva, TabellaDocumenti.TotaleIva))) as TotaleIvaTMP, " & _
                "IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti." & CriterioStampaImporti & ", " & _
                "IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti." & CriterioStampaImporti & " * " & CriterioSegno & ", " & _
                "IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, " & _
                "TabellaDocumenti." & CriterioStampaImporti & ", " & _
                "TabellaDocumenti." & CriterioStampaImporti & "))) as TotaleDocumentoTMP, " & _
                "IF(TabellaDocumenti.TotaleRitenuta <> 0, TabellaDocumenti.TotaleRitenuta * -1,'') as TotaleRitenutaTMP " & _
                "From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " & _
                "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " & _
                "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 "
        ' Customer filters follow the same pattern as in the row totals. Because of the LEFT JOIN,
        ' documents without a matching customer record drop out as soon as one of these filters is
        ' set.
        If Not Campo1Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo1 = @Campo1Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo1Anagrafiche", Campo1Anagrafiche.Text)
        End If

        If Not Campo2Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo2 = @Campo2Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo2Anagrafiche", Campo2Anagrafiche.Text)
        End If

        If Not Campo3Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo3 = @Campo3Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo3Anagrafiche", Campo3Anagrafiche.Text)
        End If

        If Not Campo4Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo4 = @Campo4Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo4Anagrafiche", Campo4Anagrafiche.Text)
        End If

        If Not Campo5Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo5 = @Campo5Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo5Anagrafiche", Campo5Anagrafiche.Text)
        End If

        If Not Campo6Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo6 = @Campo6Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo6Anagrafiche", Campo6Anagrafiche.Text)
        End If

        If Not Campo7Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo7 = @Campo7Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo7Anagrafiche", Campo7Anagrafiche.Text)
        End If

        If Not Campo8Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo8 = @Campo8Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo8Anagrafiche", Campo8Anagrafiche.Text)
        End If

        If Not Campo9Anagrafiche.Text = "" Then
            Comando = Comando & " and TabellaAnagrafiche.Campo9 = @Campo9Anagrafiche "
            ComandoSelezione.Parameters.AddWithValue("@Campo9Anagrafiche", Campo9Anagrafiche.Text)
        End If

        If Not CodiceAgente.Text = "" Then
            Comando = Comando & " and TabellaDocumenti.CodiceAgente = @CodiceAgente"
            ComandoSelezione.Parameters.AddWithValue("@CodiceAgente", CodiceAgente.Text)
        End If

        ' The combo text is compared with a TabellaDocumenti column of the same name.
        If Not ComboRiferimentoDocumento.Text = "" Then
            Comando = Comando & " and TabellaDocumenti.ComboRiferimentoDocumento = @ComboRiferimentoDocumento "
            ComandoSelezione.Parameters.AddWithValue("@ComboRiferimentoDocumento", ComboRiferimentoDocumento.Text)
        End If

        If Not CodiceAnagrafica.Text = "" Then
            Comando = Comando & " and CodiceAnagrafica = @CodiceAnagrafica "
            ComandoSelezione.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)
        End If

        ' This is the same three-way date logic as in CalcolaTotaliArticoliUscita, applied to
        ' DataRiferimento instead of DataDocumento.
        If IsDate(Dal.Text) And IsDate(Al.Text) Then
            Comando = Comando & " and DataRiferimento >= " & _
                                "'" & ConvertiInDataPerDBMySQL(CStr(DateValue(Dal.Text))) & _
                                 "'  and DataRiferimento <= " & _
                                 "'" & ConvertiInDataPerDBMySQL(CStr(DateValue(Al.Text))) & "' "
        End If

        If IsDate(Dal.Text) And Not IsDate(Al.Text) Then
            Comando = Comando & " and DataRiferimento >= " & _
                                "'" & ConvertiInDataPerDBMySQL(CStr(DateValue(Dal.Text))) & "' "
        End If

        If Not IsDate(Dal.Text) And IsDate(Al.Text) Then
            Comando = Comando & " and DataRiferimento <= " & _
                                "'" & ConvertiInDataPerDBMySQL(CStr(DateValue(Al.Text))) & "' "
        End If

        If Not CodiceDocumentoIngresso.Text = "" Then
            Comando = Comando & " and TabellaDocumenti.CodiceDocumento = @CodiceDocumento "
            ComandoSelezione.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoIngresso.Text)
        End If

        ' This view keeps only document types with at least one of the credit or debit flags set.
        ' It is the same view that switches on the -1 sign above.
        If TipoVisualizzazione.Text = "Documenti (che creano credito/debito)" Then
            Comando = Comando & " and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If

        ' Rows come back oldest first. Since sorting is turned off below, this is the order shown,
        ' and the scroll step near the end relies on the newest rows being last.
        Comando = Comando & " order by TabellaDocumenti.DataRiferimento "

        ' Any failure in the query or the column setup is shown in a message box, and execution
        ' then continues with the steps after End Try.
        Try

            Dati = New DataSet
            ComandoSelezione.CommandText = Comando
            ComandoSelezione.Connection = ConnessioneDB
            Adattatore = New MySqlDataAdapter(ComandoSelezione)
            ' "TabellaDocumenti" is the table name used later to pick the DefaultView for binding.
            Adattatore.Fill(Dati, "TabellaDocumenti")

            ' This column binds to "Indice", a name the query does not return, so its cells stay
            ' empty. It is inserted at position 0 and hidden after End Try.
            Campo3 = New DataGridViewTextBoxColumn
            Campo3.DataPropertyName = "Indice"
            Campo3.HeaderText = "Indice"
            Campo3.Name = "Indice"

            Indice = 1

            ' CAMPO Riferimento
            Campo2 = New DataGridViewTextBoxColumn
            ' The Campo variable numbers do not follow grid position. The Insert indices further
            ' down decide the display order.
            Campo2.DataPropertyName = "Riferimento"
            Campo2.HeaderText = "Documento"
            Campo2.Name = "Riferimento"
            Campo2.DefaultCellStyle.BackColor = Color.White
            Campo2.DefaultCellStyle.SelectionBackColor = Color.White
            Campo2.Width = 160

            ' CAMPO NumeroRiferimento
            Campo1 = New DataGridViewTextBoxColumn
            Campo1.DataPropertyName = "NumeroRiferimento"
            Campo1.HeaderText = "N°"
            Campo1.Name = "NumeroRiferimento"
            Campo1.DefaultCellStyle.BackColor = Color.White
            Campo1.DefaultCellStyle.SelectionBackColor = Color.White
            Campo1.Width = 60

            ' CAMPO DataRiferimento
            Campo4 = New DataGridViewTextBoxColumn
            Campo4.DataPropertyName = "DataRiferimento"
            Campo4.HeaderText = "Data"
            Campo4.Name = "DataRiferimento"
            Campo4.DefaultCellStyle.BackColor = Color.White
            Campo4.DefaultCellStyle.SelectionBackColor = Color.White
            Campo4.Width = 80

            ' CAMPO CodiceAnagrafica
            Campo5 = New DataGridViewTextBoxColumn
            Campo5.DataPropertyName = "CodiceAnagrafica"
            Campo5.HeaderText = "Codice"
            Campo5.Name = "CodiceAnagrafica"
            Campo5.Width = 60

            ' CAMPO RagioneSociale
            Campo6 = New DataGridViewTextBoxColumn
            Campo6.DataPropertyName = "RagioneSociale"
            Campo6.HeaderText = "Ragione Sociale"
            Campo6.Name = "RagioneSociale"
            Campo6.Width = 280
            Campo6.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' CAMPO TotaleImponibile
            Campo8 = New DataGridViewTextBoxColumn
            Campo8.DataPropertyName = "TotaleImponibileTMP"
            Campo8.HeaderText = "Imponibile"
            Campo8.Name = "TotaleImponibileTMP"
            Campo8.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' g_FormatoValuta is the display format for the numeric taxable amounts; the VAT and
            ' total columns use the same format.
            Campo8.DefaultCellStyle.Format = g_FormatoValuta
            Campo8.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Campo8.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            Campo8.Width = 100

            ' CAMPO TotaleIva
            Campo9 = New DataGridViewTextBoxColumn
            Campo9.DataPropertyName = "TotaleIvaTMP"
            Campo9.HeaderText = "Iva"
            Campo9.Name = "TotaleIvaTMP"
            Campo9.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Campo9.DefaultCellStyle.Format = g_FormatoValuta
            Campo9.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Campo9.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            Campo9.Width = 70

            ' CAMPO TotaleDocumento
            Campo7 = New DataGridViewTextBoxColumn
            Campo7.DataPropertyName = "TotaleDocumentoTMP"
            Campo7.HeaderText = "Totale"
            Campo7.Name = "TotaleDocumentoTMP"
            Campo7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Campo7.DefaultCellStyle.Format = g_FormatoValuta
            ' The total column takes its colour from the TipoDocumentoUscita control, so the two
            ' match.
            Campo7.DefaultCellStyle.BackColor = TipoDocumentoUscita.BackColor
            Campo7.DefaultCellStyle.SelectionBackColor = TipoDocumentoUscita.BackColor
            Campo7.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Campo7.Width = 100

            ' CAMPO TotaleRitenuta
            Campo10 = New DataGridViewTextBoxColumn
            Campo10.DataPropertyName = "TotaleRitenutaTMP"
            Campo10.HeaderText = "Ritenuta"
            Campo10.Name = "TotaleRitenutaTMP"
            Campo10.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Campo10.DefaultCellStyle.Format = g_FormatoValuta
            Campo10.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Campo10.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            Campo10.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            Campo10.Width = 60

            ' The Insert positions fix the display order: hidden Indice, document, number, date,
            ' code, name, taxable amount, VAT, total, and then withholding when present.
            GrigliaIngresso.Columns.Insert(0, Campo3)
            GrigliaIngresso.Columns.Insert(1, Campo2)
            GrigliaIngresso.Columns.Insert(2, Campo1)
            GrigliaIngresso.Columns.Insert(3, Campo4)
            GrigliaIngresso.Columns.Insert(4, Campo5)
            GrigliaIngresso.Columns.Insert(5, Campo6)
            GrigliaIngresso.Columns.Insert(6, Campo8)

            GrigliaIngresso.Columns.Insert(7, Campo9)
            GrigliaIngresso.Columns.Insert(8, Campo7)

            ' The withholding column is added only when EsistenzaDocumentiConRitenutaTMP is True.
            ' That flag is not set by either procedure here.
            If EsistenzaDocumentiConRitenutaTMP = True Then
                GrigliaIngresso.Columns.Insert(9, Campo10)
            End If

            ' Binding after the columns exist lets each column pull its field by DataPropertyName
            ' from the DefaultView.
            GrigliaIngresso.DataSource = Dati.Tables("TabellaDocumenti").DefaultView

        Catch ex As Exception

            Errore = ex
            MessageBox.Show(Errore.Message)

        Finally

        End Try

        ' Hides the empty Indice column at index 0.
        GrigliaIngresso.Columns(0).Visible = False

        ' Sorting is turned off on every column, so clicking a header cannot reorder the
        ' date-ordered rows.
        For ContaColonne As Integer = 0 To GrigliaIngresso.ColumnCount - 1
            GrigliaIngresso.Columns(ContaColonne).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Deve andare "a capo" se il testo è troppo lungo?
        ' false > no (inserire ... dopo 12, true > Si
        GrigliaIngresso.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' L' altezza delle righe si adatta in base al testo più lungo
        GrigliaIngresso.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)

        ' Makes row RowCount - 2 the first displayed row, which brings the latest dates into view.
        ' For example, with 10 rows the first visible index becomes 8. The guard keeps the index
        ' at 1 or more.
        If GrigliaIngresso.RowCount > 2 Then
            GrigliaIngresso.FirstDisplayedScrollingRowIndex = GrigliaIngresso.RowCount - 2
        End If

        ' The totals for this grid are recomputed only after the grid has been rebound with the
        ' new filters.
        CalcolaTotaliDocumentiIngresso()

        TotaleRecordIngresso.Visible = True
        ' RowCount is read after binding, so the counter shows the rows loaded by this call.
        TotaleRecordIngresso.Text = "... visualizzati: " & GrigliaIngresso.RowCount

        GrigliaIngresso.Visible = True


        ' Deseleziono la riga in modo tale da non avere il background azzurro
        GrigliaIngresso.ClearSelection()

    End Sub

End Class
