' Saves the label configuration shown on the form into TabellaVariabiliNEW, keyed by the label
' index. First it checks that a printer and a label name are filled in. A blank index then gets a
' new number from TrovaNuovoProgressivoFE, while an existing index is confirmed with the user and
' its stored rows are deleted. The handler then clears the shared VTabellaVariabiliNEW array,
' fills one row per setting with the index, a setting key and a value, writes it through
' ScriviInTabellaVariabiliNEW and reloads the names with CaricaNomiEtichette. The array, g_Comando
' and ConnessioneDB are shared with the rest of the program, so the delete, clear, fill and write
' steps must keep this order.
Imports MySql.Data.MySqlClient
Partial Public Class F_StampaEtichetteNEWConfigurazione
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs when Salva is clicked. It returns early if the printer or the name is blank or the user
    ''' declines to overwrite, and none of those exits touches the database.
    ''' </summary>
    Private Sub Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salva.Click
        Dim A_P As New MySqlCommand
        ' Both checks use Trim, so text made only of spaces counts as missing. The printer check
        ' runs first, so if both are blank only the printer message appears.
        If Trim(Stampante.Text) = "" Then
            MsgBox("Selezionare una stampante!", MsgBoxStyle.Critical)
            ' Opening the combo list points the user straight at the printers to pick from before
            ' focus returns to it.
            Stampante.DroppedDown = True
            Stampante.Focus()
            Exit Sub
        End If
        If Trim(NomeEtichetta.Text) = "" Then
            MsgBox("Inserire il nome dell'etichetta!", MsgBoxStyle.Critical)
            NomeEtichetta.Focus()
            Exit Sub
        End If
        ' The wait cursor is set only after validation, so the two exits above need not restore
        ' it, but the No branch below must.
        Me.Cursor = Cursors.WaitCursor
        ' An empty index marks a configuration not saved yet, and that path does no confirmation
        ' and no delete. Unlike the checks above, no Trim is applied here.
        If Indice.Text = "" Then
            ' The new number is written back into Indice before the rows are built, so every row
            ' below carries it, and a second click on Salva takes the overwrite branch.
            Indice.Text = TrovaNuovoProgressivoFE()
        Else
            If MsgBox("Attenzione, salvare le modifiche apportate alla configurazione dell'etichetta?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' Removes every stored setting for this index whatever its key, so the rows filled
            ' below take the place of the old ones rather than sitting beside them.
            g_Comando = "DELETE FROM TabellaVariabiliNEW WHERE IndiceTEXT  = @Indice "
            A_P.CommandText = g_Comando
            ' The index is bound as a parameter from the textbox text, so it is compared with
            ' IndiceTEXT as a string.
            A_P.Parameters.AddWithValue("@Indice", Indice.Text)
            A_P.Connection = ConnessioneDB
            ' An exception here leaves the handler before the array is filled or written, with the
            ' wait cursor still shown.
            A_P.ExecuteNonQuery()
            A_P.Dispose()
        End If
        ' Called before any row is filled so the shared array holds only this label's values.
        ' Moving it after the fill would throw them away.
        PulisciVettoreTabellaVariabiliNEW()
        ' Each row keeps the index in column 1 and the setting key in column 2. Text values go in
        ' column 3. Rows run from 1 to 65 without gaps, so a new setting would take row 66.
        VTabellaVariabiliNEW(1, 1) = Indice.Text
        VTabellaVariabiliNEW(1, 2) = "F_StampaEtichetteNEW_NomeEtichetta"
        VTabellaVariabiliNEW(1, 3) = NomeEtichetta.Text
        VTabellaVariabiliNEW(2, 1) = Indice.Text
        VTabellaVariabiliNEW(2, 2) = "F_StampaEtichetteNEW_Stampante"
        VTabellaVariabiliNEW(2, 3) = Stampante.Text
        VTabellaVariabiliNEW(3, 1) = Indice.Text
        VTabellaVariabiliNEW(3, 2) = "F_StampaEtichetteNEW_Riga1"
        VTabellaVariabiliNEW(3, 3) = Riga1.Text
        VTabellaVariabiliNEW(4, 1) = Indice.Text
        VTabellaVariabiliNEW(4, 2) = "F_StampaEtichetteNEW_Riga2"
        VTabellaVariabiliNEW(4, 3) = Riga2.Text
        VTabellaVariabiliNEW(5, 1) = Indice.Text
        VTabellaVariabiliNEW(5, 2) = "F_StampaEtichetteNEW_Riga3"
        VTabellaVariabiliNEW(5, 3) = Riga3.Text
        VTabellaVariabiliNEW(6, 1) = Indice.Text
        VTabellaVariabiliNEW(6, 2) = "F_StampaEtichetteNEW_Riga4"
        VTabellaVariabiliNEW(6, 3) = Riga4.Text
        VTabellaVariabiliNEW(7, 1) = Indice.Text
        VTabellaVariabiliNEW(7, 2) = "F_StampaEtichetteNEW_Riga5"
        VTabellaVariabiliNEW(7, 3) = Riga5.Text
        VTabellaVariabiliNEW(8, 1) = Indice.Text
        ' Sizes, fonts and coordinates below are saved as the raw textbox text with no numeric
        ' check, so whatever the user typed is stored as is.
        VTabellaVariabiliNEW(8, 2) = "F_StampaEtichetteNEW_DimensioneRiga1"
        VTabellaVariabiliNEW(8, 3) = DimensioneRiga1.Text
        VTabellaVariabiliNEW(9, 1) = Indice.Text
        VTabellaVariabiliNEW(9, 2) = "F_StampaEtichetteNEW_DimensioneRiga2"
        VTabellaVariabiliNEW(9, 3) = DimensioneRiga2.Text
        VTabellaVariabiliNEW(10, 1) = Indice.Text
        VTabellaVariabiliNEW(10, 2) = "F_StampaEtichetteNEW_DimensioneRiga3"
        VTabellaVariabiliNEW(10, 3) = DimensioneRiga3.Text
        VTabellaVariabiliNEW(11, 1) = Indice.Text
        VTabellaVariabiliNEW(11, 2) = "F_StampaEtichetteNEW_DimensioneRiga4"
        VTabellaVariabiliNEW(11, 3) = DimensioneRiga4.Text
        VTabellaVariabiliNEW(12, 1) = Indice.Text
        VTabellaVariabiliNEW(12, 2) = "F_StampaEtichetteNEW_DimensioneRiga5"
        VTabellaVariabiliNEW(12, 3) = DimensioneRiga5.Text
        VTabellaVariabiliNEW(13, 1) = Indice.Text
        VTabellaVariabiliNEW(13, 2) = "F_StampaEtichetteNEW_FontRiga1"
        VTabellaVariabiliNEW(13, 3) = FontRiga1.Text
        VTabellaVariabiliNEW(14, 1) = Indice.Text
        VTabellaVariabiliNEW(14, 2) = "F_StampaEtichetteNEW_FontRiga2"
        VTabellaVariabiliNEW(14, 3) = FontRiga2.Text
        VTabellaVariabiliNEW(15, 1) = Indice.Text
        VTabellaVariabiliNEW(15, 2) = "F_StampaEtichetteNEW_FontRiga3"
        VTabellaVariabiliNEW(15, 3) = FontRiga3.Text
        VTabellaVariabiliNEW(16, 1) = Indice.Text
        VTabellaVariabiliNEW(16, 2) = "F_StampaEtichetteNEW_FontRiga4"
        VTabellaVariabiliNEW(16, 3) = FontRiga4.Text
        VTabellaVariabiliNEW(17, 1) = Indice.Text
        VTabellaVariabiliNEW(17, 2) = "F_StampaEtichetteNEW_FontRiga5"
        VTabellaVariabiliNEW(17, 3) = FontRiga5.Text
        VTabellaVariabiliNEW(18, 1) = Indice.Text
        VTabellaVariabiliNEW(18, 2) = "F_StampaEtichetteNEW_XRiga1"
        VTabellaVariabiliNEW(18, 3) = XRiga1.Text
        VTabellaVariabiliNEW(19, 1) = Indice.Text
        VTabellaVariabiliNEW(19, 2) = "F_StampaEtichetteNEW_XRiga2"
        VTabellaVariabiliNEW(19, 3) = XRiga2.Text
        VTabellaVariabiliNEW(20, 1) = Indice.Text
        VTabellaVariabiliNEW(20, 2) = "F_StampaEtichetteNEW_XRiga3"
        VTabellaVariabiliNEW(20, 3) = XRiga3.Text
        VTabellaVariabiliNEW(21, 1) = Indice.Text
        VTabellaVariabiliNEW(21, 2) = "F_StampaEtichetteNEW_XRiga4"
        VTabellaVariabiliNEW(21, 3) = XRiga4.Text
        VTabellaVariabiliNEW(22, 1) = Indice.Text
        VTabellaVariabiliNEW(22, 2) = "F_StampaEtichetteNEW_XRiga5"
        VTabellaVariabiliNEW(22, 3) = XRiga5.Text
        VTabellaVariabiliNEW(23, 1) = Indice.Text
        VTabellaVariabiliNEW(23, 2) = "F_StampaEtichetteNEW_YRiga1"
        VTabellaVariabiliNEW(23, 3) = YRiga1.Text
        VTabellaVariabiliNEW(24, 1) = Indice.Text
        VTabellaVariabiliNEW(24, 2) = "F_StampaEtichetteNEW_YRiga2"
        VTabellaVariabiliNEW(24, 3) = YRiga2.Text
        VTabellaVariabiliNEW(25, 1) = Indice.Text
        VTabellaVariabiliNEW(25, 2) = "F_StampaEtichetteNEW_YRiga3"
        VTabellaVariabiliNEW(25, 3) = YRiga3.Text
        VTabellaVariabiliNEW(26, 1) = Indice.Text
        VTabellaVariabiliNEW(26, 2) = "F_StampaEtichetteNEW_YRiga4"
        VTabellaVariabiliNEW(26, 3) = YRiga4.Text
        VTabellaVariabiliNEW(27, 1) = Indice.Text
        VTabellaVariabiliNEW(27, 2) = "F_StampaEtichetteNEW_YRiga5"
        VTabellaVariabiliNEW(27, 3) = YRiga5.Text
        VTabellaVariabiliNEW(28, 1) = Indice.Text
        ' The barcode content and its width, height and position follow the same column 3 pattern
        ' as the text rows.
        VTabellaVariabiliNEW(28, 2) = "F_StampaEtichetteNEW_CodiceABarre"
        VTabellaVariabiliNEW(28, 3) = CodiceABarre.Text
        VTabellaVariabiliNEW(29, 1) = Indice.Text
        VTabellaVariabiliNEW(29, 2) = "F_StampaEtichetteNEW_LarghezzaBarcode"
        VTabellaVariabiliNEW(29, 3) = LarghezzaBarcode.Text
        VTabellaVariabiliNEW(30, 1) = Indice.Text
        VTabellaVariabiliNEW(30, 2) = "F_StampaEtichetteNEW_AltezzaBarcode"
        VTabellaVariabiliNEW(30, 3) = AltezzaBarcode.Text
        VTabellaVariabiliNEW(31, 1) = Indice.Text
        VTabellaVariabiliNEW(31, 2) = "F_StampaEtichetteNEW_XBarcode"
        VTabellaVariabiliNEW(31, 3) = XBarcode.Text
        VTabellaVariabiliNEW(32, 1) = Indice.Text
        VTabellaVariabiliNEW(32, 2) = "F_StampaEtichetteNEW_YBarcode"
        VTabellaVariabiliNEW(32, 3) = YBarcode.Text

        ' From here flags go in column 4 instead of column 3, as Boolean.GetHashCode, which yields
        ' 1 for a checked box and 0 for an unchecked one.
        VTabellaVariabiliNEW(33, 1) = Indice.Text
        VTabellaVariabiliNEW(33, 2) = "F_StampaEtichetteNEW_GrassettoRiga1"
        VTabellaVariabiliNEW(33, 4) = GrassettoRiga1.Checked.GetHashCode
        VTabellaVariabiliNEW(34, 1) = Indice.Text
        VTabellaVariabiliNEW(34, 2) = "F_StampaEtichetteNEW_GrassettoRiga2"
        VTabellaVariabiliNEW(34, 4) = GrassettoRiga2.Checked.GetHashCode
        VTabellaVariabiliNEW(35, 1) = Indice.Text
        VTabellaVariabiliNEW(35, 2) = "F_StampaEtichetteNEW_GrassettoRiga3"
        VTabellaVariabiliNEW(35, 4) = GrassettoRiga3.Checked.GetHashCode
        VTabellaVariabiliNEW(36, 1) = Indice.Text
        VTabellaVariabiliNEW(36, 2) = "F_StampaEtichetteNEW_GrassettoRiga4"
        VTabellaVariabiliNEW(36, 4) = GrassettoRiga4.Checked.GetHashCode
        VTabellaVariabiliNEW(37, 1) = Indice.Text
        VTabellaVariabiliNEW(37, 2) = "F_StampaEtichetteNEW_GrassettoRiga5"
        VTabellaVariabiliNEW(37, 4) = GrassettoRiga5.Checked.GetHashCode

        VTabellaVariabiliNEW(38, 1) = Indice.Text
        ' Verticale and Orizzontale are stored as two separate flags, as are TipoBarcode and
        ' TipoQRCode below, so the state of each control of a pair reaches the table.
        VTabellaVariabiliNEW(38, 2) = "F_StampaEtichetteNEW_Verticale"
        VTabellaVariabiliNEW(38, 4) = Verticale.Checked.GetHashCode
        VTabellaVariabiliNEW(39, 1) = Indice.Text
        VTabellaVariabiliNEW(39, 2) = "F_StampaEtichetteNEW_Orizzontale"
        VTabellaVariabiliNEW(39, 4) = Orizzontale.Checked.GetHashCode
        VTabellaVariabiliNEW(40, 1) = Indice.Text
        VTabellaVariabiliNEW(40, 2) = "F_StampaEtichetteNEW_Riga1Verticale"
        VTabellaVariabiliNEW(40, 4) = Riga1Verticale.Checked.GetHashCode
        VTabellaVariabiliNEW(41, 1) = Indice.Text
        VTabellaVariabiliNEW(41, 2) = "F_StampaEtichetteNEW_Riga2Verticale"
        VTabellaVariabiliNEW(41, 4) = Riga2Verticale.Checked.GetHashCode
        VTabellaVariabiliNEW(42, 1) = Indice.Text
        VTabellaVariabiliNEW(42, 2) = "F_StampaEtichetteNEW_Riga3Verticale"
        VTabellaVariabiliNEW(42, 4) = Riga3Verticale.Checked.GetHashCode
        VTabellaVariabiliNEW(43, 1) = Indice.Text
        VTabellaVariabiliNEW(43, 2) = "F_StampaEtichetteNEW_Riga4Verticale"
        VTabellaVariabiliNEW(43, 4) = Riga4Verticale.Checked.GetHashCode
        VTabellaVariabiliNEW(44, 1) = Indice.Text
        VTabellaVariabiliNEW(44, 2) = "F_StampaEtichetteNEW_Riga5Verticale"
        VTabellaVariabiliNEW(44, 4) = Riga5Verticale.Checked.GetHashCode

        VTabellaVariabiliNEW(45, 1) = Indice.Text
        VTabellaVariabiliNEW(45, 2) = "F_StampaEtichetteNEW_VisualizzaRiga1"
        VTabellaVariabiliNEW(45, 4) = VisualizzaRiga1.Checked.GetHashCode
        VTabellaVariabiliNEW(46, 1) = Indice.Text
        VTabellaVariabiliNEW(46, 2) = "F_StampaEtichetteNEW_VisualizzaRiga2"
        VTabellaVariabiliNEW(46, 4) = VisualizzaRiga2.Checked.GetHashCode
        VTabellaVariabiliNEW(47, 1) = Indice.Text
        VTabellaVariabiliNEW(47, 2) = "F_StampaEtichetteNEW_VisualizzaRiga3"
        VTabellaVariabiliNEW(47, 4) = VisualizzaRiga3.Checked.GetHashCode
        VTabellaVariabiliNEW(48, 1) = Indice.Text
        VTabellaVariabiliNEW(48, 2) = "F_StampaEtichetteNEW_VisualizzaRiga4"
        VTabellaVariabiliNEW(48, 4) = VisualizzaRiga4.Checked.GetHashCode
        VTabellaVariabiliNEW(49, 1) = Indice.Text
        VTabellaVariabiliNEW(49, 2) = "F_StampaEtichetteNEW_VisualizzaRiga5"
        VTabellaVariabiliNEW(49, 4) = VisualizzaRiga5.Checked.GetHashCode
        VTabellaVariabiliNEW(50, 1) = Indice.Text
        VTabellaVariabiliNEW(50, 2) = "F_StampaEtichetteNEW_VisualizzaCodiceABarre"
        VTabellaVariabiliNEW(50, 4) = VisualizzaCodiceABarre.Checked.GetHashCode
        VTabellaVariabiliNEW(51, 1) = Indice.Text
        VTabellaVariabiliNEW(51, 2) = "F_StampaEtichetteNEW_TipoBarcode"
        VTabellaVariabiliNEW(51, 4) = TipoBarcode.Checked.GetHashCode
        VTabellaVariabiliNEW(52, 1) = Indice.Text
        VTabellaVariabiliNEW(52, 2) = "F_StampaEtichetteNEW_TipoQRCode"
        VTabellaVariabiliNEW(52, 4) = TipoQRCode.Checked.GetHashCode
        VTabellaVariabiliNEW(53, 1) = Indice.Text
        VTabellaVariabiliNEW(53, 2) = "F_StampaEtichetteNEW_SoloBarcode"
        VTabellaVariabiliNEW(53, 4) = SoloBarcode.Checked.GetHashCode
        VTabellaVariabiliNEW(54, 1) = Indice.Text
        ' The paper format moves back to column 3 and stores both the code and the displayed
        ' format text.
        VTabellaVariabiliNEW(54, 2) = "F_StampaEtichetteNEW_CodiceFormatoCarta"
        VTabellaVariabiliNEW(54, 3) = CodiceFormatoCarta.Text
        VTabellaVariabiliNEW(55, 1) = Indice.Text
        VTabellaVariabiliNEW(55, 2) = "F_StampaEtichetteNEW_FormatoCarta"
        VTabellaVariabiliNEW(55, 3) = FormatoCarta.Text
        VTabellaVariabiliNEW(56, 1) = Indice.Text
        VTabellaVariabiliNEW(56, 2) = "F_StampaEtichetteNEW_CorsivoRiga1"
        ' Italic flags for the five lines repeat the column 4 pattern of the bold flags.
        VTabellaVariabiliNEW(56, 4) = CorsivoRiga1.Checked.GetHashCode
        VTabellaVariabiliNEW(57, 1) = Indice.Text
        VTabellaVariabiliNEW(57, 2) = "F_StampaEtichetteNEW_CorsivoRiga2"
        VTabellaVariabiliNEW(57, 4) = CorsivoRiga2.Checked.GetHashCode
        VTabellaVariabiliNEW(58, 1) = Indice.Text
        VTabellaVariabiliNEW(58, 2) = "F_StampaEtichetteNEW_CorsivoRiga3"
        VTabellaVariabiliNEW(58, 4) = CorsivoRiga3.Checked.GetHashCode
        VTabellaVariabiliNEW(59, 1) = Indice.Text
        VTabellaVariabiliNEW(59, 2) = "F_StampaEtichetteNEW_CorsivoRiga4"
        VTabellaVariabiliNEW(59, 4) = CorsivoRiga4.Checked.GetHashCode
        VTabellaVariabiliNEW(60, 1) = Indice.Text
        VTabellaVariabiliNEW(60, 2) = "F_StampaEtichetteNEW_CorsivoRiga5"
        VTabellaVariabiliNEW(60, 4) = CorsivoRiga5.Checked.GetHashCode
        VTabellaVariabiliNEW(61, 1) = Indice.Text
        VTabellaVariabiliNEW(61, 2) = "F_StampaEtichetteNEW_ColoreRiga1"
        ' Colours come from each swatch's BackColor and go in column 3 as the signed 32-bit ARGB
        ' integer. Opaque black, for example, gives -16777216 because the alpha byte 255 sets the
        ' top bit.
        VTabellaVariabiliNEW(61, 3) = ColoreRiga1.BackColor.ToArgb
        VTabellaVariabiliNEW(62, 1) = Indice.Text
        VTabellaVariabiliNEW(62, 2) = "F_StampaEtichetteNEW_ColoreRiga2"
        VTabellaVariabiliNEW(62, 3) = ColoreRiga2.BackColor.ToArgb
        VTabellaVariabiliNEW(63, 1) = Indice.Text
        VTabellaVariabiliNEW(63, 2) = "F_StampaEtichetteNEW_ColoreRiga3"
        VTabellaVariabiliNEW(63, 3) = ColoreRiga3.BackColor.ToArgb
        VTabellaVariabiliNEW(64, 1) = Indice.Text
        VTabellaVariabiliNEW(64, 2) = "F_StampaEtichetteNEW_ColoreRiga4"
        VTabellaVariabiliNEW(64, 3) = ColoreRiga4.BackColor.ToArgb
        VTabellaVariabiliNEW(65, 1) = Indice.Text
        VTabellaVariabiliNEW(65, 2) = "F_StampaEtichetteNEW_ColoreRiga5"
        VTabellaVariabiliNEW(65, 3) = ColoreRiga5.BackColor.ToArgb
        ' DoEvents lets the form process pending messages, such as repaints, before and after the
        ' write while the wait cursor is shown.
        Application.DoEvents()
        ' Runs only after all 65 rows are filled, and for an existing index only after the delete
        ' above.
        ScriviInTabellaVariabiliNEW()
        Application.DoEvents()
        ' Runs after the write, so the label names it reloads include the one just saved or
        ' renamed.
        CaricaNomiEtichette()
        Me.Cursor = Cursors.Default
        ' F_MsgBox opens without blocking, after the cursor is reset, as the last step of a
        ' completed save.
        F_MsgBox.Show()
    End Sub

End Class
