' Maintains the price, markup and stock figures on an article card form. Markup buttons either
' raise the purchase price by a percentage or derive each of five sale prices from the purchase
' price, then call the matching CalcolaPrezzo routine to refresh the paired net or VAT-inclusive
' field. Text-change handlers enable those buttons only for a non-zero rate and set the shared
' Modificato flag, while key-press handlers on the discount boxes turn a typed period into a
' comma. CalcolaSaldiArticolo and the Esistenza and ModificatoCodice functions query the movement
' and bill-of-materials tables over the shared ConnessioneDB connection, each closing its reader
' before the next query runs. NonMovimentaMagazzino_MouseUp uses those lookups to warn the user
' and to lock or unlock stock editing.
Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the percentage in ScontoRicaricoAcquisto to the purchase price itself, net or
    ''' VAT-inclusive, whichever is flagged as default. For example, a net price of 10 with a rate
    ''' of 20 becomes 10 + 10/100*20 = 12, rounded by FormatNumber to g_DecimaliPrezzo decimals.
    ''' </summary>
    Private Sub ApplicaRicaricoAcquisto_Click(sender As Object, e As EventArgs) Handles ApplicaRicaricoAcquisto.Click

        ' A zero rate would leave prices unchanged, so the handler stops before touching any field
        ' or recalculating.
        If ConvertiInNumero(ScontoRicaricoAcquisto.Text) = 0 Then Exit Sub

        ' PredefinitoAcquisto and PredefinitoAcquistoIvato are tested separately, so if both are
        ' checked, both prices receive the markup.
        If PredefinitoAcquisto.Checked Then PrezzoAcquisto.Text = FormatNumber(ConvertiInNumero(PrezzoAcquisto.Text) + (ConvertiInNumero(PrezzoAcquisto.Text) / 100 * ConvertiInNumero(ScontoRicaricoAcquisto.Text)), g_DecimaliPrezzo)
        If PredefinitoAcquistoIvato.Checked Then PrezzoAcquistoIvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) + (ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) / 100 * ConvertiInNumero(ScontoRicaricoAcquisto.Text)), g_DecimaliPrezzo)
        ' Recomputes the counterpart of the purchase field just changed, so the net and
        ' VAT-inclusive values stay paired.
        CalcolaPrezzoAcquisto()

        ' Clearing the rate makes the markup one-shot, so a second click cannot compound it. The
        ' change also fires ScontoRicaricoAcquisto_TextChanged, which re-evaluates both buttons
        ' and sets Modificato.
        ScontoRicaricoAcquisto.Text = ""

    End Sub

    ''' <summary>
    ''' Unlike the purchase markup, sale price 1 is built from the purchase price rather than from
    ''' itself: with a purchase price of 10 and a rate of 30, the net sale price becomes 13. The
    ''' rate box is left filled, so repeated clicks give the same result instead of compounding.
    ''' </summary>
    Private Sub ApplicaRicaricoVendita1_Click(sender As Object, e As EventArgs) Handles ApplicaRicaricoVendita1.Click

        If ConvertiInNumero(RicaricoVendita1.Text) = 0 Then Exit Sub

        If PredefinitoVendita1.Checked Then PrezzoVendita1.Text = FormatNumber(ConvertiInNumero(PrezzoAcquisto.Text) + (ConvertiInNumero(PrezzoAcquisto.Text) / 100 * ConvertiInNumero(RicaricoVendita1.Text)), g_DecimaliPrezzo)
        ' The VAT-inclusive sale price is marked up from the VAT-inclusive purchase price, so the
        ' net purchase price plays no part in this branch.
        If PredefinitoVendita1Ivato.Checked Then PrezzoVendita1IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) + (ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) / 100 * ConvertiInNumero(RicaricoVendita1.Text)), g_DecimaliPrezzo)
        ' Refreshes the counterpart of whichever sale 1 field was set above.
        CalcolaPrezzoVendita1()

    End Sub

    ''' <summary>
    ''' Same rule as sale price 1, applied to the second sale price with RicaricoVendita2 and its
    ''' own default checkboxes.
    ''' </summary>
    Private Sub ApplicaRicaricoVendita2_Click(sender As Object, e As EventArgs) Handles ApplicaRicaricoVendita2.Click

        If ConvertiInNumero(RicaricoVendita2.Text) = 0 Then Exit Sub

        If PredefinitoVendita2.Checked Then PrezzoVendita2.Text = FormatNumber(ConvertiInNumero(PrezzoAcquisto.Text) + (ConvertiInNumero(PrezzoAcquisto.Text) / 100 * ConvertiInNumero(RicaricoVendita2.Text)), g_DecimaliPrezzo)
        If PredefinitoVendita2Ivato.Checked Then PrezzoVendita2IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) + (ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) / 100 * ConvertiInNumero(RicaricoVendita2.Text)), g_DecimaliPrezzo)
        CalcolaPrezzoVendita2()


    End Sub

    ''' <summary>
    ''' Same rule as sale price 1, applied to the third sale price with RicaricoVendita3.
    ''' </summary>
    Private Sub ApplicaRicaricoVendita3_Click(sender As Object, e As EventArgs) Handles ApplicaRicaricoVendita3.Click


        If ConvertiInNumero(RicaricoVendita3.Text) = 0 Then Exit Sub

        If PredefinitoVendita3.Checked Then PrezzoVendita3.Text = FormatNumber(ConvertiInNumero(PrezzoAcquisto.Text) + (ConvertiInNumero(PrezzoAcquisto.Text) / 100 * ConvertiInNumero(RicaricoVendita3.Text)), g_DecimaliPrezzo)
        If PredefinitoVendita3Ivato.Checked Then PrezzoVendita3IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) + (ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) / 100 * ConvertiInNumero(RicaricoVendita3.Text)), g_DecimaliPrezzo)
        CalcolaPrezzoVendita3()

    End Sub

    ''' <summary>
    ''' Same rule as sale price 1, applied to the fourth sale price with RicaricoVendita4.
    ''' </summary>
    Private Sub ApplicaRicaricoVendita4_Click(sender As Object, e As EventArgs) Handles ApplicaRicaricoVendita4.Click


        If ConvertiInNumero(RicaricoVendita4.Text) = 0 Then Exit Sub

        If PredefinitoVendita4.Checked Then PrezzoVendita4.Text = FormatNumber(ConvertiInNumero(PrezzoAcquisto.Text) + (ConvertiInNumero(PrezzoAcquisto.Text) / 100 * ConvertiInNumero(RicaricoVendita4.Text)), g_DecimaliPrezzo)
        If PredefinitoVendita4Ivato.Checked Then PrezzoVendita4IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) + (ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) / 100 * ConvertiInNumero(RicaricoVendita4.Text)), g_DecimaliPrezzo)
        CalcolaPrezzoVendita4()

    End Sub

    ''' <summary>
    ''' Same rule as sale price 1, applied to the fifth sale price with RicaricoVendita5.
    ''' </summary>
    Private Sub ApplicaRicaricoVendita5_Click(sender As Object, e As EventArgs) Handles ApplicaRicaricoVendita5.Click


        If ConvertiInNumero(RicaricoVendita5.Text) = 0 Then Exit Sub

        If PredefinitoVendita5.Checked Then PrezzoVendita5.Text = FormatNumber(ConvertiInNumero(PrezzoAcquisto.Text) + (ConvertiInNumero(PrezzoAcquisto.Text) / 100 * ConvertiInNumero(RicaricoVendita5.Text)), g_DecimaliPrezzo)
        If PredefinitoVendita5Ivato.Checked Then PrezzoVendita5IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) + (ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) / 100 * ConvertiInNumero(RicaricoVendita5.Text)), g_DecimaliPrezzo)
        CalcolaPrezzoVendita5()

    End Sub
    ''' <summary>
    ''' Runs on every edit of the purchase rate, so the tooltips and enabled state always follow the
    ''' current text.
    ''' </summary>
    Private Sub ScontoRicaricoAcquisto_TextChanged(sender As Object, e As EventArgs) Handles ScontoRicaricoAcquisto.TextChanged

        Dim myToolTip As ToolTip = New ToolTip()
        ' This tooltip shows the rate after ConvertiInNumero, whereas the sale-rate tooltips below
        ' embed the raw text as typed.
        myToolTip.SetToolTip(ApplicaRicaricoAcquisto, "Applica un ricarico del " & ConvertiInNumero(ScontoRicaricoAcquisto.Text) & " % al prezzo d'acquisto")
        myToolTip.SetToolTip(ApplicaScontoAcquisto, "Applica uno sconto del " & ConvertiInNumero(ScontoRicaricoAcquisto.Text) & " % al prezzo d'acquisto")

        ' The markup and discount buttons share this one rate box, so they are enabled or disabled
        ' together.
        If ConvertiInNumero(ScontoRicaricoAcquisto.Text) = 0 Then
            ApplicaRicaricoAcquisto.Enabled = False
            ApplicaScontoAcquisto.Enabled = False
        Else
            ApplicaRicaricoAcquisto.Enabled = True
            ApplicaScontoAcquisto.Enabled = True
        End If
        ' Any edit, even one that leaves the rate at zero, marks the card as changed.
        Modificato = True

    End Sub

    ''' <summary>
    ''' Keeps the sale 1 button's tooltip in line with the typed rate and enables the button only
    ''' for a non-zero value. This matches the zero guard in ApplicaRicaricoVendita1_Click.
    ''' </summary>
    Private Sub RicaricoVendita1_TextChanged(sender As Object, e As EventArgs) Handles RicaricoVendita1.TextChanged

        Dim myToolTip As ToolTip = New ToolTip()
        myToolTip.SetToolTip(ApplicaRicaricoVendita1, "Calcola il prezzo di vendita 1 ricaricando il prezzo d'acquisto del " & RicaricoVendita1.Text & " %")

        If ConvertiInNumero(RicaricoVendita1.Text) = 0 Then
            ApplicaRicaricoVendita1.Enabled = False
        Else
            ApplicaRicaricoVendita1.Enabled = True
        End If

        Modificato = True

    End Sub

    ''' <summary>
    ''' Same tooltip and enable logic as sale 1, for the second sale rate.
    ''' </summary>
    Private Sub RicaricoVendita2_TextChanged(sender As Object, e As EventArgs) Handles RicaricoVendita2.TextChanged

        Dim myToolTip As ToolTip = New ToolTip()
        myToolTip.SetToolTip(ApplicaRicaricoVendita2, "Calcola il prezzo di vendita 2 ricaricando il prezzo d'acquisto del " & RicaricoVendita2.Text & " %")

        If ConvertiInNumero(RicaricoVendita2.Text) = 0 Then
            ApplicaRicaricoVendita2.Enabled = False
        Else
            ApplicaRicaricoVendita2.Enabled = True
        End If
        Modificato = True

    End Sub

    ''' <summary>
    ''' Same tooltip and enable logic as sale 1, for the third sale rate.
    ''' </summary>
    Private Sub RicaricoVendita3_TextChanged(sender As Object, e As EventArgs) Handles RicaricoVendita3.TextChanged

        Dim myToolTip As ToolTip = New ToolTip()
        myToolTip.SetToolTip(ApplicaRicaricoVendita3, "Calcola il prezzo di vendita 3 ricaricando il prezzo d'acquisto del " & RicaricoVendita3.Text & " %")

        If ConvertiInNumero(RicaricoVendita3.Text) = 0 Then
            ApplicaRicaricoVendita3.Enabled = False
        Else
            ApplicaRicaricoVendita3.Enabled = True
        End If
        Modificato = True

    End Sub

    ''' <summary>
    ''' Same tooltip and enable logic as sale 1, for the fourth sale rate.
    ''' </summary>
    Private Sub RicaricoVendita4_TextChanged(sender As Object, e As EventArgs) Handles RicaricoVendita4.TextChanged

        Dim myToolTip As ToolTip = New ToolTip()
        myToolTip.SetToolTip(ApplicaRicaricoVendita4, "Calcola il prezzo di vendita 4 ricaricando il prezzo d'acquisto del " & RicaricoVendita4.Text & " %")

        If ConvertiInNumero(RicaricoVendita4.Text) = 0 Then
            ApplicaRicaricoVendita4.Enabled = False
        Else
            ApplicaRicaricoVendita4.Enabled = True
        End If
        Modificato = True

    End Sub

    ''' <summary>
    ''' Same tooltip and enable logic as sale 1, for the fifth sale rate.
    ''' </summary>
    Private Sub RicaricoVendita5_TextChanged(sender As Object, e As EventArgs) Handles RicaricoVendita5.TextChanged

        Dim myToolTip As ToolTip = New ToolTip()
        myToolTip.SetToolTip(ApplicaRicaricoVendita5, "Calcola il prezzo di vendita 5 ricaricando il prezzo d'acquisto del " & RicaricoVendita5.Text & " %")

        If ConvertiInNumero(RicaricoVendita5.Text) = 0 Then
            ApplicaRicaricoVendita5.Enabled = False
        Else
            ApplicaRicaricoVendita5.Enabled = True
        End If
        Modificato = True

    End Sub

    ''' <summary>
    ''' 46 and 44 are the ASCII codes for period and comma. Replacing e.KeyChar before the key is
    ''' processed makes a typed period, for example from the numeric keypad, land in the box as a
    ''' comma. Each Sconto KeyPress handler below does the same for its own box.
    ''' </summary>
    Private Sub Sconto1Acquisto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto1Acquisto.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    Private Sub Sconto1Vendita1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto1Vendita1.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    Private Sub Sconto1Vendita2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto1Vendita2.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If


    End Sub

    Private Sub Sconto1Vendita3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto1Vendita3.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    Private Sub Sconto1Vendita4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto1Vendita4.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    Private Sub Sconto1Vendita5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto1Vendita5.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If


    End Sub

    ''' <summary>
    ''' Same period-to-comma swap for the second discount boxes of purchase and of each sale price.
    ''' </summary>
    Private Sub Sconto2Acquisto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto2Acquisto.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    Private Sub Sconto2Vendita1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto2Vendita1.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If


    End Sub

    Private Sub Sconto2Vendita2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto2Vendita2.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    Private Sub Sconto2Vendita3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto2Vendita3.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If


    End Sub

    Private Sub Sconto2Vendita4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto2Vendita4.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If


    End Sub

    Private Sub Sconto2Vendita5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sconto2Vendita5.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If


    End Sub

    ''' <summary>
    ''' Fills the stock fields for the article in Codice from the movements table. These are stock
    ''' on hand for the current warehouse g_CodiceMagazzino, the committed quantity when
    ''' g_GestioneImpegnato is set, and the quantities still open on customer and supplier orders.
    ''' </summary>
    Public Sub CalcolaSaldiArticolo()


        Dim CommOrdinatiCliente As New MySql.Data.MySqlClient.MySqlCommand
        Dim CaricoIniziale As Double
        Dim Impegnati As Double
        Dim RecordSetOrdinatiCliente As MySql.Data.MySqlClient.MySqlDataReader
        Dim TotaleOrdinatiAFornitore As Double
        Dim TotaleOrdinatiPerCliente As Double
        Dim TotaleScarichi As Double


        ' With a blank code there is no article to total, so every stock field is left as it is.
        If Trim(Codice.Text) = "" Then Exit Sub

        ' An aggregate query with no GROUP BY returns one row even when nothing matches, with NULL
        ' sums. The IsDBNull checks below are what turn a code without movements into zeros.
        g_Comando = "Select sum(Carica) as TotaleCarico, sum(Scarica) as TotaleScarico, sum(Impegna) as TotaleImpegnati " & _
                    " from TabellaMovimentiArticoli " & _
                    "where Codice = @Codice and CodiceMagazzino = @CodiceMagazzino"
        CommOrdinatiCliente.CommandText = g_Comando
        CommOrdinatiCliente.Parameters.AddWithValue("@Codice", Codice.Text)
        CommOrdinatiCliente.Parameters.AddWithValue("@CodiceMagazzino", g_CodiceMagazzino)
        CommOrdinatiCliente.Connection = ConnessioneDB
        RecordSetOrdinatiCliente = CommOrdinatiCliente.ExecuteReader
        If RecordSetOrdinatiCliente.HasRows Then
            RecordSetOrdinatiCliente.Read()
            If Not IsDBNull(RecordSetOrdinatiCliente("TotaleCarico")) Then CaricoIniziale = RecordSetOrdinatiCliente("TotaleCarico") Else CaricoIniziale = 0
            If Not IsDBNull(RecordSetOrdinatiCliente("TotaleScarico")) Then TotaleScarichi = RecordSetOrdinatiCliente("TotaleScarico") Else TotaleScarichi = 0
            If Not IsDBNull(RecordSetOrdinatiCliente("TotaleImpegnati")) Then Impegnati = RecordSetOrdinatiCliente("TotaleImpegnati") Else Impegnati = 0
        Else
            CaricoIniziale = 0
            TotaleScarichi = 0
            Impegnati = 0
        End If

        ' With committed-stock management, committed quantities are subtracted from stock: loads
        ' of 50, unloads of 20 and 5 committed give Giacenza 25. Without it, Giacenza shows 30 and
        ' the Impegnati box is not updated.
        If g_GestioneImpegnato Then
            Giacenza.Text = FormatNumber(CaricoIniziale - TotaleScarichi - Impegnati, g_DecimaliQta)
            Me.Impegnati.Text = FormatNumber(Impegnati, g_DecimaliQta)
        Else
            Giacenza.Text = FormatNumber(CaricoIniziale - TotaleScarichi, g_DecimaliQta)
        End If

        ' The reader must be closed before the command runs again on the same connection, because
        ' the MySQL connector allows only one open reader per connection.
        RecordSetOrdinatiCliente.Close()

        ' Computes open order quantities as ordered amounts minus TotaleEvasi, counting evaded
        ' amounts only on rows of the matching order type. Rows (OrdinaPerCliente 10, TotaleEvasi
        ' 4) and (OrdinaPerCliente 5, TotaleEvasi NULL) give 15 - 4 = 11 for customers. This query
        ' has no warehouse condition, so it totals across all warehouses.
        g_Comando = "Select SUM(IF(OrdinaPerCliente IS NULL,0,OrdinaPerCliente)) - SUM(IF(OrdinaPerCliente > 0, IF(TotaleEvasi IS NULL,0,TotaleEvasi), 0)) as " & _
                    "TotaleOrdinatiPerCliente, SUM(IF(OrdinaAFornitore IS NULL,0,OrdinaAFornitore)) - SUM(IF(OrdinaAFornitore > 0, IF(TotaleEvasi IS NULL,0,TotaleEvasi), 0)) as TotaleOrdinatiAFornitore " & _
                    " from TabellaMovimentiArticoli " & _
                    "where Codice = @Codice "
        CommOrdinatiCliente.CommandText = g_Comando
        ' The command object is reused, so clearing drops the earlier @Codice and @CodiceMagazzino
        ' before @Codice is added again under the same name.
        CommOrdinatiCliente.Parameters.Clear()
        CommOrdinatiCliente.Parameters.AddWithValue("@Codice", Codice.Text)
        CommOrdinatiCliente.Connection = ConnessioneDB
        RecordSetOrdinatiCliente = CommOrdinatiCliente.ExecuteReader
        If RecordSetOrdinatiCliente.HasRows Then
            RecordSetOrdinatiCliente.Read()
            If Not IsDBNull(RecordSetOrdinatiCliente("TotaleOrdinatiPerCliente")) Then TotaleOrdinatiPerCliente = RecordSetOrdinatiCliente("TotaleOrdinatiPerCliente") Else TotaleOrdinatiPerCliente = 0
            If Not IsDBNull(RecordSetOrdinatiCliente("TotaleOrdinatiAFornitore")) Then TotaleOrdinatiAFornitore = RecordSetOrdinatiCliente("TotaleOrdinatiAFornitore") Else TotaleOrdinatiAFornitore = 0
        Else
            TotaleOrdinatiPerCliente = 0
            TotaleOrdinatiAFornitore = 0
        End If
        OrdinatiPerCliente.Text = FormatNumber(TotaleOrdinatiPerCliente, g_DecimaliQta)
        OrdinatiAFornitore.Text = FormatNumber(TotaleOrdinatiAFornitore, g_DecimaliQta)

        RecordSetOrdinatiCliente.Close()
        ' Physical stock is rebuilt from the two formatted boxes just filled: 25 available plus 5
        ' committed shows 30, the same as loads minus unloads.
        If g_GestioneImpegnato Then GiacenzaFisica.Text = FormatNumber(ConvertiInNumero(Giacenza.Text) + ConvertiInNumero(Me.Impegnati.Text), g_DecimaliQta)

    End Sub

    ''' <summary>
    ''' Reports whether any movement row carries the given code. Only the presence of a row matters;
    ''' the Indice value read is never used.
    ''' </summary>
    Public Function EsistenzaMovimentiArticolo(ByVal CodiceArticoloTMP As String) As Boolean

        Dim CommOrdinatiCliente As New MySql.Data.MySqlClient.MySqlCommand
        Dim RecordSetOrdinatiCliente As MySql.Data.MySqlClient.MySqlDataReader

        EsistenzaMovimentiArticolo = False
        g_Comando = "Select Indice from TabellaMovimentiArticoli where Codice =  @Codice "
        CommOrdinatiCliente.CommandText = g_Comando
        CommOrdinatiCliente.Parameters.AddWithValue("@Codice", CodiceArticoloTMP)
        CommOrdinatiCliente.Connection = ConnessioneDB
        RecordSetOrdinatiCliente = CommOrdinatiCliente.ExecuteReader
        If RecordSetOrdinatiCliente.HasRows Then
            RecordSetOrdinatiCliente.Read()
            EsistenzaMovimentiArticolo = True
        End If
        RecordSetOrdinatiCliente.Close()

    End Function

    ''' <summary>
    ''' Same presence test, run against the bill-of-materials table on CodiceArticolo.
    ''' </summary>
    Public Function EsistenzaArticoloInDistintaBase(ByVal CodiceArticoloTMP As String) As Boolean

        Dim CommOrdinatiCliente As New MySql.Data.MySqlClient.MySqlCommand
        Dim RecordSetOrdinatiCliente As MySql.Data.MySqlClient.MySqlDataReader

        EsistenzaArticoloInDistintaBase = False
        g_Comando = "Select Indice from TabellaDistintaBase where CodiceArticolo = @CodiceArticolo"
        CommOrdinatiCliente.CommandText = g_Comando
        CommOrdinatiCliente.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
        CommOrdinatiCliente.Connection = ConnessioneDB
        RecordSetOrdinatiCliente = CommOrdinatiCliente.ExecuteReader
        If RecordSetOrdinatiCliente.HasRows Then
            RecordSetOrdinatiCliente.Read()
            EsistenzaArticoloInDistintaBase = True
        End If
        RecordSetOrdinatiCliente.Close()

    End Function

    ''' <summary>
    ''' Detects a code edit on an article that already has movements. It reads the stored Codice for
    ''' the record in Indice and, if that differs from the code now typed, asks
    ''' EsistenzaMovimentiArticolo about the old code.
    ''' </summary>
    Public Function ModificatoCodiceArticoloConMovimenti() As Boolean

        Dim CommOrdinatiCliente As New MySql.Data.MySqlClient.MySqlCommand
        Dim RecordSetOrdinatiCliente As MySql.Data.MySqlClient.MySqlDataReader
        Dim CodiceVecchio As String

        ModificatoCodiceArticoloConMovimenti = False
        CodiceVecchio = ""

        ' Val yields 0 for text that does not start with a number, so a card with an empty Indice
        ' queries Indice 0.
        g_Comando = "Select Codice from TabellaArticoli where Indice = " & Val(Indice.Text) & " "
        CommOrdinatiCliente.CommandText = g_Comando
        CommOrdinatiCliente.Connection = ConnessioneDB
        RecordSetOrdinatiCliente = CommOrdinatiCliente.ExecuteReader
        If RecordSetOrdinatiCliente.HasRows Then
            RecordSetOrdinatiCliente.Read()
            ' CodiceVecchio stays empty when the code is unchanged or no row was found, which
            ' leaves the result False.
            If RecordSetOrdinatiCliente("Codice") <> Codice.Text Then CodiceVecchio = RecordSetOrdinatiCliente("Codice")
        End If
        RecordSetOrdinatiCliente.Close()

        If CodiceVecchio <> "" Then
            If EsistenzaMovimentiArticolo(CodiceVecchio) Then ModificatoCodiceArticoloConMovimenti = True Else ModificatoCodiceArticoloConMovimenti = False
        End If

    End Function

    ''' <summary>
    ''' Same check as ModificatoCodiceArticoloConMovimenti, but it looks for the old code among
    ''' bill-of-materials entries.
    ''' </summary>
    Public Function ModificatoCodiceArticoloConEsistenzaInDistintaBase() As Boolean

        Dim CommOrdinatiCliente As New MySql.Data.MySqlClient.MySqlCommand
        Dim RecordSetOrdinatiCliente As MySql.Data.MySqlClient.MySqlDataReader
        Dim CodiceVecchio As String

        ModificatoCodiceArticoloConEsistenzaInDistintaBase = False
        CodiceVecchio = ""

        g_Comando = "Select Codice from TabellaArticoli where Indice = " & Val(Indice.Text) & " "
        CommOrdinatiCliente.CommandText = g_Comando
        CommOrdinatiCliente.Connection = ConnessioneDB
        RecordSetOrdinatiCliente = CommOrdinatiCliente.ExecuteReader
        If RecordSetOrdinatiCliente.HasRows Then
            RecordSetOrdinatiCliente.Read()
            If RecordSetOrdinatiCliente("Codice") <> Codice.Text Then CodiceVecchio = RecordSetOrdinatiCliente("Codice")
        End If
        RecordSetOrdinatiCliente.Close()

        If CodiceVecchio <> "" Then
            If EsistenzaArticoloInDistintaBase(CodiceVecchio) Then ModificatoCodiceArticoloConEsistenzaInDistintaBase = True Else ModificatoCodiceArticoloConEsistenzaInDistintaBase = False
        End If

    End Function


    ''' <summary>
    ''' Brings F_Magazzino forward in normal window state, with the input focus on its Codice box.
    ''' </summary>
    Private Sub Ricerca_Click(sender As Object, e As EventArgs) Handles Ricerca.Click

        ' An error from showing, restoring or focusing the form is skipped and the next statement
        ' runs. On Error GoTo 0 afterwards ends that mode for the rest of the procedure.
        On Error Resume Next

        F_Magazzino.Show()
        F_Magazzino.WindowState = FormWindowState.Normal
        F_Magazzino.Codice.Focus()

        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' MouseUp fires only on a mouse action, so setting Checked from code while loading a record
    ''' does not flag the card as changed.
    ''' </summary>
    Private Sub ArticoloAttivo_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ArticoloAttivo.MouseUp

        Modificato = True

    End Sub
    ''' <summary>
    ''' Flags the change, warns when the article already has movements, and decides whether stock is
    ''' typed directly or only adjusted manually.
    ''' </summary>
    Private Sub NonMovimentaMagazzino_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NonMovimentaMagazzino.MouseUp

        Modificato = True

        ' And does not short-circuit, so both lookups run on every click. The warning appears when
        ' movements exist and ArticoloCheNonMovimentaMagazzino returns False for the code.
        If EsistenzaMovimentiArticolo(Codice.Text) And Not ArticoloCheNonMovimentaMagazzino(Codice.Text) Then MsgBox("Attenzione, l'articolo è già stato inserito in alcuni documenti quindi potrebbero crearsi delle incongruenze nel calcolo della giacenza!", MsgBoxStyle.Exclamation)

        ' An Indice of 0 means the record has no saved index yet, so stock is typed straight into
        ' Giacenza and the manual adjustment button stays off.
        If Val(Indice.Text) = 0 Then
            ModificaQuantitaManualmente.Enabled = False
            Giacenza.Enabled = True
            Giacenza.BackColor = Color.White
        Else
            ' For a saved record, Giacenza is read-only, and manual adjustment is offered only
            ' while the article still moves stock.
            If NonMovimentaMagazzino.Checked Then ModificaQuantitaManualmente.Enabled = False Else ModificaQuantitaManualmente.Enabled = True
            Giacenza.Enabled = False
            Giacenza.BackColor = Color.WhiteSmoke
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the purchase price first, then the five sale prices, in that order.
    ''' </summary>
    Public Sub CalcolaPrezzi()

        CalcolaPrezzoAcquisto()
        CalcolaPrezzoVendita1()
        CalcolaPrezzoVendita2()
        CalcolaPrezzoVendita3()
        CalcolaPrezzoVendita4()
        CalcolaPrezzoVendita5()

    End Sub

    ''' <summary>
    ''' Keeps the net and VAT-inclusive purchase prices consistent, working from whichever one is
    ''' flagged as default. TrovaValoreCodiceIva supplies the rate for CodiceIva, which is applied
    ''' here as a percentage.
    ''' </summary>
    Public Sub CalcolaPrezzoAcquisto()

        '*** Calcolo il prezzo d'acquisto con IVA compresa
        If PredefinitoAcquisto.Checked Then
            ' A net price of 100 with a rate of 22 gives 100 + 100/100*22 = 122.
            PrezzoAcquistoIvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoAcquisto.Text) + ((ConvertiInNumero(PrezzoAcquisto.Text) / 100) * TrovaValoreCodiceIva(CodiceIva.Text)), g_DecimaliPrezzo)
            ' A zero result blanks the box rather than showing a formatted zero.
            If ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) = 0 Then PrezzoAcquistoIvaInclusa.Text = ""
        End If

        '*** Calcolo il prezzo d'acquisto senza IVA
        If PredefinitoAcquistoIvato.Checked Then
            ' Dividing by 1 + rate/100 inverts the forward formula: 122 / 1.22 = 100.
            Dim IvaPercentuale As Double = 1 + (TrovaValoreCodiceIva(CodiceIva.Text) / 100)
            PrezzoAcquisto.Text = FormatNumber(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) / IvaPercentuale, g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoAcquisto.Text) = 0 Then PrezzoAcquisto.Text = ""
        End If

    End Sub


End Class
