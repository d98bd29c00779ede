' Loads one article record from the TabellaArticoli MySQL table into this product form. The lookup
' is by numeric Indice or by Codice text. Each column is copied into the form's text boxes, check
' boxes, radio buttons and barcode grid. The reader is then closed and a series of helpers refresh
' balances, suppliers, warehouses, lots, image and attachments. The method relies on shared state:
' the g_Comando command text, the ConnessioneDB connection, and the g_DecimaliPrezzo and
' g_DecimaliQta precision settings. It ends by clearing the component-duplication globals and the
' Modificato flag.
Imports MySql.Data.MySqlClient



Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CaricaTramite selects the lookup key: "Indice" searches by the numeric index already typed
    ''' in Indice, and "Codice" searches by the text in Codice. Only these two exact strings set the
    ''' query text.
    ''' </summary>
    Sub CaricaArticolo(ByVal CaricaTramite As String)



        Dim cmd As New MySqlCommand

        Dim reader As MySqlDataReader

        If CaricaTramite = "Indice" Then
            ' Val reads the leading number of Indice.Text, so "12abc" gives 12 and an empty box
            ' gives 0, and that number is concatenated directly into the SQL text.
            g_Comando = "Select * from TabellaArticoli where indice = " & Val(Indice.Text) & ""
        End If
        If CaricaTramite = "Codice" Then
            ' The code lookup passes Codice.Text as the @Codice parameter instead of building it
            ' into the SQL string.
            g_Comando = "Select * from TabellaArticoli where Codice = @Codice"
            cmd.Parameters.AddWithValue("@Codice", Codice.Text)
        End If

        ' The wait cursor stays on for the whole load and is restored near the end, after every
        ' helper has run.
        Cursor = Cursors.WaitCursor


        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB

        ' ConnessioneDB is shared, and a MySQL connection allows only one open data reader at a
        ' time, so this reader must be closed before anything else reads on that connection.
        reader = cmd.ExecuteReader()

        ' When no row matches, every field keeps its current value, but all the refresh steps
        ' after the reader is closed still run.
        If reader.HasRows = True Then

            Dim _codiciabarre As String()

            ' Only the first returned row is read, so if several articles share the same code, the
            ' first one the server returns is loaded.
            reader.Read()

            ' Only the key that was not used for the search is filled from the row, so the key the
            ' user typed stays as entered.
            If CaricaTramite = "Indice" Then Codice.Text = reader("Codice")
            If CaricaTramite = "Codice" Then Indice.Text = reader("Indice")

            Descrizione.Text = reader("Descrizione")
            UM.Text = reader("UM")
            CodiceIva.Text = reader("CodiceIva")

            ' Nullable columns follow this pattern throughout: a DBNull value becomes an empty box
            ' or a fixed default, and any other value is shown.
            If IsDBNull(reader("ValoreIva")) = False Then
                ValoreIva.Text = reader("ValoreIva")
            Else
                ValoreIva.Text = ""
            End If

            Note.Text = reader("Note")


            If IsDBNull(reader("PrezzoAcquisto")) = False Then
                ' Prices are formatted with g_DecimaliPrezzo decimals using the regional settings,
                ' so 12.5 with 2 decimals displays as 12.50 with the local separator.
                PrezzoAcquisto.Text = FormatNumber(reader("PrezzoAcquisto"), g_DecimaliPrezzo)
            Else
                PrezzoAcquisto.Text = ""
            End If


            If IsDBNull(reader("PrezzoVendita1")) = False Then
                PrezzoVendita1.Text = FormatNumber(reader("PrezzoVendita1"), g_DecimaliPrezzo)
            Else
                PrezzoVendita1.Text = ""
            End If


            If IsDBNull(reader("PrezzoVendita2")) = False Then
                PrezzoVendita2.Text = FormatNumber(reader("PrezzoVendita2"), g_DecimaliPrezzo)
            Else
                PrezzoVendita2.Text = ""
            End If


            If IsDBNull(reader("PrezzoVendita3")) = False Then
                PrezzoVendita3.Text = FormatNumber(reader("PrezzoVendita3"), g_DecimaliPrezzo)
            Else
                PrezzoVendita3.Text = ""
            End If


            If IsDBNull(reader("PrezzoVendita4")) = False Then
                PrezzoVendita4.Text = FormatNumber(reader("PrezzoVendita4"), g_DecimaliPrezzo)
            Else
                PrezzoVendita4.Text = ""
            End If


            If IsDBNull(reader("PrezzoVendita5")) = False Then
                PrezzoVendita5.Text = FormatNumber(reader("PrezzoVendita5"), g_DecimaliPrezzo)
            Else
                PrezzoVendita5.Text = ""
            End If


            If IsDBNull(reader("Campo1")) = False Then
                Campo1.Text = reader("Campo1")
            Else
                Campo1.Text = ""
            End If

            If IsDBNull(reader("Campo2")) = False Then
                Campo2.Text = reader("Campo2")
            Else
                Campo2.Text = ""
            End If

            If IsDBNull(reader("Campo3")) = False Then
                Campo3.Text = reader("Campo3")
            Else
                Campo3.Text = ""
            End If

            If IsDBNull(reader("Campo4")) = False Then
                Campo4.Text = reader("Campo4")
            Else
                Campo4.Text = ""
            End If

            ' Markup values are copied as they come from the database, without FormatNumber,
            ' unlike the prices above.
            If IsDBNull(reader("RicaricoVendita1")) = False Then
                RicaricoVendita1.Text = reader("RicaricoVendita1")
            Else
                RicaricoVendita1.Text = ""
            End If


            If IsDBNull(reader("RicaricoVendita2")) = False Then
                RicaricoVendita2.Text = reader("RicaricoVendita2")
            Else
                RicaricoVendita2.Text = ""
            End If


            If IsDBNull(reader("RicaricoVendita3")) = False Then
                RicaricoVendita3.Text = reader("RicaricoVendita3")
            Else
                RicaricoVendita3.Text = ""
            End If


            If IsDBNull(reader("RicaricoVendita4")) = False Then
                RicaricoVendita4.Text = reader("RicaricoVendita4")
            Else
                RicaricoVendita4.Text = ""
            End If


            If IsDBNull(reader("RicaricoVendita5")) = False Then
                RicaricoVendita5.Text = reader("RicaricoVendita5")
            Else
                RicaricoVendita5.Text = ""
            End If

            ' After loading, any markup that ConvertiInNumeroPerDB evaluates to 0 is blanked, so a
            ' stored 0 shows as an empty box instead of "0".
            If ConvertiInNumeroPerDB(RicaricoVendita1.Text) = 0 Then RicaricoVendita1.Text = ""
            If ConvertiInNumeroPerDB(RicaricoVendita2.Text) = 0 Then RicaricoVendita2.Text = ""
            If ConvertiInNumeroPerDB(RicaricoVendita3.Text) = 0 Then RicaricoVendita3.Text = ""
            If ConvertiInNumeroPerDB(RicaricoVendita4.Text) = 0 Then RicaricoVendita4.Text = ""
            If ConvertiInNumeroPerDB(RicaricoVendita5.Text) = 0 Then RicaricoVendita5.Text = ""



            ' Purchase and sale discounts are copied unformatted, like the markups, but they are
            ' not blanked when zero.
            If IsDBNull(reader("Sconto1Acquisto")) = False Then
                Sconto1Acquisto.Text = reader("Sconto1Acquisto")
            Else
                Sconto1Acquisto.Text = ""
            End If

            If IsDBNull(reader("Sconto2Acquisto")) = False Then
                Sconto2Acquisto.Text = reader("Sconto2Acquisto")
            Else
                Sconto2Acquisto.Text = ""
            End If

            If IsDBNull(reader("Sconto1Vendita1")) = False Then
                Sconto1Vendita1.Text = reader("Sconto1Vendita1")
            Else
                Sconto1Vendita1.Text = ""
            End If

            If IsDBNull(reader("Sconto1Vendita2")) = False Then
                Sconto1Vendita2.Text = reader("Sconto1Vendita2")
            Else
                Sconto1Vendita2.Text = ""
            End If

            If IsDBNull(reader("Sconto1Vendita3")) = False Then
                Sconto1Vendita3.Text = reader("Sconto1Vendita3")
            Else
                Sconto1Vendita3.Text = ""
            End If

            If IsDBNull(reader("Sconto1Vendita4")) = False Then
                Sconto1Vendita4.Text = reader("Sconto1Vendita4")
            Else
                Sconto1Vendita4.Text = ""
            End If

            If IsDBNull(reader("Sconto1Vendita5")) = False Then
                Sconto1Vendita5.Text = reader("Sconto1Vendita5")
            Else
                Sconto1Vendita5.Text = ""
            End If


            If IsDBNull(reader("Sconto2Vendita1")) = False Then
                Sconto2Vendita1.Text = reader("Sconto2Vendita1")
            Else
                Sconto2Vendita1.Text = ""
            End If

            If IsDBNull(reader("Sconto2Vendita2")) = False Then
                Sconto2Vendita2.Text = reader("Sconto2Vendita2")
            Else
                Sconto2Vendita2.Text = ""
            End If

            If IsDBNull(reader("Sconto2Vendita3")) = False Then
                Sconto2Vendita3.Text = reader("Sconto2Vendita3")
            Else
                Sconto2Vendita3.Text = ""
            End If

            If IsDBNull(reader("Sconto2Vendita4")) = False Then
                Sconto2Vendita4.Text = reader("Sconto2Vendita4")
            Else
                Sconto2Vendita4.Text = ""
            End If

            If IsDBNull(reader("Sconto2Vendita5")) = False Then
                Sconto2Vendita5.Text = reader("Sconto2Vendita5")
            Else
                Sconto2Vendita5.Text = ""
            End If


            ' ArticoloAttivo goes straight to Converti10 without the DBNull check used for the
            ' other flags.
            ArticoloAttivo.Checked = Converti10(reader("ArticoloAttivo"))


            ' A null NonMovimentaMagazzino leaves the box unchecked, and this flag later decides
            ' whether manual quantity changes are allowed.
            If IsDBNull(reader("NonMovimentaMagazzino")) = False Then
                NonMovimentaMagazzino.Checked = Converti10(reader("NonMovimentaMagazzino"))
            Else
                NonMovimentaMagazzino.Checked = False
            End If


            ' The VAT-inclusive prices use the same g_DecimaliPrezzo formatting as the net prices
            ' above.
            If IsDBNull(reader("PrezzoAcquistoIvaInclusa")) = False Then
                PrezzoAcquistoIvaInclusa.Text = FormatNumber(reader("PrezzoAcquistoIvaInclusa"), g_DecimaliPrezzo)
            Else
                PrezzoAcquistoIvaInclusa.Text = ""
            End If

            If IsDBNull(reader("PrezzoVendita1IvaInclusa")) = False Then
                PrezzoVendita1IvaInclusa.Text = FormatNumber(reader("PrezzoVendita1IvaInclusa"), g_DecimaliPrezzo)
            Else
                PrezzoVendita1IvaInclusa.Text = ""
            End If

            If IsDBNull(reader("PrezzoVendita2IvaInclusa")) = False Then
                PrezzoVendita2IvaInclusa.Text = FormatNumber(reader("PrezzoVendita2IvaInclusa"), g_DecimaliPrezzo)
            Else
                PrezzoVendita2IvaInclusa.Text = ""
            End If

            If IsDBNull(reader("PrezzoVendita3IvaInclusa")) = False Then
                PrezzoVendita3IvaInclusa.Text = FormatNumber(reader("PrezzoVendita3IvaInclusa"), g_DecimaliPrezzo)
            Else
                PrezzoVendita3IvaInclusa.Text = ""
            End If

            If IsDBNull(reader("PrezzoVendita4IvaInclusa")) = False Then
                PrezzoVendita4IvaInclusa.Text = FormatNumber(reader("PrezzoVendita4IvaInclusa"), g_DecimaliPrezzo)
            Else
                PrezzoVendita4IvaInclusa.Text = ""
            End If

            If IsDBNull(reader("PrezzoVendita5IvaInclusa")) = False Then
                PrezzoVendita5IvaInclusa.Text = FormatNumber(reader("PrezzoVendita5IvaInclusa"), g_DecimaliPrezzo)
            Else
                PrezzoVendita5IvaInclusa.Text = ""
            End If


            ' Minimum stock and reorder quantity use the quantity precision g_DecimaliQta, not the
            ' price precision.
            If IsDBNull(reader("ScortaMinima")) = False Then
                ScortaMinima.Text = FormatNumber(reader("ScortaMinima"), g_DecimaliQta)
            Else
                ScortaMinima.Text = ""
            End If


            If IsDBNull(reader("QuantitaRiordino")) = False Then
                QuantitaRiordino.Text = FormatNumber(reader("QuantitaRiordino"), g_DecimaliQta)
            Else
                QuantitaRiordino.Text = ""
            End If


            If IsDBNull(reader("Tipologia")) = False Then
                ' Both composite types check the parent ArticoloComposto option and also the
                ' matching subtype. Any other text leaves the radio buttons as they were, while a
                ' null Tipologia falls back to a plain Articolo.
                Select Case reader("Tipologia")
                    Case "Articolo"
                        Articolo.Checked = True
                    Case "ArticoloCompostoKit"
                        ArticoloComposto.Checked = True
                        ArticoloCompostoKit.Checked = True
                    Case "ArticoloCompostoProduzione"
                        ArticoloComposto.Checked = True
                        ArticoloCompostoProduzione.Checked = True
                    Case Else

                End Select
            Else
                Articolo.Checked = True
            End If


            ' The default-price flags are read without null checks, as one plain and one
            ' VAT-inclusive pair for purchase and for each of the five sale prices.
            PredefinitoAcquisto.Checked = Converti10(reader("PredefinitoAcquisto"))
            PredefinitoAcquistoIvato.Checked = Converti10(reader("PredefinitoAcquistoIvato"))

            PredefinitoVendita1.Checked = Converti10(reader("PredefinitoVendita1"))
            PredefinitoVendita1Ivato.Checked = Converti10(reader("PredefinitoVendita1Ivato"))

            PredefinitoVendita2.Checked = Converti10(reader("PredefinitoVendita2"))
            PredefinitoVendita2Ivato.Checked = Converti10(reader("PredefinitoVendita2Ivato"))

            PredefinitoVendita3.Checked = Converti10(reader("PredefinitoVendita3"))
            PredefinitoVendita3Ivato.Checked = Converti10(reader("PredefinitoVendita3Ivato"))

            PredefinitoVendita4.Checked = Converti10(reader("PredefinitoVendita4"))
            PredefinitoVendita4Ivato.Checked = Converti10(reader("PredefinitoVendita4Ivato"))

            PredefinitoVendita5.Checked = Converti10(reader("PredefinitoVendita5"))
            PredefinitoVendita5Ivato.Checked = Converti10(reader("PredefinitoVendita5Ivato"))


            ' Unlike most flags, a null AggiornaSoloPrezzoFornitore defaults to checked, and
            ' InTuttiIMagazzini below does the same.
            If IsDBNull(reader("AggiornaSoloPrezzoFornitore")) = False Then
                AggiornaSoloPrezzoFornitore.Checked = Converti10(reader("AggiornaSoloPrezzoFornitore"))
            Else
                AggiornaSoloPrezzoFornitore.Checked = True
            End If


            If IsDBNull(reader("InTuttiIMagazzini")) = False Then
                InTuttiIMagazzini.Checked = Converti10(reader("InTuttiIMagazzini"))
            Else
                InTuttiIMagazzini.Checked = True
            End If


            ' A null EscludiDaStampaListino defaults to unchecked, so the article stays included.
            If IsDBNull(reader("EscludiDaStampaListino")) = False Then
                EscludiDaStampaListino.Checked = Converti10(reader("EscludiDaStampaListino"))
            Else
                EscludiDaStampaListino.Checked = False
            End If


            If IsDBNull(reader("Campo5")) = False Then
                Campo5.Text = reader("Campo5")
            Else
                Campo5.Text = ""
            End If

            If IsDBNull(reader("UMCampoCalcolato")) = False Then
                UMCampoCalcolato.Text = reader("UMCampoCalcolato")
            Else
                UMCampoCalcolato.Text = ""
            End If

            If IsDBNull(reader("ValoreCampoCalcolato")) = False Then
                ValoreCampoCalcolato.Text = reader("ValoreCampoCalcolato")
            Else
                ValoreCampoCalcolato.Text = ""
            End If

            If IsDBNull(reader("DicituraAggiuntivaCampoCalcolato")) = False Then
                DicituraAggiuntivaCampoCalcolato.Text = reader("DicituraAggiuntivaCampoCalcolato")
            Else
                DicituraAggiuntivaCampoCalcolato.Text = ""
            End If

            ' The text discount fields are loaded as raw strings alongside the numeric discounts
            ' above.
            If IsDBNull(reader("ScontoAcquistoTEXT")) = False Then
                ScontoAcquistoTEXT.Text = reader("ScontoAcquistoTEXT")
            Else
                ScontoAcquistoTEXT.Text = ""
            End If

            If IsDBNull(reader("ScontoVendita1TEXT")) = False Then
                ScontoVendita1TEXT.Text = reader("ScontoVendita1TEXT")
            Else
                ScontoVendita1TEXT.Text = ""
            End If

            If IsDBNull(reader("ScontoVendita2TEXT")) = False Then
                ScontoVendita2TEXT.Text = reader("ScontoVendita2TEXT")
            Else
                ScontoVendita2TEXT.Text = ""
            End If

            If IsDBNull(reader("ScontoVendita3TEXT")) = False Then
                ScontoVendita3TEXT.Text = reader("ScontoVendita3TEXT")
            Else
                ScontoVendita3TEXT.Text = ""
            End If

            If IsDBNull(reader("ScontoVendita4TEXT")) = False Then
                ScontoVendita4TEXT.Text = reader("ScontoVendita4TEXT")
            Else
                ScontoVendita4TEXT.Text = ""
            End If

            If IsDBNull(reader("ScontoVendita5TEXT")) = False Then
                ScontoVendita5TEXT.Text = reader("ScontoVendita5TEXT")
            Else
                ScontoVendita5TEXT.Text = ""
            End If

            ' The barcode grid is hidden while DimensionaGrigliaCodiciABarre runs and rows are
            ' added, then shown again once it is filled.
            GrigliaCodiciABarre.Visible = False
            DimensionaGrigliaCodiciABarre()

            If IsDBNull(reader("CodiciAggiuntivi")) = False Then
                ' Extra codes are stored as one string separated by "|", so "A|B|C" yields three
                ' candidate rows.
                _codiciabarre = reader("CodiciAggiuntivi").ToString().Split("|")
                For Each _cb As String In _codiciabarre
                    ' A piece is skipped when its trimmed, cleaned form is empty, but the stored
                    ' cell value is the original piece without trimming.
                    If PulisciStringaDaCaratteriSpeciali(Trim(_cb)) <> "" Then
                        GrigliaCodiciABarre.Rows.Add()
                        ' The row just added is always the last one, so it is addressed as
                        ' RowCount - 1 and its first cell receives the code.
                        GrigliaCodiciABarre.Rows(GrigliaCodiciABarre.RowCount - 1).Cells(0).Value = _cb
                    End If
                Next
                ' Selection is cleared so no barcode row appears highlighted after loading.
                GrigliaCodiciABarre.ClearSelection()
            End If
            GrigliaCodiciABarre.Visible = True

        End If
        ' The reader is closed before the refresh helpers below run, so those that query
        ' ConnessioneDB do not conflict with an open reader.
        reader.Close()


        ' These refreshes run whether or not a row was found, and they use the Indice and Codice
        ' values now shown on the form.
        CalcolaSaldiArticolo()

        AggiornaGrigliaCodiciFatturaPA()

        AggiornaGrigliaFornitori()

        DimensionaGrigliaSerialiDisponibili()

        ' An Indice that evaluates to 0 means no stored article, so stock can be typed directly
        ' into Giacenza and manual adjustment is disabled.
        If Val(Indice.Text) = 0 Then
            ModificaQuantitaManualmente.Enabled = False
            Giacenza.Enabled = True
            Giacenza.BackColor = Color.White
        Else
            ' For a saved article, manual quantity adjustment is offered only when the article
            ' moves stock, and Giacenza is locked with a grey background.
            If NonMovimentaMagazzino.Checked = True Then
                ModificaQuantitaManualmente.Enabled = False
            Else
                ModificaQuantitaManualmente.Enabled = True
            End If


            Giacenza.Enabled = False
            Giacenza.BackColor = Color.WhiteSmoke
        End If

        ' The path is cleared and the no-image picture is shown first, so the previous article's
        ' image does not remain if CaricaImmagine loads nothing for this index.
        PercorsoImmagine.Text = ""
        ImmagineArticolo.Image = ImmagineNoImage.Image
        ' CLng(Val(...)) turns the index text into a Long, and empty or non-numeric text becomes
        ' 0.
        CaricaImmagine(CLng(Val(Indice.Text)))

        AggiornaGrigliaMagazzini()

        ' AbilitaArticoloComposto runs after the Tipologia radio buttons have been set from the
        ' record.
        AbilitaArticoloComposto()

        ' The lots grid is refreshed only when g_NessunDocumentoConGestioneLotti is False.
        If g_NessunDocumentoConGestioneLotti = False Then AggiornaGrigliaLotti()

        CaricaUltimoPrezzo()

        ' The component-duplication globals are cleared on every load, so a pending copy of
        ' composite components does not carry over to the article just opened.
        g_DuplicaAncheComponentiArticoloComposto = False
        g_IndiceArticoloCompostoDaCuiCopiareComponenti = 0

        AggiornaLabelAllegati()

        Cursor = Cursors.Default

        ' Modificato is reset last, after every control has been filled, so the freshly loaded
        ' article starts out marked as unmodified.
        Modificato = False

    End Sub


End Class
