' Handles part of the configuration form's behaviour: highlighting which price of each pair is the
' default, marking the form as changed when options are edited, tidying numeric and code fields
' when they lose focus, and loading the mobile device users table from MySQL into Griglia. Most
' handlers share one effect, setting the form-level Modificato flag to True. Field tidying happens
' in two stages: KeyPress turns a typed dot into a comma while the user types, and LostFocus then
' replaces negative, zero or blank entries with a fixed default. The grid method clears Griglia,
' builds its columns by hand, binds them by field name to a freshly filled DataSet, and then hides
' all but four columns. PulisciCampiGrigliaUtentiDispositiviMobili puts the user edit fields back
' to new-user defaults and disables two group boxes.
Imports MySql.Data.MySqlClient

Imports System.Math
Imports System.Drawing.Printing

Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles six price pairs: purchase, then sales 1 to 5. In each pair, the checked option gets
    ''' bold Arial 9 and the ImmaginePredefinito image, and its partner gets regular weight and
    ''' ImmagineNoPredefinito. A pair with neither option checked keeps whatever fonts and images it
    ''' already had. If both options of a pair read as checked, the Ivato block runs second, so its
    ''' styling is what remains.
    ''' </summary>
    Sub CaricaImmaginiPrezziPredefiniti()
        'prezzi predefiniti
        If PredefinitoAcquisto.Checked = True Then
            PredefinitoAcquisto.Font = New Font("Arial", 9, FontStyle.Bold)
            PredefinitoAcquistoIvato.Font = New Font("Arial", 9, FontStyle.Regular)
            ImmagineImponibileAcquisto.Image = ImmaginePredefinito.Image
            ImmagineIvatoAcquisto.Image = ImmagineNoPredefinito.Image
        End If
        ' Runs after the taxable-price check above, so it overrides that block's styling whenever
        ' both are True.
        If PredefinitoAcquistoIvato.Checked = True Then
            PredefinitoAcquisto.Font = New Font("Arial", 9, FontStyle.Regular)
            PredefinitoAcquistoIvato.Font = New Font("Arial", 9, FontStyle.Bold)
            ImmagineImponibileAcquisto.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoAcquisto.Image = ImmaginePredefinito.Image
        End If
        If PredefinitoVendita1.Checked = True Then
            PredefinitoVendita1.Font = New Font("Arial", 9, FontStyle.Bold)
            PredefinitoVendita1Ivato.Font = New Font("Arial", 9, FontStyle.Regular)
            ImmagineImponibileVendita1.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita1.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita1Ivato.Checked = True Then
            PredefinitoVendita1.Font = New Font("Arial", 9, FontStyle.Regular)
            PredefinitoVendita1Ivato.Font = New Font("Arial", 9, FontStyle.Bold)
            ImmagineImponibileVendita1.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita1.Image = ImmaginePredefinito.Image
        End If
        If PredefinitoVendita2.Checked = True Then
            PredefinitoVendita2.Font = New Font("Arial", 9, FontStyle.Bold)
            PredefinitoVendita2Ivato.Font = New Font("Arial", 9, FontStyle.Regular)
            ImmagineImponibileVendita2.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita2.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita2Ivato.Checked = True Then
            PredefinitoVendita2.Font = New Font("Arial", 9, FontStyle.Regular)
            PredefinitoVendita2Ivato.Font = New Font("Arial", 9, FontStyle.Bold)
            ImmagineImponibileVendita2.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita2.Image = ImmaginePredefinito.Image
        End If
        If PredefinitoVendita3.Checked = True Then
            PredefinitoVendita3.Font = New Font("Arial", 9, FontStyle.Bold)
            PredefinitoVendita3Ivato.Font = New Font("Arial", 9, FontStyle.Regular)
            ImmagineImponibileVendita3.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita3.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita3Ivato.Checked = True Then
            PredefinitoVendita3.Font = New Font("Arial", 9, FontStyle.Regular)
            PredefinitoVendita3Ivato.Font = New Font("Arial", 9, FontStyle.Bold)
            ImmagineImponibileVendita3.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita3.Image = ImmaginePredefinito.Image
        End If
        If PredefinitoVendita4.Checked = True Then
            PredefinitoVendita4.Font = New Font("Arial", 9, FontStyle.Bold)
            PredefinitoVendita4Ivato.Font = New Font("Arial", 9, FontStyle.Regular)
            ImmagineImponibileVendita4.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita4.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita4Ivato.Checked = True Then
            PredefinitoVendita4.Font = New Font("Arial", 9, FontStyle.Regular)
            PredefinitoVendita4Ivato.Font = New Font("Arial", 9, FontStyle.Bold)
            ImmagineImponibileVendita4.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita4.Image = ImmaginePredefinito.Image
        End If
        If PredefinitoVendita5.Checked = True Then
            PredefinitoVendita5.Font = New Font("Arial", 9, FontStyle.Bold)
            PredefinitoVendita5Ivato.Font = New Font("Arial", 9, FontStyle.Regular)
            ImmagineImponibileVendita5.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita5.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita5Ivato.Checked = True Then
            PredefinitoVendita5.Font = New Font("Arial", 9, FontStyle.Regular)
            PredefinitoVendita5Ivato.Font = New Font("Arial", 9, FontStyle.Bold)
            ImmagineImponibileVendita5.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita5.Image = ImmaginePredefinito.Image
        End If
    End Sub

    ''' <summary>
    ''' Only raises Modificato; nothing here checks the chosen number of copies.
    ''' </summary>
    Private Sub NumeroCopieStampaDocumento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumeroCopieStampaDocumento.SelectedIndexChanged
        Modificato = True
    End Sub

    Private Sub StampantePredefinita_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampantePredefinita.SelectedIndexChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' An empty mail client clears the alternate path and disables its field, so no path stays set
    ''' without a client. Any non-empty choice enables the field again but keeps whatever path it
    ''' already holds.
    ''' </summary>
    Private Sub ClientDiPostaPredefinito_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientDiPostaPredefinito.SelectedIndexChanged
        Modificato = True
        If ClientDiPostaPredefinito.Text = "" Then
            PercorsoAlternativoClientDiPosta.Text = ""
            PercorsoAlternativoClientDiPosta.Enabled = False
        Else
            PercorsoAlternativoClientDiPosta.Enabled = True
        End If
    End Sub

    Private Sub DimensioneCarattereRigheDocumento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneCarattereRigheDocumento.SelectedIndexChanged
        Modificato = True
    End Sub

    Private Sub DimensioneCarattereOggettoModelloSemplificato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneCarattereOggettoModelloSemplificato.SelectedIndexChanged
        Modificato = True
    End Sub

    Private Sub DimensioneCarattereDescrizioneModelloSemplificato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneCarattereDescrizioneModelloSemplificato.SelectedIndexChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Fires only on mouse release, so a toggle made with the keyboard does not set Modificato
    ''' through this handler.
    ''' </summary>
    Private Sub SezioneTotaliInMinuscolo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SezioneTotaliInMinuscolo.MouseUp
        Modificato = True
    End Sub

    ''' <summary>
    ''' The handler's name differs from its control; it reacts to
    ''' PercentualeCalcoloRitenutaProposta.
    ''' </summary>
    Private Sub PercentualeCalcoloRitenuta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercentualeCalcoloRitenutaProposta.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Only negative amounts are replaced, and the replacement is written with a comma decimal. For
    ''' example, "-5" becomes "0,00", while "0" and "12,50" stay as typed.
    ''' </summary>
    Private Sub ImportoMinimoLiquidazioneIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoMinimoLiquidazioneIva.LostFocus
        If ConvertiInNumero(ImportoMinimoLiquidazioneIva.Text) < 0 Then
            ImportoMinimoLiquidazioneIva.Text = "0,00"
        End If
    End Sub

    Private Sub ImportoMinimoLiquidazioneIva_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportoMinimoLiquidazioneIva.TextChanged
        Modificato = True
    End Sub

    Private Sub RitenutaAccontoProposta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RitenutaAccontoProposta.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' The notice appears only when the box is checked at mouse release. Modificato is set whether
    ''' the box ends up checked or not.
    ''' </summary>
    Private Sub IvaPerCassa_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IvaPerCassa.MouseUp
        If IvaPerCassa.Checked = True Then
            MsgBox("N.B. Il calcolo dell'iva differita verrà eseguito solo sui documenti che verranno creati da ora.", MsgBoxStyle.Information)
        End If
        Modificato = True
    End Sub

    Private Sub PercentualeRivalsaINPS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercentualeRivalsaINPS.TextChanged
        Modificato = True
    End Sub

    Private Sub PercentualeContributoCassaPrevidenziale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PercentualeContributoCassaPrevidenziale.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Zero counts as well as negatives, and the replacement is "0" rather than "0,00". For
    ''' example, "-2" and "0,00" both become "0", while "4,5" stays.
    ''' </summary>
    Private Sub PercentualeRivalsaINPS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PercentualeRivalsaINPS.LostFocus
        If ConvertiInNumero(PercentualeRivalsaINPS.Text) <= 0 Then
            PercentualeRivalsaINPS.Text = "0"
        End If
    End Sub

    Private Sub PercentualeContributoCassaPrevidenziale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PercentualeContributoCassaPrevidenziale.LostFocus
        If ConvertiInNumero(PercentualeContributoCassaPrevidenziale.Text) <= 0 Then
            PercentualeContributoCassaPrevidenziale.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Asc gives 46 for '.', and replacing KeyChar before the text box handles the key means typing
    ''' "4.5" produces "4,5". Every other key, letters included, passes through unchanged.
    ''' </summary>
    Private Sub PercentualeRivalsaINPS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PercentualeRivalsaINPS.KeyPress
        Dim KeyCode As Short
        'Controllo digita punto invece di virgola
        KeyCode = Asc(e.KeyChar)
        If KeyCode = 46 Then
            e.KeyChar = ","
        End If
    End Sub

    ''' <summary>
    ''' Same dot-to-comma remapping as the INPS percentage field, so both percentages are typed in
    ''' the same comma form.
    ''' </summary>
    Private Sub PercentualeContributoCassaPrevidenziale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PercentualeContributoCassaPrevidenziale.KeyPress
        Dim KeyCode As Short
        'Controllo digita punto invece di virgola
        KeyCode = Asc(e.KeyChar)
        If KeyCode = 46 Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub CodiceRigaRivalsaINPS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceRigaRivalsaINPS.TextChanged
        Modificato = True
    End Sub

    Private Sub CodiceRigaContributoCassaPrevidenziale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceRigaContributoCassaPrevidenziale.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Trim makes a whitespace-only entry count as empty, so "   " is restored to "#RI" when focus
    ''' leaves. A non-blank code keeps its own spaces, because the Trim result is only compared and
    ''' never stored.
    ''' </summary>
    Private Sub CodiceRigaRivalsaINPS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceRigaRivalsaINPS.LostFocus
        If Trim(CodiceRigaRivalsaINPS.Text) = "" Then
            CodiceRigaRivalsaINPS.Text = "#RI"
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the INPS row code: a blank or whitespace-only entry is restored to "#CC" when
    ''' the field loses focus.
    ''' </summary>
    Private Sub CodiceRigaContributoCassaPrevidenziale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceRigaContributoCassaPrevidenziale.LostFocus
        If Trim(CodiceRigaContributoCassaPrevidenziale.Text) = "" Then
            CodiceRigaContributoCassaPrevidenziale.Text = "#CC"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the users grid from scratch on every call: reset the grid, read every row of
    ''' TabellaUtentiDispositiviMobili, create 18 columns, bind them, then hide all but columns 1 to
    ''' 4 and stop those four from sorting.
    ''' </summary>
    Public Sub AggiornaGrigliaUtentiDispositiviMobili()
        Dim ElencoGrigliaAziende As DataSet
        Dim AdapterGrigliaAziende As MySqlDataAdapter
        Dim SelezioneAziende As String
        Dim ColonnaCheckBoxAttivo As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxAmministratoreCloud As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudAnagrafiche As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudArticoli As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudScadenzario As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudScadenzarioSoloConsultazione As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudInterventi As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudInterventiSoloConsultazione As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudFatturazioneElettronica As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudDocumenti As DataGridViewCheckBoxColumn
        Dim ColonnaCheckBoxPermessiCloudDocumentiSoloConsultazione As DataGridViewCheckBoxColumn
        Dim ColonnaTestoIndice As DataGridViewTextBoxColumn
        Dim ColonnaTestoUtente As DataGridViewTextBoxColumn
        Dim ColonnaTestoPasswordUtente As DataGridViewTextBoxColumn
        Dim ColonnaTestoPermessiCloudInterventiIncaricato As DataGridViewTextBoxColumn
        Dim ColonnaTestoPermessiCloudInterventiTipoVisualizzazione As DataGridViewTextBoxColumn
        Dim ColonnaTestoCodiceMagazzino As DataGridViewTextBoxColumn
        Dim ColonnaPulsanteDiTipoImage As DataGridViewImageColumn
        Dim NumeroRigheInGriglia As Integer

        ' The grid is hidden while it is rebuilt. DataSource is cleared first because a data-bound
        ' DataGridView does not accept RowCount changes. ColumnCount = 0 empties the column
        ' collection, so the inserts at indices 0 to 17 below start from nothing; without it, each
        ' refresh would add another full set of columns.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' With auto-generation off, binding adds no column per table field. Only the 18 columns
        ' built below appear, each matched to data through its DataPropertyName.
        Griglia.AutoGenerateColumns = False
        'Seleziono tutte le aziende
        SelezioneAziende = "Select * From TabellaUtentiDispositiviMobili "

        Try
            ElencoGrigliaAziende = New DataSet()
            AdapterGrigliaAziende = New MySqlDataAdapter(SelezioneAziende, ConnessioneDB)
            ' The table name given to Fill is the key the DataSource line uses to fetch the table
            ' back out of the DataSet.
            AdapterGrigliaAziende.Fill(ElencoGrigliaAziende, "TabellaUtentiDispositiviMobili")

            ColonnaTestoIndice = New DataGridViewTextBoxColumn()
            ColonnaTestoIndice.DataPropertyName = "Indice"
            ColonnaTestoIndice.HeaderText = "Indice"
            ColonnaTestoIndice.Name = "Indice"

            ColonnaTestoUtente = New DataGridViewTextBoxColumn()
            ColonnaTestoUtente.DataPropertyName = "Utente"
            ColonnaTestoUtente.HeaderText = "Utente"
            ColonnaTestoUtente.Name = "Utente"
            ' NumeroRigheInGriglia is never assigned here, so it is 0, and the column takes the
            ' width of the Utente edit box. For example, a 150 px box gives a 150 px column. The
            ' Attivo column adds 2 px to the same sum.
            ColonnaTestoUtente.Width = Utente.Width + NumeroRigheInGriglia

            ColonnaTestoPasswordUtente = New DataGridViewTextBoxColumn()
            ColonnaTestoPasswordUtente.DataPropertyName = "PasswordUtente"
            ColonnaTestoPasswordUtente.HeaderText = "Password"
            ColonnaTestoPasswordUtente.Name = "PasswordUtente"
            ColonnaTestoPasswordUtente.Width = Password.Width + NumeroRigheInGriglia

            ColonnaCheckBoxAttivo = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxAttivo.DataPropertyName = "Attivo"
            ColonnaCheckBoxAttivo.HeaderText = "Attivo"
            ColonnaCheckBoxAttivo.Name = "Attivo"
            ColonnaCheckBoxAttivo.DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
            ColonnaCheckBoxAttivo.Width = UtenteAttivo.Width + NumeroRigheInGriglia + 2

            ' With no DataPropertyName, every row shows the same PulsantePerImmagine image. Fill
            ' mode gives this column whatever width the others leave. Its empty Name means it can
            ' only be reached by index 4.
            ColonnaPulsanteDiTipoImage = New DataGridViewImageColumn()
            ColonnaPulsanteDiTipoImage.Image = PulsantePerImmagine.Image
            ColonnaPulsanteDiTipoImage.DataPropertyName = ""
            ColonnaPulsanteDiTipoImage.HeaderText = ""
            ColonnaPulsanteDiTipoImage.Name = ""
            ColonnaPulsanteDiTipoImage.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaPulsanteDiTipoImage.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Columns 5 to 17 get a fixed width of 100 but are hidden further down. A hidden
            ' column still holds its bound value in each row's Cells.
            ColonnaCheckBoxAmministratoreCloud = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxAmministratoreCloud.DataPropertyName = "AmministratoreCloud"
            ColonnaCheckBoxAmministratoreCloud.HeaderText = "AmministratoreCloud"
            ColonnaCheckBoxAmministratoreCloud.Name = "AmministratoreCloud"
            ColonnaCheckBoxAmministratoreCloud.Width = 100

            ColonnaCheckBoxPermessiCloudAnagrafiche = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudAnagrafiche.DataPropertyName = "PermessiCloudAnagrafiche"
            ColonnaCheckBoxPermessiCloudAnagrafiche.HeaderText = "PermessiCloudAnagrafiche"
            ColonnaCheckBoxPermessiCloudAnagrafiche.Name = "PermessiCloudAnagrafiche"
            ColonnaCheckBoxPermessiCloudAnagrafiche.Width = 100

            ColonnaCheckBoxPermessiCloudArticoli = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudArticoli.DataPropertyName = "PermessiCloudArticoli"
            ColonnaCheckBoxPermessiCloudArticoli.HeaderText = "PermessiCloudArticoli"
            ColonnaCheckBoxPermessiCloudArticoli.Name = "PermessiCloudArticoli"
            ColonnaCheckBoxPermessiCloudArticoli.Width = 100

            ColonnaCheckBoxPermessiCloudScadenzario = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudScadenzario.DataPropertyName = "PermessiCloudScadenzario"
            ColonnaCheckBoxPermessiCloudScadenzario.HeaderText = "PermessiCloudScadenzario"
            ColonnaCheckBoxPermessiCloudScadenzario.Name = "PermessiCloudScadenzario"
            ColonnaCheckBoxPermessiCloudScadenzario.Width = 100

            ColonnaCheckBoxPermessiCloudScadenzarioSoloConsultazione = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudScadenzarioSoloConsultazione.DataPropertyName = "PermessiCloudScadenzarioSoloConsultazione"
            ColonnaCheckBoxPermessiCloudScadenzarioSoloConsultazione.HeaderText = "PermessiCloudScadenzarioSoloConsultazione"
            ColonnaCheckBoxPermessiCloudScadenzarioSoloConsultazione.Name = "PermessiCloudScadenzarioSoloConsultazione"
            ColonnaCheckBoxPermessiCloudScadenzarioSoloConsultazione.Width = 100

            ColonnaCheckBoxPermessiCloudInterventi = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudInterventi.DataPropertyName = "PermessiCloudInterventi"
            ColonnaCheckBoxPermessiCloudInterventi.HeaderText = "PermessiCloudInterventi"
            ColonnaCheckBoxPermessiCloudInterventi.Name = "PermessiCloudInterventi"
            ColonnaCheckBoxPermessiCloudInterventi.Width = 100

            ColonnaCheckBoxPermessiCloudInterventiSoloConsultazione = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudInterventiSoloConsultazione.DataPropertyName = "PermessiCloudInterventiSoloConsultazione"
            ColonnaCheckBoxPermessiCloudInterventiSoloConsultazione.HeaderText = "PermessiCloudInterventiSoloConsultazione"
            ColonnaCheckBoxPermessiCloudInterventiSoloConsultazione.Name = "PermessiCloudInterventiSoloConsultazione"
            ColonnaCheckBoxPermessiCloudInterventiSoloConsultazione.Width = 100

            ColonnaTestoPermessiCloudInterventiIncaricato = New DataGridViewTextBoxColumn()
            ColonnaTestoPermessiCloudInterventiIncaricato.DataPropertyName = "PermessiCloudInterventiIncaricato"
            ColonnaTestoPermessiCloudInterventiIncaricato.HeaderText = "PermessiCloudInterventiIncaricato"
            ColonnaTestoPermessiCloudInterventiIncaricato.Name = "PermessiCloudInterventiIncaricato"
            ColonnaTestoPermessiCloudInterventiIncaricato.Width = 100

            ColonnaCheckBoxPermessiCloudFatturazioneElettronica = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudFatturazioneElettronica.DataPropertyName = "PermessiCloudFatturazioneElettronica"
            ColonnaCheckBoxPermessiCloudFatturazioneElettronica.HeaderText = "PermessiCloudFatturazioneElettronica"
            ColonnaCheckBoxPermessiCloudFatturazioneElettronica.Name = "PermessiCloudFatturazioneElettronica"
            ColonnaCheckBoxPermessiCloudFatturazioneElettronica.Width = 100

            ColonnaTestoPermessiCloudInterventiTipoVisualizzazione = New DataGridViewTextBoxColumn()
            ' Binds to the field TipoVisualizzazione, not to a name with the PermessiCloud prefix
            ' the other permission columns use.
            ColonnaTestoPermessiCloudInterventiTipoVisualizzazione.DataPropertyName = "TipoVisualizzazione"
            ColonnaTestoPermessiCloudInterventiTipoVisualizzazione.HeaderText = "TipoVisualizzazione"
            ColonnaTestoPermessiCloudInterventiTipoVisualizzazione.Name = "TipoVisualizzazione"
            ColonnaTestoPermessiCloudInterventiTipoVisualizzazione.Width = 100

            ColonnaCheckBoxPermessiCloudDocumenti = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudDocumenti.DataPropertyName = "PermessiCloudDocumenti"
            ColonnaCheckBoxPermessiCloudDocumenti.HeaderText = "PermessiCloudDocumenti"
            ColonnaCheckBoxPermessiCloudDocumenti.Name = "PermessiCloudDocumenti"
            ColonnaCheckBoxPermessiCloudDocumenti.Width = 100

            ColonnaCheckBoxPermessiCloudDocumentiSoloConsultazione = New DataGridViewCheckBoxColumn()
            ColonnaCheckBoxPermessiCloudDocumentiSoloConsultazione.DataPropertyName = "PermessiCloudDocumentiSoloConsultazione"
            ColonnaCheckBoxPermessiCloudDocumentiSoloConsultazione.HeaderText = "PermessiCloudDocumentiSoloConsultazione"
            ColonnaCheckBoxPermessiCloudDocumentiSoloConsultazione.Name = "PermessiCloudDocumentiSoloConsultazione"
            ColonnaCheckBoxPermessiCloudDocumentiSoloConsultazione.Width = 100

            ColonnaTestoCodiceMagazzino = New DataGridViewTextBoxColumn()
            ColonnaTestoCodiceMagazzino.DataPropertyName = "CodiceMagazzino"
            ColonnaTestoCodiceMagazzino.HeaderText = "CodiceMagazzino"
            ColonnaTestoCodiceMagazzino.Name = "CodiceMagazzino"
            ColonnaTestoCodiceMagazzino.Width = CodiceMagazzino.Width + NumeroRigheInGriglia

            ' The insert order fixes the indices used below: 0 Indice, 1 Utente, 2 password, 3
            ' Attivo, 4 image, 5 to 16 cloud permissions, 17 CodiceMagazzino. Reordering these
            ' inserts changes which columns the index-based hide and sort settings hit.
            Griglia.Columns.Insert(0, ColonnaTestoIndice)
            Griglia.Columns.Insert(1, ColonnaTestoUtente)
            Griglia.Columns.Insert(2, ColonnaTestoPasswordUtente)
            Griglia.Columns.Insert(3, ColonnaCheckBoxAttivo)
            Griglia.Columns.Insert(4, ColonnaPulsanteDiTipoImage)
            Griglia.Columns.Insert(5, ColonnaCheckBoxAmministratoreCloud)
            Griglia.Columns.Insert(6, ColonnaCheckBoxPermessiCloudAnagrafiche)
            Griglia.Columns.Insert(7, ColonnaCheckBoxPermessiCloudArticoli)
            Griglia.Columns.Insert(8, ColonnaCheckBoxPermessiCloudScadenzario)
            Griglia.Columns.Insert(9, ColonnaCheckBoxPermessiCloudScadenzarioSoloConsultazione)
            Griglia.Columns.Insert(10, ColonnaCheckBoxPermessiCloudInterventi)
            Griglia.Columns.Insert(11, ColonnaCheckBoxPermessiCloudInterventiSoloConsultazione)
            Griglia.Columns.Insert(12, ColonnaTestoPermessiCloudInterventiIncaricato)
            Griglia.Columns.Insert(13, ColonnaCheckBoxPermessiCloudFatturazioneElettronica)
            Griglia.Columns.Insert(14, ColonnaTestoPermessiCloudInterventiTipoVisualizzazione)
            Griglia.Columns.Insert(15, ColonnaCheckBoxPermessiCloudDocumenti)
            Griglia.Columns.Insert(16, ColonnaCheckBoxPermessiCloudDocumentiSoloConsultazione)
            Griglia.Columns.Insert(17, ColonnaTestoCodiceMagazzino)

            ' Binds to the table's DefaultView, a DataView. Each manual column then picks its cell
            ' values from the view field named in its DataPropertyName.
            Griglia.DataSource = ElencoGrigliaAziende.Tables("TabellaUtentiDispositiviMobili").DefaultView
        Catch ex As Exception
            ' The error text is shown, and execution then carries on to the column settings after
            ' the Try block.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Index 0 (Indice) and indices 5 to 17 are hidden. That leaves user, password, active flag
        ' and the image column visible.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(5).Visible = False
        Griglia.Columns(6).Visible = False
        Griglia.Columns(7).Visible = False
        Griglia.Columns(8).Visible = False
        Griglia.Columns(9).Visible = False
        Griglia.Columns(10).Visible = False
        Griglia.Columns(11).Visible = False
        Griglia.Columns(12).Visible = False
        Griglia.Columns(13).Visible = False
        Griglia.Columns(14).Visible = False
        Griglia.Columns(15).Visible = False
        Griglia.Columns(16).Visible = False
        Griglia.Columns(17).Visible = False
        'imposto le colonne non ordinabili
        Griglia.Columns.Item(1).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Griglia.Columns.Item(2).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Griglia.Columns.Item(3).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Griglia.Columns.Item(4).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable

        ' The grid is shown again only after it is fully rebuilt, and the selection is cleared so
        ' no row starts selected.
        Griglia.Visible = True
        'Deseleziono la riga selezionata
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Sets the new-user defaults: active checked, every cloud permission unchecked, calendar view
    ''' "Settimanale", and text fields empty. It then clears the grid selection and disables
    ''' GroupBox19 and GroupBox47, so editing stays off until something enables them again.
    ''' </summary>
    Sub PulisciCampiGrigliaUtentiDispositiviMobili()
        IndiceUtenteDispositiviMobili.Text = ""
        Utente.Text = ""
        Password.Text = ""
        UtenteAttivo.Checked = True
        AmministratoreCloud.Checked = False
        PermessiCloudAnagrafiche.Checked = False
        PermessiCloudArticoli.Checked = False
        PermessiCloudScadenzario.Checked = False
        PermessiCloudScadenzarioSoloConsultazione.Checked = False
        PermessiCloudInterventi.Checked = False
        PermessiCloudInterventiSoloConsultazione.Checked = False
        PermessiCloudInterventiIncaricato.Text = ""
        PermessiCloudInterventiTipoVisualizzazioneCalendario.Text = "Settimanale"
        PermessiCloudFatturazioneElettronica.Checked = False
        PermessiCloudDocumenti.Checked = False
        PermessiCloudDocumentiSoloConsultazione.Checked = False
        CodiceMagazzino.Text = ""
        Magazzino.Text = ""
        'Deseleziono la riga selezionata
        Griglia.ClearSelection()
        'Disattivo tutto
        GroupBox19.Enabled = False
        GroupBox47.Enabled = False
    End Sub
End Class
