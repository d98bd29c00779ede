' Runs the keypad, startup, close and reset logic of a counter sales screen that builds a receipt
' in the RigheScontrino grid. KeyPress reads the form-level TastoPremuto to find which special key
' was pressed, with any other value treated as a typed character. When GroupBoxComando is hidden,
' keys edit the two-line display (Riga1Display/Riga2Display) and the pending quantity in
' QuantitaDaInserire; when it is visible, keys edit the Comando box instead. Load restores saved
' page names and options, resets the display, then runs the loading routines in a fixed order.
' PulisciPulsanti and PulisciCampi return the article buttons and the receipt fields to their
' empty state.
Partial Public Class F_Banco
	Inherits System.Windows.Forms.Form

	Private Sub F_Banco_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Decimals for the command box: a price edit uses currency decimals, every other command
		' uses quantity decimals.
		Dim NumeroDecimali As Integer
		If TipoComando = "ModificaPrezzo" Then
			NumeroDecimali = g_DecimaliValuta
		Else
			NumeroDecimali = g_DecimaliQta
		End If
		If GroupBoxComando.Visible = False Then
			Select Case TastoPremuto
				Case "Enter"
					' Enter hands the typed display text to InserisciArticolo with 0 as the first
					' argument, and does nothing when the display is empty.
					If Riga2Display.Text <> "" Then
						InserisciArticolo(0, Riga2Display.Text)
					End If
					TastoPremuto = ""
				Case "BackSpace"
					If Riga2Display.Text <> "" Then
						' BackSpace never trims the zero placeholder itself, and removing the last
						' remaining character puts the placeholder back; for example "5" becomes
						' "" and then the formatted zero.
						If Not Riga2Display.Text = FormatNumber(0, g_DecimaliValuta) Then
							Riga2Display.Text = Mid(Riga2Display.Text, 1, Len(Riga2Display.Text) - 1)
							If Riga2Display.Text = "" Then
								Riga2Display.Text = FormatNumber(0, g_DecimaliValuta)
							End If
						End If
					End If
					TastoPremuto = ""
				' Esc resets both display lines to the zero state and drops any grid row
				' selection.
				Case "Esc"
					Riga1Display.Text = ""
					Riga2Display.Text = FormatNumber(0, g_DecimaliValuta)
					TastoPremuto = ""
					RigaSelezionata.Text = ""
					RigheScontrino.ClearSelection()
				Case "Virgola"
					' A comma is appended only once per number, only when no quantity is pending
					' and Riga1Display is empty.
					If VirgolaGiaInserita() = False Then
						If ConvertiInNumero(QuantitaDaInserire.Text) = 0 Then
							If Riga1Display.Text = "" Then
								Riga2Display.Text = Riga2Display.Text & ","
							End If
						End If
					End If
					TastoPremuto = ""
				' Multiply key: a positive display value is stored as the pending quantity and
				' shown with an " X" suffix, so "3" becomes "3 X".
				Case "Per"
					If ConvertiInNumero(Riga2Display.Text) > 0 Then
						QuantitaDaInserire.Text = ConvertiInNumero(Riga2Display.Text)
						Riga2Display.Text = ConvertiInNumero(Riga2Display.Text) & " X"
					End If
				Case Else
					' With no pending quantity, a typed character replaces the zero placeholder or
					' is appended to the number being built, for example "7" then "2" gives "72".
					' If Riga1Display holds text, it is cleared and the character starts a new
					' number.
					If ConvertiInNumero(QuantitaDaInserire.Text) = 0 Then
						If GroupBoxComando.Visible = True Then
							Comando.Text = Comando.Text & e.KeyChar()
						Else
							If Riga1Display.Text = "" Then
								If Riga2Display.Text = FormatNumber(0, g_DecimaliValuta) Then
									Riga2Display.Text = e.KeyChar()
								Else
									Riga2Display.Text = Riga2Display.Text & e.KeyChar()
								End If
							Else
								Riga1Display.Text = ""
								Riga2Display.Text = e.KeyChar()
							End If
						End If
					Else
						' With a pending quantity, the first character after the " X" suffix
						' replaces the display and later ones append, so "3 X", "1", "2" gives
						' "12".
						If Mid(Riga2Display.Text, Len(Riga2Display.Text), 1) = "X" Then
							Riga1Display.Text = ""
							Riga2Display.Text = e.KeyChar()
						Else
							Riga1Display.Text = ""
							Riga2Display.Text = Riga2Display.Text & e.KeyChar()
						End If
					End If
			End Select
		Else
			Select Case TastoPremuto
				Case "Enter"
					If Comando.Text <> "" Then
					End If
					TastoPremuto = ""
				Case "BackSpace"
					If Comando.Text <> "" Then
						' Same BackSpace rule as the display, with the zero placeholder formatted
						' using NumeroDecimali.
						If Not Comando.Text = FormatNumber(0, NumeroDecimali) Then
							Comando.Text = Mid(Comando.Text, 1, Len(Comando.Text) - 1)
							If Comando.Text = "" Then
								Comando.Text = FormatNumber(0, NumeroDecimali)
							End If
						End If
					End If
					TastoPremuto = ""
				Case "Esc"
					' Hiding the command box sends later keys back to the display branch.
					GroupBoxComando.Visible = False
					TastoPremuto = ""
					RigaSelezionata.Text = ""
					RigheScontrino.ClearSelection()
				Case "Virgola"
					If VirgolaGiaInseritaInComando() = False Then
						Comando.Text = Comando.Text & ","
					End If
					TastoPremuto = ""
				Case Else
					' Non-digits and surrogate halves are marked handled, so only digits can reach
					' Comando through this branch.
					If Char.IsDigit(e.KeyChar) = False Or Char.IsSurrogate(e.KeyChar) Then
						e.Handled = True
					Else
						' The first digit replaces the zero placeholder, except for a serial
						' entry, where digits are always appended to the existing text.
						If Comando.Text = FormatNumber(0, NumeroDecimali) And Not TipoComando = "InserisciModificaSeriale" Then
							Comando.Text = e.KeyChar()
						Else
							Comando.Text = Comando.Text & e.KeyChar()
						End If

					End If

			End Select
		End If

	End Sub
	Private Sub F_Banco_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		If g_IconaFormImposta = True Then
			Me.Icon = g_IconaForm
		End If
		' Keeps Panel2 at the bottom of the form with a 5-pixel margin on each side.
		Panel2.Location = New Point(5, Me.Height - Panel2.Height - 5)
		Panel2.Width = Me.Width - 10


		Dim ToolTip1 As New ToolTip()
		ToolTip1.SetToolTip(Chiudi, "Esci")
		ToolTip1.SetToolTip(AnnullaScontrino, "Annulla scontrino")
		ToolTip1.SetToolTip(ModificaPrezzoRiga, "Modifica prezzo riga")
		ToolTip1.SetToolTip(ModificaQuantitaRiga, "Modifica quantità riga")
		ToolTip1.SetToolTip(CL, "Annulla inserimento")
		ToolTip1.SetToolTip(BackSpace, "BackSpace")
		ToolTip1.SetToolTip(Reso, "Reso")
		ToolTip1.SetToolTip(Sconto, "Sconto sull'ultimo articolo inserito")
		ToolTip1.SetToolTip(Abbuono, "Abbuono sull'ultimo articolo inserito")
		ToolTip1.SetToolTip(ConfiguraMisuratoreFiscale, "Impostazioni di comunicazione con misuratore fiscale")
		ToolTip1.SetToolTip(StampaAutomaticaDocumento, "Stampa automatica del documento dopo la creazione dello scontrino")
		ToolTip1.SetToolTip(ImmagineStampaAutomaticaDocumento, "Stampa automatica del documento dopo la creazione dello scontrino")
		LabelOggi.Text = FormatDateTime(Now, DateFormat.LongDate) & "  " & FormatDateTime(Now, DateFormat.ShortTime)
		Timer1.Start()
		RigheScontrino.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Bold)
		RigheScontrino.DefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Regular)
		RigheScontrino.DefaultCellStyle.ForeColor = Color.Black
		' Page captions come from stored settings and fall back to "Pagina n" when nothing was
		' saved.
		Pagina1.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina1")
		If Pagina1.Text = "" Then Pagina1.Text = "Pagina 1"
		Pagina2.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina2")
		If Pagina2.Text = "" Then Pagina2.Text = "Pagina 2"
		Pagina3.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina3")
		If Pagina3.Text = "" Then Pagina3.Text = "Pagina 3"
		Pagina4.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina4")
		If Pagina4.Text = "" Then Pagina4.Text = "Pagina 4"
		Pagina5.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina5")
		If Pagina5.Text = "" Then Pagina5.Text = "Pagina 5"
		Pagina6.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina6")
		If Pagina6.Text = "" Then Pagina6.Text = "Pagina 6"
		Pagina7.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina7")
		If Pagina7.Text = "" Then Pagina7.Text = "Pagina 7"
		Pagina8.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina8")
		If Pagina8.Text = "" Then Pagina8.Text = "Pagina 8"
		Pagina9.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina9")
		If Pagina9.Text = "" Then Pagina9.Text = "Pagina 9"
		Pagina10.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina10")
		If Pagina10.Text = "" Then Pagina10.Text = "Pagina 10"
		Pagina11.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina11")
		If Pagina11.Text = "" Then Pagina11.Text = "Pagina 11"
		Pagina12.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina12")
		If Pagina12.Text = "" Then Pagina12.Text = "Pagina 12"
		Pagina13.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina13")
		If Pagina13.Text = "" Then Pagina13.Text = "Pagina 13"
		Pagina14.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina14")
		If Pagina14.Text = "" Then Pagina14.Text = "Pagina 14"
		Pagina15.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina15")
		If Pagina15.Text = "" Then Pagina15.Text = "Pagina 15"
		Pagina16.Text = FunzioniGenerali.LeggiVarString("F_Banco_Pagina16")
		If Pagina16.Text = "" Then Pagina16.Text = "Pagina 16"
		RinominaPagina1.Visible = False
		RinominaPagina2.Visible = False
		RinominaPagina3.Visible = False
		RinominaPagina4.Visible = False
		RinominaPagina5.Visible = False
		RinominaPagina6.Visible = False
		RinominaPagina7.Visible = False
		RinominaPagina8.Visible = False
		RinominaPagina9.Visible = False
		RinominaPagina10.Visible = False
		RinominaPagina11.Visible = False
		RinominaPagina12.Visible = False
		RinominaPagina13.Visible = False
		RinominaPagina14.Visible = False
		RinominaPagina15.Visible = False
		RinominaPagina16.Visible = False
		' Option checkboxes are restored from stored integers through Converti10.
		VisualizzaCodice.Checked = Converti10(FunzioniGenerali.LeggiVarInteger("F_Banco_VisualizzaCodice"))
		InserisciNomePaginaInDescrizione.Checked = Converti10(FunzioniGenerali.LeggiVarInteger("F_Banco_InserisciNomePaginaInDescrizione"))
		ScontrinoPiuDocumento.Checked = Converti10(FunzioniGenerali.LeggiVarInteger("F_Banco_ScontrinoPiuDocumento"))
		SoloScontrino.Checked = Converti10(FunzioniGenerali.LeggiVarInteger("F_Banco_SoloScontrino"))
		SoloDocumento.Checked = Converti10(FunzioniGenerali.LeggiVarInteger("F_Banco_SoloDocumento"))
		' If none of the three output modes was saved as checked, SoloDocumento becomes the
		' default.
		If SoloDocumento.Checked = False And SoloScontrino.Checked = False And ScontrinoPiuDocumento.Checked = False Then
			SoloDocumento.Checked = True
		End If
		StampaAutomaticaDocumento.Checked = Converti10(FunzioniGenerali.LeggiVarInteger("F_Banco_StampaAutomaticaDocumento"))
		SoloDocumento.TabStop = False
		ScontrinoPiuDocumento.TabStop = False
		SoloScontrino.TabStop = False
		RicaricaPulsanti = False
		Riga1Display.Text = ""
		Riga2Display.Text = FormatNumber(0, g_DecimaliValuta)
		TotaleScontrino.Text = FormatNumber(0, g_DecimaliValuta) & " €"
		TotaleArticoliScontrino.Text = "0 Articoli"
		' CaricaParametriDocumento reads LabelDocumento.Text, so it runs after
		' ImpostaDocumentoDaCreare.
		Ridimensiona()
		CaricaConfigurazioniPerChiusura()
		DimensionaGrigliaScontrino()
		AggiornaGrigliaIva()
		CaricaSalvaListinoInUso("Carica")
		CaricaPulsantiInGriglia()
		CaricaPulsanti()
		ControllaEsistenzaArticoliPagina()
		' Starts with the generic customer, the same values PulisciCampi restores.
		IndiceCliente.Text = g_IndiceClienteGenerico
		CodiceCliente.Text = "CLIGEN"
		Cliente.Text = "CLIENTE GENERICO"
		ImpostaDocumentoDaCreare()
		CaricaParametriDocumento(LabelDocumento.Text)
		' With Seriali checked the serial field is captioned with the article identifier name;
		' otherwise it is disabled and shows "-".
		If Seriali.Checked = True Then
			Seriale.Text = g_NomeCodiceIdentificativoArticolo
		Else
			Seriale.Enabled = False
			Seriale.Text = "-"
		End If
	End Sub
	Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
		' Confirmation is asked only when the receipt has rows; answering No leaves the form open.
		If RigheScontrino.RowCount > 0 Then
			If MsgBox("Attenzione, chiudendo il banco lo scontrino in corso verrà eliminato, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
				Exit Sub
			End If
		End If
		' The price list in use is saved only when no customer code is set.
		If CodiceCliente.Text = "" Then
			CaricaSalvaListinoInUso("Salva")
		End If
		' Closes a new F_Documenti instance and the default My.Forms instance, then lets pending
		' window messages run before this form closes.
		Dim F_Documenti As New F_Documenti
		F_Documenti.Close()
		F_Documenti = Nothing
		My.Forms.F_Documenti.Close()
		Application.DoEvents()
		Me.Close()
	End Sub
	''' <summary>
	''' Walks each container in GroupBoxArticoli by runtime type name. Pictures get the no-image
	''' picture, labels "0,00", text boxes are emptied, and buttons are hidden, captioned "-", lose
	''' their image and take a width of 70 scaled by RapportoLunghezza*CoeffLunghezza (70 when both
	''' are 1).
	''' </summary>
	Public Sub PulisciPulsanti()
		For Each ControlloGenitore In GroupBoxArticoli.Controls
			For Each Oggetto In ControlloGenitore.Controls
				If Oggetto.GetType().Name = "PictureBox" Then
					Oggetto.Image = ImmagineNoImage.Image
				End If
				If Oggetto.GetType().Name = "Label" Then
					Oggetto.text = "0,00"
				End If
				If Oggetto.GetType().Name = "Button" Then
					Oggetto.visible = False
					Oggetto.text = "-"
					Oggetto.width = 70 * (RapportoLunghezza * CoeffLunghezza)
					Oggetto.image = Nothing
					Oggetto.ImageAlign = ContentAlignment.MiddleLeft
					Oggetto.backcolor = SubTotale.BackColor
					Oggetto.UseVisualStyleBackColor = True
				End If
				If Oggetto.GetType().Name = "TextBox" Then
					Oggetto.text = ""
				End If
				' This runs inside the child loop, so a container is disabled only when it has at
				' least one child control.
				ControlloGenitore.enabled = False
			Next
		Next
	End Sub

	''' <summary>
	''' Returns the screen to a new-receipt state: generic customer, no customer discounts or price
	''' list, zero display, empty totals, no receipt or VAT rows, command box hidden, no selected
	''' customer, DocumentoCreato reset, and focus on Codice for the next entry.
	''' </summary>
	Public Sub PulisciCampi()
		IndiceCliente.Text = g_IndiceClienteGenerico
		Cliente.Text = "CLIENTE GENERICO"
		CodiceCliente.Text = "CLIGEN"
		ScontoTEXTAnagrafica.Text = ""
		Sconto1Anagrafica.Text = ""
		Sconto2Anagrafica.Text = ""
		ListinoAnagrafica.Text = ""

		Riga1Display.Text = ""
		Riga2Display.Text = FormatNumber(0, g_DecimaliValuta)
		TotaleScontrino.Text = FormatNumber(0, g_DecimaliValuta)
		TotaleArticoliScontrino.Text = ""
		TotaleIvaScontrino.Text = ""
		RigaSelezionata.Text = ""
		QuantitaDaInserire.Text = ""
		RigheScontrino.RowCount = 0
		GrigliaIvaDocumento.RowCount = 0
		GroupBoxComando.Visible = False
		Comando.Text = ""
		g_CodiceClienteSelezionatoBanco = ""
		g_IndiceClienteSelezionatoBanco = 0
		DocumentoCreato = False
		Codice.Focus()

	End Sub

End Class
