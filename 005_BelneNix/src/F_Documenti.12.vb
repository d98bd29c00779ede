' Deletes the payment deadlines (TabellaScadenze rows) tied to the document open in F_Documenti,
' and can rebuild them from the form. Both methods key every query on Val(Me.Indice.Text). Each
' runs a reader to collect the deadline indexes, closes it, and then sends one batch of DELETE
' statements over the shared ConnessioneDB connection. AggionaSituazioneScadenze then walks
' GrigliaScadenze and calls CreaNuovaScadenza once for each row with a positive amount, taking the
' paid or open state, VAT chargeability, VAT register and third-party data from the form's
' controls. It rebuilds only when EsistenzaMovimentiAssociatiScadenze reports no movements for the
' document, and it resets and may set the shared flag g_UtilizzaDescrizioneScadenzaInPrimaNota.
Imports MySql.Data.MySqlClient
Imports ZXing
Imports ZXing.QrCode



Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes every deadline of the current document together with the TabellaPagamentiScadenza
    ''' and TabellaPrimaNota rows that point at each one. Val turns a non-numeric Indice text into
    ''' 0, so the queries then target document index 0.
    ''' </summary>
    Public Sub CancellaScadenzeAssociate()
        Dim MyCom As New MySqlCommand
        Dim MySt As String = ""

        ' The select is stored in the shared g_Comando before it is used, overwriting whatever an
        ' earlier caller left there.
        g_Comando = "Select Indice from TabellaScadenze where IndiceDocumentoAssociato = " & Val(Me.Indice.Text) & " "
        MyCom.CommandText = g_Comando
        MyCom.Connection = ConnessioneDB
        Dim MyRd As MySqlDataReader = MyCom.ExecuteReader

        If MyRd.HasRows = True Then
            Do While MyRd.Read
                ' Nothing runs while the reader is open; statements are only queued here. Each
                ' deadline adds two deletes, so deadlines 7 and 9 give four statements, all placed
                ' ahead of the final parent delete.
                MySt = MySt & "DELETE from TabellaPagamentiScadenza where IndiceAssociatoScadenza = " & MyRd.Item("Indice") & "; "
                MySt = MySt & "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & MyRd.Item("Indice") & ";"
            Loop
        End If
        ' The reader must be closed before the same ConnessioneDB runs the batch, because a
        ' MySqlConnection allows only one open reader at a time.
        MyRd.Close()

        ' Appended last so the deadlines go after the rows that refer to them. If no deadline was
        ' found, the batch holds only this statement.
        MySt = MySt & "DELETE from TabellaScadenze where IndiceDocumentoAssociato = " & Val(Me.Indice.Text) & "; "

        MyCom.CommandText = MySt
        MyCom.Connection = ConnessioneDB
        ' The whole queued text runs as a single multi-statement command, so the child and parent
        ' deletes go in one round trip.
        MyCom.ExecuteNonQuery()
        MyCom.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds the current document's deadlines from GrigliaScadenze, but only when no movements
    ''' are linked to the existing ones. The old rows are deleted first and one CreaNuovaScadenza
    ''' call is made per row, with arguments chosen by CreaCreditoDebito, DaTerzi and the paid or
    ''' open state.
    ''' </summary>
    Public Sub AggionaSituazioneScadenze()
        Dim MyCom As New MySqlCommand
        Dim MySt As String = ""

        Dim IdTopPayment As String
        Dim sIva As String

        Dim sCreaDebitoCredito As String

        Dim MySituazione As String = ""
        Dim DescrizioneRiferimento As String = ""

        Dim CopyForScadenze As Boolean = False

        ' Read once for the whole loop. Debito, Credito and DebitoCredito each choose a different
        ' layout of the three amount arguments. Any other text creates no deadlines at all, even
        ' though the old ones have already been deleted.
        sCreaDebitoCredito = Me.CreaCreditoDebito.Text

        ' Shared flag, reset on every call; only the imported-and-paid case below turns it back
        ' on.
        g_UtilizzaDescrizioneScadenzaInPrimaNota = False

        Dim MySituazioneDocumentoPrincipale As String
        ' Document-level state taken from the header payment code. With manual deadlines it is
        ' replaced row by row further down.
        If PagamentoImpostaDocumentoComePagato(Me.CodicePagamento.Text) = True Then
            MySituazioneDocumentoPrincipale = "Saldata"
        Else
            MySituazioneDocumentoPrincipale = "Aperta"
        End If

        ' While the XML import form is open, its paid checkbox forces every deadline to Saldata,
        ' whatever the payment code says.
        If F_ImportazioneDocumentiXML.Visible = True Then
            If F_ImportazioneDocumentiXML.ImpostaDocumentoPagato.Checked = True Then
                MySituazioneDocumentoPrincipale = "Saldata"
                g_UtilizzaDescrizioneScadenzaInPrimaNota = True
            End If
        End If

        If Me.ScadenzeManuali.Checked = True Then
            ' Per-row payment codes are used only for manual deadlines entered outside the import
            ' form. During an import the document-level state is kept for every row.
            If F_ImportazioneDocumentiXML.Visible = False Then CopyForScadenze = True
        End If

        ' The label is compared together with its surrounding double quotes (Chr(34)), so
        ' DIFFERITA shown without quotes falls through to Immediata.
        If LabelEsigibilitaIva.Text = Chr(34) & "DIFFERITA" & Chr(34) Then
            sIva = "Differita"
        Else
            sIva = "Immediata"
        End If

        ' When movements already exist for the document's deadlines, the stored deadlines are left
        ' untouched and the grid is ignored.
        If EsistenzaMovimentiAssociatiScadenze(Val(Me.Indice.Text)) = False Then

            MySt = ""

            g_Comando = "Select Indice from TabellaScadenze where IndiceDocumentoAssociato = " & Val(Me.Indice.Text) & " "
            MyCom.CommandText = g_Comando
            MyCom.Connection = ConnessioneDB
            Dim MyRd As MySqlDataReader = MyCom.ExecuteReader

            If MyRd.HasRows = True Then
                Do While MyRd.Read
                    ' Same cascading delete as CancellaScadenzeAssociate, repeated inline:
                    ' children of each deadline are queued first, then the deadlines themselves.
                    MySt = MySt & "DELETE from TabellaPagamentiScadenza where IndiceAssociatoScadenza = " & MyRd.Item("Indice") & "; "
                    MySt = MySt & "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & MyRd.Item("Indice") & ";"
                Loop
            End If
            MyRd.Close()

            MySt = MySt & "DELETE from TabellaScadenze where IndiceDocumentoAssociato = " & Val(Me.Indice.Text) & " "

            MyCom.CommandText = MySt
            MyCom.Connection = ConnessioneDB
            MyCom.ExecuteNonQuery()
            ' MyCom is not used after this point; CreaNuovaScadenza receives plain values only.
            MyCom.Dispose()

            ' Example: type T, number 12, series A and date D give "T N° 12 A del D". An empty
            ' series leaves a double space before "del".
            MySituazione = TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text

            ' Without a reference date that IsDateCris accepts, the reference description stays
            ' empty, so third-party rows get just "Rif. ".
            If IsDateCris(Me.DataRiferimento.Text) = True Then
                DescrizioneRiferimento = Riferimento.Text & " N° " & NumeroRiferimento.Text & " del " & Me.DataRiferimento.Text
            Else
                DescrizioneRiferimento = ""
            End If

            ' Row positions, not just the rows that are kept, drive the installment labels below.
            For VR As Integer = 0 To Me.GrigliaScadenze.RowCount - 1

                Dim iRb As Integer = 0
                Dim iBb As Integer = 0

                Dim RegIva As String

                ' Depends only on RegistroIva, so the value is the same for every row. An unlisted
                ' register text passes an empty string.
                Select Case Me.RegistroIva.Text
                    Case "Acquisti +", "Acquisti -"
                        RegIva = "Acquisto"
                    Case "Vendite +", "Vendite -"
                        RegIva = "Vendita"
                    Case "Corrispettivi (Vendite) +", "Corrispettivi (Vendite) -"
                        RegIva = "Corrispettivo"
                    Case Else
                        RegIva = ""
                End Select

                ' Rows whose amount is zero, negative or not a number produce no deadline, but
                ' they still count toward the installment numbering.
                If ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue) > 0 Then

                    ' With a single grid row the label is empty. Otherwise the label is the grid
                    ' position plus one, so if row 0 is skipped, row 1 still becomes "2° Rata".
                    If Me.GrigliaScadenze.RowCount = 1 Then
                        IdTopPayment = ""
                    Else
                        IdTopPayment = VR + 1 & "° Rata"
                    End If

                    ' Reassigned on every row, so each manual deadline gets the paid or open state
                    ' of its own payment code in cell 2.
                    If CopyForScadenze = True Then
                        If PagamentoImpostaDocumentoComePagato(Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue) = True Then
                            MySituazioneDocumentoPrincipale = "Saldata"
                        Else
                            MySituazioneDocumentoPrincipale = "Aperta"
                        End If
                    End If

                    ' Read from the column NumColPrezzoTotale and compared as text. Only the exact
                    ' values Riba and Bonifico set a flag; any other value passes both flags as 0.
                    Dim TipoEffetto As Object = Me.GrigliaScadenze.Rows(VR).Cells(NumColPrezzoTotale).FormattedValue

                    If TipoEffetto = "Riba" Then
                        iRb = 1
                        iBb = 0
                    ElseIf TipoEffetto = "Bonifico" Then
                        iRb = 0
                        iBb = 1
                    Else
                        iRb = 0
                        iBb = 0
                    End If

                    ' The two branches differ only in the eighth argument and the last two
                    ' arguments. Third-party documents pass "Rif. " plus the reference text and
                    ' the client bank description and IBAN; the others pass MySituazione and two
                    ' empty strings.
                    If Me.DaTerzi.Checked = False Then

                        ' Debito fills the first amount argument. The third gets the same amount
                        ' only when the deadline is open, so 500 open gives 500, 0, 500 and 500
                        ' paid gives 500, 0, 0.
                        If sCreaDebitoCredito = "Debito" Then

                            If MySituazioneDocumentoPrincipale = "Saldata" Then
                                ' DateValue converts the cell 0 text and raises an exception if it
                                ' is not a date, which stops the loop after the old deadlines are
                                ' already gone.
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, MySituazione, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), 0, 0, MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, "", "")
                            Else
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, MySituazione, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), 0, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, "", "")
                            End If

                        End If

                        ' Credito moves the amount to the second argument: 300 open gives 0, 300,
                        ' 300, and 300 paid gives 0, 300, 0.
                        If sCreaDebitoCredito = "Credito" Then

                            If MySituazioneDocumentoPrincipale = "Saldata" Then
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, MySituazione, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, 0, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), 0, MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, "", "")
                            Else
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, MySituazione, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, 0, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, "", "")
                            End If
                        End If

                        ' DebitoCredito puts the amount in both of the first two arguments: 200
                        ' open gives 200, 200, 200, and 200 paid gives 200, 200, 0.
                        If sCreaDebitoCredito = "DebitoCredito" Then

                            If MySituazioneDocumentoPrincipale = "Saldata" Then
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, MySituazione, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), 0, MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, "", "")
                            Else
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, MySituazione, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, "", "")
                            End If
                        End If

                    Else

                        ' Same amount layouts as the non-third-party branch above, here for Debito
                        ' with the reference and bank details added.
                        If sCreaDebitoCredito = "Debito" Then

                            If MySituazioneDocumentoPrincipale = "Saldata" Then
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, "Rif. " & DescrizioneRiferimento, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), 0, 0, MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, Me.DescrizioneBancaCliente.Text, Me.IbanBancaCliente.Text)
                            Else
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, "Rif. " & DescrizioneRiferimento, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), 0, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, Me.DescrizioneBancaCliente.Text, Me.IbanBancaCliente.Text)
                            End If

                        End If

                        ' Credito for third-party documents: second argument carries the amount,
                        ' third argument only when open.
                        If sCreaDebitoCredito = "Credito" Then

                            If MySituazioneDocumentoPrincipale = "Saldata" Then
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, "Rif. " & DescrizioneRiferimento, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, 0, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), 0, MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, Me.DescrizioneBancaCliente.Text, Me.IbanBancaCliente.Text)
                            Else
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, "Rif. " & DescrizioneRiferimento, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, 0, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, Me.DescrizioneBancaCliente.Text, Me.IbanBancaCliente.Text)
                            End If
                        End If

                        ' DebitoCredito for third-party documents: first two arguments carry the
                        ' amount, third argument only when open.
                        If sCreaDebitoCredito = "DebitoCredito" Then

                            If MySituazioneDocumentoPrincipale = "Saldata" Then
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, "Rif. " & DescrizioneRiferimento, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), 0, MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, Me.DescrizioneBancaCliente.Text, Me.IbanBancaCliente.Text)
                            Else
                                CreaNuovaScadenza(Val(Me.Indice.Text), Me.CodiceDocumento.Text, Me.NumeroDocumento.Text, DateValue(Me.GrigliaScadenze.Rows(VR).Cells(0).FormattedValue), Val(Me.IndiceAnagrafica.Text), Me.RagioneSociale.Text, IdTopPayment, "Rif. " & DescrizioneRiferimento, MySituazione, DescrizioneRiferimento, Me.GrigliaScadenze.Rows(VR).Cells(2).FormattedValue, Me.GrigliaScadenze.Rows(VR).Cells(3).FormattedValue, Me.CodiceBanca.Text, Me.Banca.Text, ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), ConvertiInNumero(Me.GrigliaScadenze.Rows(VR).Cells(1).FormattedValue), MySituazioneDocumentoPrincipale, Me.CodiceAgente.Text, Me.Agente.Text, sIva, RegIva, Val(Me.IndiceCommessa.Text), Trim(Me.CodiceCommessa.Text), iRb, iBb, Me.DescrizioneBancaCliente.Text, Me.IbanBancaCliente.Text)
                            End If
                        End If

                    End If

                End If

            Next

        Else

            ' The method ends here whatever TrovateScadenzeDifferenti returns, so in this branch
            ' no deadline is deleted or created.
            If TrovateScadenzeDifferenti() = True Then Exit Sub

        End If

    End Sub

End Class
