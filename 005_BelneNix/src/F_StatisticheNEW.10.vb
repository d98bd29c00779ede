' Computes the incoming-side figures of the statistics form, covering only documents whose
' parameter row has DocumentoDaTerzi = 1, and routes the Export button to the matching export
' routine. The two query-based methods build a MySQL aggregate statement in the shared g_Comando
' string, starting from a fixed SELECT and appending one AND clause for each filter control that
' is filled in. Each runs the statement on the shared ConnessioneDB, reads the single result row
' into the total text boxes, and closes the reader. Only then does it reformat those boxes using
' g_DecimaliValuta or g_DecimaliQta. CalcolaTotaliIvaIngresso instead rebuilds the same boxes from
' the cells already shown in GrigliaIngresso.
Imports MySql.Data.MySqlClient

Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    '##########################################################################################################################
    ' Calcolo totali di entrata
    '##########################################################################################################################
    Public Sub CalcolaTotaliDocumentiIngresso()

        Dim ComandoMySql As New MySqlCommand
        Dim MyReader As MySqlDataReader

        Dim TipoQuery As String
        Dim TotaleDaVisualizzare As String

        ' TipoQuery is spliced into the SQL as a multiplier applied only to documents with
        ' CreaCredito = 1, which lets credits subtract from the sums. For example, a debit
        ' document of 100 and a credit document of 40 give 100 + 40 * -1 = 60 in this mode, but
        ' 140 in any other mode.
        If TipoVisualizzazione.Text = "Documenti (che creano credito/debito)" Then
            TipoQuery = "-1"
        Else
            TipoQuery = "1"
        End If

        ' Picks which TabellaDocumenti column feeds SommaDiTotaleDocumento. Imponibile and IVA are
        ' always summed from their own columns whatever this checkbox says.
        If VisualizzaTotaleDocumento.Checked Then
            TotaleDaVisualizzare = "TotaleDocumento"
        Else
            TotaleDaVisualizzare = "TotaleDaVisualizzareInCercaDocumenti"
        End If

        ' In questa select leggo anche il totale ritenuta e per vedere se esistono o no documenti che prevedono una ritenuta e rendere così 
        ' visibili le colonne che consentono di impostare la ritenuta

        g_Comando = "Select " & _
                    "sum(IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti.TotaleImponibile, IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti.TotaleImponibile * " & TipoQuery & ", IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, TabellaDocumenti.TotaleImponibile, TabellaDocumenti.TotaleImponibile)))) as SommaDiImponibile, " & _
                    "sum(IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti.TotaleIva, IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti.TotaleIva * " & TipoQuery & ", IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, TabellaDocumenti.TotaleIva, TabellaDocumenti.TotaleIva)))) as SommaDiIva, " & _
                    "sum(IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti." & TotaleDaVisualizzare & ", IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti." & TotaleDaVisualizzare & " * " & TipoQuery & ", IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, TabellaDocumenti." & TotaleDaVisualizzare & ", TabellaDocumenti." & TotaleDaVisualizzare & ")))) as SommaDiTotaleDocumento, " & _
                    "sum(TabellaDocumenti.TotaleRitenuta * -1) as SommaDiTotaleRitenuta " & _
                    "From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " & _
                    "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " & _
                    "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 "

        ' Each filled Campo filter adds an equality test on the LEFT JOINed TabellaAnagrafiche. A
        ' document with no matching anagrafica has NULL in those columns, so it drops out as soon
        ' as any of these filters is set.
        If Campo1Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo1 = '" & ConvertiInStringa(Campo1Anagrafiche.Text) & "' "
        End If

        If Campo2Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo2 = '" & ConvertiInStringa(Campo2Anagrafiche.Text) & "' "
        End If

        If Campo3Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo3 = '" & ConvertiInStringa(Campo3Anagrafiche.Text) & "' "
        End If

        If Campo4Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo4 = '" & ConvertiInStringa(Campo4Anagrafiche.Text) & "' "
        End If

        If Campo5Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo5 = '" & ConvertiInStringa(Campo5Anagrafiche.Text) & "' "
        End If

        If Campo6Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo6 = '" & ConvertiInStringa(Campo6Anagrafiche.Text) & "' "
        End If

        If Campo7Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo7 = '" & ConvertiInStringa(Campo7Anagrafiche.Text) & "' "
        End If

        If Campo8Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo8 = '" & ConvertiInStringa(Campo8Anagrafiche.Text) & "' "
        End If

        If Campo9Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo9 = '" & ConvertiInStringa(Campo9Anagrafiche.Text) & "' "
        End If

        If CodiceAgente.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.CodiceAgente = '" & ConvertiInStringa(CodiceAgente.Text) & "'"
        End If

        If ComboRiferimentoDocumento.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.ComboRiferimentoDocumento = '" & ConvertiInStringa(ComboRiferimentoDocumento.Text) & "' "
        End If

        If CodiceAnagrafica.Text <> "" Then
            ' The column is unqualified here, whereas CalcolaTotaliArticoliIngresso writes
            ' TabellaDocumenti.CodiceAnagrafica for the same filter.
            g_Comando = g_Comando & " and CodiceAnagrafica = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "' "
        End If

        ' The three date branches are mutually exclusive, giving both bounds, only a lower bound
        ' or only an upper bound. For example, Dal valid and Al empty adds just DataRiferimento >=
        ' Dal. When neither text is a date, no date condition is added at all.
        If IsDate(Dal.Text) And IsDate(Al.Text) Then
            g_Comando = g_Comando & " and DataRiferimento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & _
                                   " and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDate(Dal.Text) And Not IsDate(Al.Text) Then
            g_Comando = g_Comando & " and DataRiferimento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If Not IsDate(Dal.Text) And IsDate(Al.Text) Then
            g_Comando = g_Comando & " and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        ' Matches the -1 multiplier chosen above, so this mode sums only documents flagged as
        ' credit or debit. Other modes also include documents with both flags at 0, which the
        ' nested IF adds unsigned.
        If TipoVisualizzazione.Text = "Documenti (che creano credito/debito)" Then
            g_Comando = g_Comando & " and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If

        If CodiceDocumentoIngresso.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.CodiceDocumento = '" & ConvertiInStringa(CodiceDocumentoIngresso.Text) & "' "
        End If

        ' g_Comando is shared state that each calculation overwrites, so its text only reflects
        ' the most recent query built.
        ComandoMySql.CommandText = g_Comando

        ComandoMySql.Connection = ConnessioneDB
        ' The reader holds ConnessioneDB until MyReader.Close below, and MySQL Connector/NET
        ' allows only one open reader per connection. Any other command on that connection must
        ' wait until then.
        MyReader = ComandoMySql.ExecuteReader()

        ' An aggregate SELECT without GROUP BY yields one row even when nothing matches, but then
        ' each SUM is NULL. That is why every column is checked for DBNull and replaced with "0".
        If MyReader.HasRows Then
            MyReader.Read()

            ' Se il calcolo non è stato reso ritorna campi vuoti allora dico allibri che i totali sono 0, occorre questo controllo in quanto 
            ' si possono calcolare tutti i documenti anche non co.

            If Not IsDBNull(MyReader("SommaDiImponibile")) Then
                TotaleImponibileIngresso.Text = MyReader("SommaDiImponibile")
            Else
                TotaleImponibileIngresso.Text = "0"
            End If
            If Not IsDBNull(MyReader("SommaDiIva")) Then
                TotaleIvaIngresso.Text = MyReader("SommaDiIva")
            Else
                TotaleIvaIngresso.Text = "0"
            End If
            If Not IsDBNull(MyReader("SommaDiTotaleDocumento")) Then
                TotaleIngresso.Text = MyReader("SommaDiTotaleDocumento")
            Else
                TotaleIngresso.Text = "0"
            End If
            If Not IsDBNull(MyReader("SommaDiTotaleRitenuta")) Then
                TotaleRitenutaIngresso.Text = MyReader("SommaDiTotaleRitenuta")
            Else
                TotaleRitenutaIngresso.Text = "0"
            End If
        Else
            TotaleImponibileIngresso.Text = "0"
            TotaleIvaIngresso.Text = "0"
            TotaleIngresso.Text = "0"
            TotaleRitenutaIngresso.Text = "0"
        End If

        MyReader.Close()

        ' The raw sums are reparsed and formatted with the currency decimals. Ritenuta is left out
        ' here because its display depends on the flag checked below.
        TotaleImponibileIngresso.Text = FormatNumber(ConvertiInNumero(TotaleImponibileIngresso.Text), g_DecimaliValuta)
        TotaleIvaIngresso.Text = FormatNumber(ConvertiInNumero(TotaleIvaIngresso.Text), g_DecimaliValuta)
        TotaleIngresso.Text = FormatNumber(ConvertiInNumero(TotaleIngresso.Text), g_DecimaliValuta)

        ' EsistenzaDocumentiConRitenutaTMP is read here but set outside this code. The query
        ' negates TotaleRitenuta before summing, so a stored total of -15 becomes 15 and is shown,
        ' while a stored total of 15 becomes -15 and the box is blanked.
        If EsistenzaDocumentiConRitenutaTMP = True Then
            If ConvertiInNumero(TotaleRitenutaIngresso.Text) > 0 Then
                TotaleRitenutaIngresso.Text = FormatNumber(ConvertiInNumero(TotaleRitenutaIngresso.Text), g_DecimaliValuta)
            Else
                TotaleRitenutaIngresso.Text = ""
            End If
        Else
            TotaleRitenutaIngresso.Text = ""
            ' The box is disabled here, and nothing in these methods turns it back on.
            TotaleRitenutaIngresso.Enabled = False
        End If

    End Sub


    '##########################################################################################################################
    ' Calcolo Totali Iva Ingresso 
    '##########################################################################################################################
    Public Sub CalcolaTotaliIvaIngresso()

        ' The # suffix makes these Double accumulators that start at 0. An empty grid therefore
        ' shows three zero totals.
        Dim Totale#, Iva#, TotaleDocumento#
        Dim I As Integer

        ' Sums the text currently displayed in columns 2, 3 and 4, converting it back through
        ' ConvertiInNumero. The totals therefore follow whatever formatting and rows the grid
        ' holds rather than re-querying the database.
        For I = 0 To GrigliaIngresso.RowCount - 1
            Totale = Totale + ConvertiInNumero(GrigliaIngresso.Rows(I).Cells(2).FormattedValue)
            Iva = Iva + ConvertiInNumero(GrigliaIngresso.Rows(I).Cells(3).FormattedValue)
            TotaleDocumento = TotaleDocumento + ConvertiInNumero(GrigliaIngresso.Rows(I).Cells(4).FormattedValue)
        Next


        TotaleImponibileIngresso.Text = FormatNumber(Totale, g_DecimaliValuta)
        TotaleIvaIngresso.Text = FormatNumber(Iva, g_DecimaliValuta)
        TotaleIngresso.Text = FormatNumber(TotaleDocumento, g_DecimaliValuta)

    End Sub


    '##########################################################################################################################
    ' Calcolo Totali Articoli Entrata
    '##########################################################################################################################
    Sub CalcolaTotaliArticoliIngresso()

        Dim ComandoMySql As New MySqlCommand
        Dim MyReader As MySqlDataReader

        Dim Condizione As String

        ' "Articoli (tutti)" keeps every matching row; any other mode keeps only rows from
        ' documents whose type has CaricaMagazzino = 1.
        If TipoVisualizzazione.Text = "Articoli (tutti)" Then
            Condizione = " "
        Else
            Condizione = " and TabellaParametriDocumenti.CaricaMagazzino = 1 "
        End If

        ' Sums Imponibile and Qta over rows flagged Articolo = 1 with a non-negative unit price.
        ' The INNER JOIN to TabellaArticoli drops rows whose Codice has no article, and the
        ' parameter table is joined through the row's own CodiceDocumento.
        g_Comando = "Select sum(TabellaRighe.Imponibile) as SommaDiTotale, sum(TabellaRighe.Qta) as SommaDiQta " & _
               " From (((TabellaRighe INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaRighe.Codice) " & _
               " INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaRighe.IndiceDocumento ) " & _
               " INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaRighe.CodiceDocumento)  " & _
               " LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaRighe.CodiceAnagrafica " & _
               " WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 and TabellaRighe.Articolo = 1 and TabellaRighe.PrezzoUnitario >= 0 " & Condizione

        ' Unlike the document query, this filter is qualified with TabellaDocumenti, because
        ' TabellaRighe also has a CodiceAnagrafica column.
        If CodiceAnagrafica.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.CodiceAnagrafica = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "' "
        End If

        If Campo1Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo1 = '" & ConvertiInStringa(Campo1Anagrafiche.Text) & "' "
        End If

        If Campo2Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo2 = '" & ConvertiInStringa(Campo2Anagrafiche.Text) & "' "
        End If

        If Campo3Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo3 = '" & ConvertiInStringa(Campo3Anagrafiche.Text) & "' "
        End If

        If Campo4Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo4 = '" & ConvertiInStringa(Campo4Anagrafiche.Text) & "' "
        End If

        If Campo5Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo5 = '" & ConvertiInStringa(Campo5Anagrafiche.Text) & "' "
        End If

        If Campo6Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo6 = '" & ConvertiInStringa(Campo6Anagrafiche.Text) & "' "
        End If

        If Campo7Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo7 = '" & ConvertiInStringa(Campo7Anagrafiche.Text) & "' "
        End If

        If Campo8Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo8 = '" & ConvertiInStringa(Campo8Anagrafiche.Text) & "' "
        End If

        If Campo9Anagrafiche.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo9 = '" & ConvertiInStringa(Campo9Anagrafiche.Text) & "' "
        End If

        If IsDate(Dal.Text) And IsDate(Al.Text) Then
            g_Comando = g_Comando & " and DataRiferimento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & _
                                " and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDate(Dal.Text) And Not IsDate(Al.Text) Then
            g_Comando = g_Comando & " and DataRiferimento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If Not IsDate(Dal.Text) And IsDate(Al.Text) Then
            g_Comando = g_Comando & " and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        ' CAMPI STORICI SU ARTICOLI
        If Campo1.Text <> "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo1 = '" & ConvertiInStringa(Campo1.Text) & "' "
        End If

        If Campo2.Text <> "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo2 = '" & ConvertiInStringa(Campo2.Text) & "' "
        End If

        If Campo3.Text <> "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo3 = '" & ConvertiInStringa(Campo3.Text) & "' "
        End If

        If Campo4.Text <> "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo4 = '" & ConvertiInStringa(Campo4.Text) & "' "
        End If

        If Campo5.Text <> "" Then
            g_Comando = g_Comando & " and TabellaArticoli.Campo5 = '" & ConvertiInStringa(Campo5.Text) & "' "
        End If

        ' This filters on the row's document code, which is the same code used for the join to
        ' TabellaParametriDocumenti.
        If CodiceDocumentoIngresso.Text <> "" Then
            g_Comando = g_Comando & " and TabellaRighe.CodiceDocumento = '" & ConvertiInStringa(CodiceDocumentoIngresso.Text) & "' "
        End If

        ' "Tutti" is the only value that skips the warehouse filter. Any other text, including an
        ' empty one, is compared with TabellaRighe.CodiceMagazzino.
        If CodiceMagazzino.Text <> "Tutti" Then
            g_Comando = g_Comando & " and TabellaRighe.CodiceMagazzino = '" & ConvertiInStringa(CodiceMagazzino.Text) & "' "
        End If

        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        MyReader = ComandoMySql.ExecuteReader()

        If MyReader.HasRows Then
            MyReader.Read()
            ' NULL sums become an empty string here rather than "0". The text is then passed
            ' through ConvertiInNumero before formatting.
            If Not IsDBNull(MyReader("SommaDiQta")) Then
                TotaleQuantitaArticoliIngresso.Text = MyReader("SommaDiQta")
            Else
                TotaleQuantitaArticoliIngresso.Text = ""
            End If
            If Not IsDBNull(MyReader("SommaDiTotale")) Then
                TotaleImponibileIngresso.Text = MyReader("SommaDiTotale")
            Else
                TotaleImponibileIngresso.Text = ""
            End If
        Else
            TotaleQuantitaArticoliIngresso.Text = ""
            TotaleImponibileIngresso.Text = ""
        End If

        MyReader.Close()

        ' Quantity is formatted with g_DecimaliQta and imponibile with g_DecimaliValuta, since the
        ' two are measured in different units.
        TotaleQuantitaArticoliIngresso.Text = FormatNumber(ConvertiInNumero(TotaleQuantitaArticoliIngresso.Text), g_DecimaliQta)
        TotaleImponibileIngresso.Text = FormatNumber(ConvertiInNumero(TotaleImponibileIngresso.Text), g_DecimaliValuta)

        ' Article totals have no IVA, document total or ritenuta. Clearing these boxes stops
        ' figures from an earlier document calculation from staying on screen beside article
        ' figures.
        TotaleIvaIngresso.Text = ""
        TotaleIngresso.Text = ""
        TotaleRitenutaIngresso.Text = ""

    End Sub



    ''' <summary>
    ''' Three independent If blocks test TipoVisualizzazione with Contains. A text containing none
    ''' of the words exports nothing, and one containing several would run several exports. In each
    ''' block, only a tab named TabPageInUscita selects the outgoing export; any other selected tab
    ''' runs the incoming one.
    ''' </summary>
    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click

        If TipoVisualizzazione.Text.Contains("Documenti") Then
            If TabControl1.SelectedTab.Name = "TabPageInUscita" Then
                EsportaExcelDocumentiUscita()
            Else
                EsportaExcelDocumentiIngresso()
            End If
        End If

        If TipoVisualizzazione.Text.Contains("Iva") Then
            If TabControl1.SelectedTab.Name = "TabPageInUscita" Then
                EsportaExcelIvaUscita()
            Else
                EsportaExcelIvaIngresso()
            End If
        End If

        If TipoVisualizzazione.Text.Contains("Articoli") Then
            If TabControl1.SelectedTab.Name = "TabPageInUscita" Then
                EsportaExcelArticoliUscita()
            Else
                EsportaExcelArticoliIngresso()
            End If
        End If


    End Sub


End Class
