' Builds, clears and lays out the Righe grid that holds the document's line items.
' PulisciGrigliaRighe unbinds the grid, drops every row and column, and rebuilds thirty columns at
' fixed positions: text, combo lists filled from DataSetGenericoDiAppoggio and VMagazzini, check
' boxes and buttons. It then hands off to DimensionaGrigliaRighe, which sets widths, visibility,
' read-only state and colours from the form's option check boxes and saved widths. PulisciRiga
' blanks a single row using the value type each column expects, and the ColumnWidthChanged handler
' keeps the price-type combo aligned and caps the code column. All of them rely on the NumCol
' index names and the literal 16 matching the insert positions.
Partial Public Class F_Documenti
	Inherits System.Windows.Forms.Form

	''GESTIONE DATAGRIDVIEW
	''ATTENZIONE - MODIFICARE SOLO A COLLAUDO E NON PRIMA !!!
	Public Sub PulisciGrigliaRighe()
		' The grid stays hidden while its columns are rebuilt and sized, and is shown again only
		' after DimensionaGrigliaRighe has run.
		Righe.Visible = False
		' The binding is dropped first because RowCount can only be set on an unbound grid, and
		' columns are then managed by hand.
		Righe.DataSource = Nothing
		Righe.RowCount = 1
		' Removing every column also detaches ColumnPrezzoTotale, so the same instance can be
		' inserted again further down.
		' Under Mono removing columns below a current cell fails: the cell is released first.
		Righe.CurrentCell = Nothing
		Righe.ColumnCount = 0
		Righe.Refresh()

		Dim Causale As New DataGridViewTextBoxColumn
		Causale.HeaderText = "Codice"
		Causale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
		Causale.MinimumWidth = 55

		Dim Descrizione As New DataGridViewTextBoxColumn
		Descrizione.HeaderText = "Descrizione"
		Descrizione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
		Descrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

		Dim Lista As New DataGridViewComboBoxColumn()
		With Lista
			.DataPropertyName = "UM"
			.HeaderText = "U.M."
			.DropDownWidth = 160
			.MaxDropDownItems = 3
			.FlatStyle = FlatStyle.Flat
			.Items.Add("")
			' The leading empty item lets a cell hold "" without a combo DataError, which matters
			' because PulisciRiga writes "" into every non-check column, these combos included.
			For x As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows.Count - 1
				.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows(x).Item("UM").ToString)
			Next
			.ReadOnly = False
			.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
		End With

		Dim Qta As New DataGridViewTextBoxColumn
		Qta.HeaderText = "Q.tà"
		Qta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

		Dim PrezzoUNetto As New DataGridViewTextBoxColumn
		PrezzoUNetto.HeaderText = ""
		PrezzoUNetto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

		Dim PercentualeProvvigione As New DataGridViewTextBoxColumn
		PercentualeProvvigione.HeaderText = "% P."
		PercentualeProvvigione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
		PercentualeProvvigione.DefaultCellStyle.BackColor = g_ColoreAgente

		Dim SconTitolo As New DataGridViewTextBoxColumn
		SconTitolo.HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
		SconTitolo.HeaderText = "Sconti"
		SconTitolo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft

		Dim Sconto1 As New DataGridViewTextBoxColumn
		Sconto1.HeaderText = "Sc.1"
		Sconto1.HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
		Sconto1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter

		Dim Sconto2 As New DataGridViewTextBoxColumn
		Sconto2.HeaderText = "Sc.2"
		Sconto2.HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
		Sconto2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter

		Dim CodIva As New DataGridViewComboBoxColumn()
		With CodIva
			.DataPropertyName = "CodIva"
			.HeaderText = "Iva"
			.DropDownWidth = 160
			.MaxDropDownItems = 3
			.FlatStyle = FlatStyle.Flat
			.Items.Add("")
			.DefaultCellStyle.BackColor = ColoreIva.BackColor
			' Items are the "Codice" field of every row of TabellaIVA, so a cell value must match
			' one of those codes or be "".
			For x As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
				.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(x).Item("Codice").ToString)
			Next
			.ReadOnly = False
			.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
		End With

		'ATTENZIONE PRIMA PERMUTAVO QUESTA CON CodIva MA NON VA E
		'QUINDI PROVATO A METTERE QUELLE RITENUTA O ENASARCO O ARTICOLO
		'MA NON VANNO E ALLORA LE HO METTE QUI E HANNO DATO PROBLEMI
		'PROVATO CON PIU RIGHE E SALVA E RICAARICA
		ColumnPrezzoTotale.HeaderText = "Totale €"
		' ColumnPrezzoTotale is the only column here that is not created fresh on each call, so
		' any property set on it stays on the same object across rebuilds.
		ColumnPrezzoTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

		Dim Rit As New DataGridViewCheckBoxColumn
		Rit.HeaderText = "Rit."
		Rit.DefaultCellStyle.BackColor = Color.WhiteSmoke


		Dim Ens As New DataGridViewCheckBoxColumn
		Ens.HeaderText = "Ens."
		Ens.DefaultCellStyle.BackColor = Color.WhiteSmoke


		Dim Articolo As New DataGridViewCheckBoxColumn
		Articolo.HeaderText = "Articolo"

		Dim Scarica As New DataGridViewCheckBoxColumn
		Scarica.HeaderText = "Scarica"

		Dim Carica As New DataGridViewCheckBoxColumn
		Carica.HeaderText = "Carica"

		Dim Impegna As New DataGridViewCheckBoxColumn
		Impegna.HeaderText = "Impegna"

		Dim OrdinatoPerCliente As New DataGridViewCheckBoxColumn
		OrdinatoPerCliente.HeaderText = "OrdinaPerCliente"

		Dim OrdinatoAFornitore As New DataGridViewCheckBoxColumn
		OrdinatoAFornitore.HeaderText = "OrdinaAFornitore"

		Dim Evaso As New DataGridViewTextBoxColumn
		Evaso.HeaderText = "Evasi"
		Evaso.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
		Evaso.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
		Evaso.DefaultCellStyle.BackColor = Color.White

		Dim NomeSeriale As New DataGridViewTextBoxColumn
		NomeSeriale.HeaderText = g_NomeCodiceIdentificativoArticolo
		NomeSeriale.DefaultCellStyle.BackColor = Color.White
		NomeSeriale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)

		Dim PulsanteFrecciaSu As New DataGridViewButtonColumn
		PulsanteFrecciaSu.Text = "↑"
		PulsanteFrecciaSu.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
		PulsanteFrecciaSu.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
		PulsanteFrecciaSu.DataPropertyName = ""
		PulsanteFrecciaSu.UseColumnTextForButtonValue = True
		PulsanteFrecciaSu.HeaderText = ""
		PulsanteFrecciaSu.Name = ""
		PulsanteFrecciaSu.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		' Both arrow buttons take their width from NumColSeriale, and DimensionaGrigliaRighe
		' applies the same value again.
		PulsanteFrecciaSu.Width = NumColSeriale

		Dim PulsanteFrecciaGiu As New DataGridViewButtonColumn
		PulsanteFrecciaGiu.Text = "↓"
		PulsanteFrecciaGiu.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
		PulsanteFrecciaGiu.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
		PulsanteFrecciaGiu.DataPropertyName = ""
		PulsanteFrecciaGiu.UseColumnTextForButtonValue = True
		PulsanteFrecciaGiu.HeaderText = ""
		PulsanteFrecciaGiu.Name = ""
		PulsanteFrecciaGiu.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		PulsanteFrecciaGiu.Width = NumColSeriale

		Dim Imponibile As New DataGridViewTextBoxColumn
		Imponibile.HeaderText = "Imponibile"
		Imponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

		Dim SoloIva As New DataGridViewTextBoxColumn
		SoloIva.HeaderText = "Iva"
		SoloIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

		Dim Ivato As New DataGridViewTextBoxColumn
		Ivato.HeaderText = "Ivato"
		Ivato.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

		Dim ListaCodiciMagazzino As New DataGridViewComboBoxColumn()
		With ListaCodiciMagazzino
			.DataPropertyName = "CodiceMagazzino"
			.HeaderText = "Cod. Mag."
			.DropDownWidth = 160
			.MaxDropDownItems = 3
			.FlatStyle = FlatStyle.Flat
			.Items.Add("")
			For x As Integer = 1 To 20
				' Slots 1 to 20 are scanned and those with an empty first field are skipped. Each
				' item reads "code - name", so a stored cell value must use that combined text to
				' match.
				If VMagazzini(x, 1) <> "" Then .Items.Add(VMagazzini(x, 1) & " - " & VMagazzini(x, 2))
			Next
			.ReadOnly = False
			.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
		End With

		Dim NumeroLotto As New DataGridViewTextBoxColumn
		NumeroLotto.HeaderText = "N° Lotto"
		NumeroLotto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft

		Dim ScadenzaLotto As New DataGridViewTextBoxColumn
		ScadenzaLotto.HeaderText = "Scadenza"
		ScadenzaLotto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft

		Dim PulsanteAltriDati As New DataGridViewButtonColumn
		PulsanteAltriDati.Text = "Altri Dati"
		PulsanteAltriDati.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
		PulsanteAltriDati.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
		PulsanteAltriDati.DataPropertyName = ""
		PulsanteAltriDati.UseColumnTextForButtonValue = True
		PulsanteAltriDati.HeaderText = ""
		PulsanteAltriDati.Name = ""
		PulsanteAltriDati.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
		PulsanteAltriDati.Width = 50

		' Columns.Insert needs an index no greater than the current column count, so these calls
		' must stay in ascending index order, and each NumCol name must equal its slot for the
		' later index lookups to hit the intended column.
		Righe.Columns.Insert(0, Causale)
		Righe.Columns.Insert(1, Descrizione)
		Righe.Columns.Insert(2, Lista)
		Righe.Columns.Insert(3, Qta)
		Righe.Columns.Insert(4, PrezzoUNetto)
		Righe.Columns.Insert(5, PercentualeProvvigione)
		Righe.Columns.Insert(6, SconTitolo)
		Righe.Columns.Insert(7, Sconto1)
		Righe.Columns.Insert(8, Sconto2)
		Righe.Columns.Insert(9, CodIva)
		Righe.Columns.Insert(NumColPrezzoTotale, ColumnPrezzoTotale) '10
		Righe.Columns.Insert(NumColRitenuta, Rit) '11 Codice Ritenuta
		Righe.Columns.Insert(NumColEnasarco, Ens)  '12 Codice Enasarco
		Righe.Columns.Insert(NumColArticolo, Articolo)  '13 
		Righe.Columns.Insert(NumColScarica, Scarica)  '14
		Righe.Columns.Insert(NumColCarica, Carica)  '15
		' Impegna is addressed by the literal 16 here, in PulisciRiga and in
		' DimensionaGrigliaRighe, so all three places must change together.
		Righe.Columns.Insert(16, Impegna)  '16
		Righe.Columns.Insert(NumColOrdinaPerCliente, OrdinatoPerCliente)  '17
		Righe.Columns.Insert(NumColOrdinaAFornitore, OrdinatoAFornitore)  '18
		Righe.Columns.Insert(NumColEvaso, Evaso)  '19
		Righe.Columns.Insert(NumColSeriale, NomeSeriale)  '20
		Righe.Columns.Insert(NumColPulsanteSu, PulsanteFrecciaSu)  '21
		Righe.Columns.Insert(NumColPulsanteGiu, PulsanteFrecciaGiu)  '22
		Righe.Columns.Insert(NumColImponibile, Imponibile)  '23
		Righe.Columns.Insert(NumColIva, SoloIva)  '24
		Righe.Columns.Insert(NumColIvato, Ivato) '25
		Righe.Columns.Insert(NumColCodiceMagazzino, ListaCodiciMagazzino) '26
		Righe.Columns.Insert(NumColNumeroLotto, NumeroLotto) '27
		Righe.Columns.Insert(NumColScadenzaLotto, ScadenzaLotto) '28
		Righe.Columns.Insert(NumColAltriDati, PulsanteAltriDati)  '29

		' Columns 0 to NumColScadenzaLotto lose header sorting, so a click cannot reorder the
		' lines. Every one except column 0 also becomes fixed width.
		For x As Integer = 0 To NumColScadenzaLotto
			Righe.Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
			If x <> 0 Then Righe.Columns(x).Resizable = DataGridViewTriState.[False]
		Next

		' Sizing runs only after all thirty columns exist, because DimensionaGrigliaRighe indexes
		' up to NumColAltriDati.
		DimensionaGrigliaRighe()

		Righe.Visible = True

		InfoRighe.Text = ""
		Righe.ClearSelection()
	End Sub

	Public Sub PulisciRiga(ByVal NumeroRiga As Integer)
		For x As Integer = 0 To Righe.ColumnCount - 1
			' The excluded indexes are exactly the seven check-box columns plus Impegna at 16.
			' Every other column, buttons included, gets an empty string.
			If x <> NumColEnasarco And x <> NumColRitenuta And x <> NumColArticolo And x <> NumColScarica And x <> NumColCarica And x <> 16 And x <> NumColOrdinaPerCliente And x <> NumColOrdinaAFornitore Then
				Righe.Rows(NumeroRiga).Cells(x).Value = ""
			Else ' CASELLE CHECK DEVONO ESSERE SETTATE CON UN BOOLEANO
				Righe.Rows(NumeroRiga).Cells(x).Value = False
			End If
		Next
	End Sub

	''' <summary>
	''' USATO PER METTERE IL CODICE ARTICOLO PIU LUNGHI DI 200 LARGHEZZA A 200
	''' </summary>
	Private Sub Righe_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Righe.ColumnWidthChanged
		' Runs on every width change, including the ones DimensionaGrigliaRighe makes, so the
		' combo follows the current column layout.
		PosizionaComboTipoPrezzi()

		' The cap applies only in the normal view; while serials, warehouses or lots are shown,
		' column 0 is already fixed and left as is.
		If VisualizzaSeriali.Checked Or VisualizzaMagazziniInRighe.Checked Or _
			VisualizzaLotti.Checked Then
		Else
			On Error Resume Next
			' Setting the width fires this handler again, but the second pass sees 200 and stops,
			' so there is no loop. Any error raised by the cap is ignored.
			If Righe.Columns(0).Width > 200 Then Righe.Columns(0).Width = 200
			On Error GoTo 0
		End If
	End Sub

	Public Sub DimensionaGrigliaRighe()
		' Returns early while the grid has no built columns, for example before
		' PulisciGrigliaRighe has ever run or right after it empties the grid.
		If Righe.ColumnCount <= 1 Then Exit Sub

		Righe.Columns(0).Width = 105

		Righe.Columns(1).Width = 340
		Righe.Columns(2).Width = 52
		Righe.Columns(3).Width = 70
		Righe.Columns(4).Width = 90
		Righe.Columns(5).Width = 40
		' The commission percentage column is visible only when agents exist, the Agenti box is
		' checked and an agent name is filled in.
		If g_EsistenzaAgenti And Agenti.Checked And Not Agente.Text = "" Then
			Righe.Columns(5).Visible = True
		Else
			Righe.Columns(5).Visible = False
		End If
		Righe.Columns(5).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

		Righe.Columns(6).Width = 80
		Righe.Columns(7).Width = 40
		Righe.Columns(8).Width = 40
		' The two single-discount columns are always hidden here, while the "Sconti" column at 6
		' stays visible.
		Righe.Columns(7).Visible = False
		Righe.Columns(8).Visible = False

		Righe.Columns(9).Width = 70
		Righe.Columns(NumColPrezzoTotale).Width = 100
		' The line total is made read-only here; the editable loop further down skips this index,
		' so it stays read-only in both views.
		Righe.Columns(NumColPrezzoTotale).ReadOnly = True
		Righe.Columns(NumColPrezzoTotale).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
		Righe.Columns(NumColPrezzoTotale).DefaultCellStyle.ForeColor = Color.DimGray
		Righe.Columns(NumColPulsanteGiu).Width = NumColSeriale
		Righe.Columns(NumColPulsanteSu).Width = NumColSeriale
		If AbilitaRitenuta.Checked Then
			Righe.Columns(NumColRitenuta).Width = 40
			Righe.Columns(NumColRitenuta).Visible = True
		Else
			Righe.Columns(NumColRitenuta).Visible = False
		End If
		If AbilitaEnasarco.Checked Then
			Righe.Columns(NumColEnasarco).Width = 40
			Righe.Columns(NumColEnasarco).Visible = True
		Else
			Righe.Columns(NumColEnasarco).Visible = False
		End If

		' All six stock-movement check columns are shown or hidden together by the single
		' VisualizzaColonneMovimentazioneArticoli flag.
		If VisualizzaColonneMovimentazioneArticoli Then
			Righe.Columns(NumColArticolo).Visible = True '715,3072 - Articolo
			Righe.Columns(NumColScarica).Visible = True '715,3072 -  Scarica
			Righe.Columns(NumColCarica).Visible = True '715,3072 -  Carica
			Righe.Columns(16).Visible = True ' Ordinato Impegnato
			Righe.Columns(NumColOrdinaPerCliente).Visible = True
			Righe.Columns(NumColOrdinaAFornitore).Visible = True
		Else
			Righe.Columns(NumColArticolo).Visible = False '715,3072 - Articolo
			Righe.Columns(NumColScarica).Visible = False '715,3072 -  Scarica
			Righe.Columns(NumColCarica).Visible = False '715,3072 -  Carica
			Righe.Columns(16).Visible = False ' Ordinato Impegnato
			Righe.Columns(NumColOrdinaPerCliente).Visible = False
			Righe.Columns(NumColOrdinaAFornitore).Visible = False
		End If

		' The Evaso column and its select and deselect buttons are switched on and off together.
		If Evaso.Checked Then
			Righe.Columns(NumColEvaso).Width = 60
			Righe.Columns(NumColEvaso).Visible = True
			SelezionaEvaso.Enabled = True
			DeselezionaEvaso.Enabled = True
		Else
			Righe.Columns(NumColEvaso).Visible = False
			SelezionaEvaso.Enabled = False
			DeselezionaEvaso.Enabled = False
		End If
		If VisualizzaSeriali.Checked Or VisualizzaMagazziniInRighe.Checked Or VisualizzaLotti.Checked Then
			' Only one extra column is shown, chosen in the order serial, then warehouse, then
			' lot, even if more than one option is checked.
			If VisualizzaSeriali.Checked Then
				Righe.Columns(NumColSeriale).Visible = True
				Righe.Columns(NumColSeriale).Width = 110
			ElseIf VisualizzaMagazziniInRighe.Checked Then
				Righe.Columns(NumColCodiceMagazzino).Visible = True
				Righe.Columns(NumColCodiceMagazzino).Width = 110
			Else
				Righe.Columns(NumColNumeroLotto).Visible = True
				Righe.Columns(NumColNumeroLotto).Width = 110
			End If
			If LeggiVarDouble("F_Documenti_DimColonna1") <> 0 Then
				' The description gives up the 110 pixels taken by the extra column. For example,
				' a saved width of 340 becomes 230, which is also the default used when the saved
				' value is zero.
				Righe.Columns(1).Width = CInt(LeggiVarDouble("F_Documenti_DimColonna1") - 110)
			Else
				Righe.Columns(1).Width = 230
			End If

			' Wrapping is turned off and column 0 is locked in this view, and the VAT-inclusive
			' price combo is disabled.
			Righe.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.[False]
			Righe.Columns(0).Resizable = DataGridViewTriState.[False]
			ComboPrezziIvaInclusa.Enabled = False
		Else
			' The normal view hides all three extra columns, restores the saved or default
			' description width, and turns wrapping and column 0 resizing back on.
			Righe.Columns(NumColSeriale).Visible = False
			Righe.Columns(NumColCodiceMagazzino).Visible = False
			Righe.Columns(NumColNumeroLotto).Visible = False

			If LeggiVarDouble("F_Documenti_DimColonna1") <> 0 Then
				Righe.Columns(1).Width = CInt(LeggiVarDouble("F_Documenti_DimColonna1"))
			Else
				Righe.Columns(1).Width = 340
			End If

			Righe.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.[True]
			Righe.Columns(0).Resizable = DataGridViewTriState.[True]
			ComboPrezziIvaInclusa.Enabled = True
		End If

		' A saved width for column 0 overrides both branches; a zero value keeps the width already
		' set. In the normal view, the width handler then caps it at 200.
		If LeggiVarDouble("F_Documenti_DimColonna0") <> 0 Then Righe.Columns(0).Width = CInt(LeggiVarDouble("F_Documenti_DimColonna0"))

		' While an extra column is shown, columns 0 to 9 become grey and read-only, so only that
		' column's data can be edited.
		If VisualizzaSeriali.Checked Or VisualizzaMagazziniInRighe.Checked Or VisualizzaLotti.Checked Then
			For x As Integer = 0 To 9
				Righe.Columns(x).ReadOnly = True
				Righe.Columns(x).DefaultCellStyle.BackColor = Color.LightGray
			Next
		Else
			' Going back re-enables editing on columns 0 to 9 and restores their colours: the VAT
			' colour on 9, the agent colour on 5 and white on the rest.
			For x As Integer = 0 To 9
				If x <> NumColPrezzoTotale Then Righe.Columns(x).ReadOnly = False
				Select Case x
					Case 9 : Righe.Columns(x).DefaultCellStyle.BackColor = ColoreIva.BackColor 'CodiceIva
					Case 19 : Righe.Columns(x).DefaultCellStyle.BackColor = Color.WhiteSmoke 'Evaso
					Case 5 : Righe.Columns(x).DefaultCellStyle.BackColor = g_ColoreAgente 'PercProvvigione
					Case Else
						Righe.Columns(x).DefaultCellStyle.BackColor = Color.White
				End Select
			Next
		End If

		' The taxable, VAT and gross columns, along with the lot expiry column, are always hidden
		' but still get widths; the extra-data button shows only when InviaFatturaElettronica is
		' visible.
		Righe.Columns(NumColImponibile).Visible = False
		Righe.Columns(NumColImponibile).Width = 80
		Righe.Columns(NumColIva).Visible = False
		Righe.Columns(NumColIva).Width = 80
		Righe.Columns(NumColIvato).Visible = False
		Righe.Columns(NumColIvato).Width = 80

		Righe.Columns(NumColScadenzaLotto).Visible = False
		Righe.Columns(NumColScadenzaLotto).Width = 80
		Righe.Columns(NumColAltriDati).Visible = InviaFatturaElettronica.Visible
		Righe.Columns(NumColAltriDati).Width = 70

		' Called last so the combo is placed using the final column widths.
		PosizionaComboTipoPrezzi()
	End Sub

End Class
