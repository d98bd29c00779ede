' Part of the F_Banco form, these methods load a document's settings from MySQL into the form,
' build the RigheScontrino grid, and manage the page tabs and the price list in use.
' CaricaParametriDocumento reads one row of TabellaParametriDocumenti over the shared
' ConnessioneDB and sets the warehouse and counterpart check boxes from it. It also sets the
' debit/credit boxes from FunzioniGenerali.DocumentoCreaDebitoCredito. DimensionaGrigliaScontrino
' rebuilds the grid's thirteen columns from scratch, and later code must address those columns by
' position. The sixteen rename handlers reuse F_Password as a text prompt and store each tab name
' under its own "F_Banco_PaginaN" key. CaricaSalvaListinoInUso, TrovaListinoSelezionato and
' TrovaListinoAnagrafica share the price list labels "Acquisto" and "Vendita 1" to "Vendita 5",
' which are stored under "F_Banco_Listino".
Imports MySql.Data.MySqlClient
Partial Public Class F_Banco
    Inherits Form

    ''' <summary>
    ''' Fills the document option check boxes from the first row whose CodiceDocumentoAssociato
    ''' matches the given code, then derives the two debit/credit boxes. If no row matches, the
    ''' option boxes keep whatever state they had before, but the debit/credit boxes are always
    ''' reset.
    ''' </summary>
    Sub CaricaParametriDocumento(ByVal CodiceDocumentoTMP As String)
        Dim Comando As MySqlCommand = New MySqlCommand
        Dim SQLString As String = "Select * FROM TabellaParametriDocumenti where CodiceDocumentoAssociato = @CodiceDocumentoAssociato "
        Comando.CommandText = SQLString
        Comando.Parameters.AddWithValue("@CodiceDocumentoAssociato", CodiceDocumentoTMP)
        ' ConnessioneDB is shared and must already be open; the command does not open or close it.
        Comando.Connection = ConnessioneDB
        Dim Lettore As MySqlDataReader = Comando.ExecuteReader()
        If Lettore.HasRows = True Then
            Lettore.Read()
            ' Each column is cast with CInt before Converti10, so a NULL in any of these flag
            ' columns makes CInt throw and stops the load partway.
            Scarica.Checked = FunzioniGenerali.Converti10(CInt(Lettore("ScaricaMagazzino")))
            Carica.Checked = FunzioniGenerali.Converti10(CInt(Lettore("CaricaMagazzino")))
            Impegna.Checked = FunzioniGenerali.Converti10(CInt(Lettore("ImpegnaMagazzino")))
            OrdinaPerCliente.Checked = FunzioniGenerali.Converti10(CInt(Lettore("OrdinaDaClienteMagazzino")))
            OrdinaAFornitore.Checked = FunzioniGenerali.Converti10(CInt(Lettore("OrdinaAFornitoreMagazzino")))
            Evaso.Checked = FunzioniGenerali.Converti10(CInt(Lettore("Evaso")))
            Agenti.Checked = FunzioniGenerali.Converti10(CInt(Lettore("Agente")))
            DaTerzi.Checked = FunzioniGenerali.Converti10(CInt(Lettore("DocumentoDaTerzi")))
            DocumentoACliente.Checked = FunzioniGenerali.Converti10(CInt(Lettore("DocumentoACliente")))
            DocumentoAFornitore.Checked = FunzioniGenerali.Converti10(CInt(Lettore("DocumentoAFornitore")))
            Seriali.Checked = FunzioniGenerali.Converti10(CInt(Lettore("Seriali")))
            Lotti.Checked = FunzioniGenerali.Converti10(CInt(Lettore("Lotti")))
        End If
        ' A MySqlConnection can hold only one open reader, so the reader is closed before anything
        ' else uses ConnessioneDB.
        Lettore.Close()

        ' The text box keeps the raw value and the Select Case maps it onto the two boxes. For
        ' example, "DebitoCredito" ticks both boxes, "Credito" ticks only CreaCredito, and any
        ' other value, including "", clears both.
        CreaCreditoDebito.Text = FunzioniGenerali.DocumentoCreaDebitoCredito(CodiceDocumentoTMP)

        Select Case CreaCreditoDebito.Text
            Case "Debito"
                CreaDebito.Checked = True
                CreaCredito.Checked = False
            Case "Credito"
                CreaDebito.Checked = False
                CreaCredito.Checked = True
            Case "DebitoCredito"
                CreaDebito.Checked = True
                CreaCredito.Checked = True
            Case Else
                CreaDebito.Checked = False
                CreaCredito.Checked = False
        End Select
    End Sub


    ''' <summary>
    ''' Tears down and rebuilds the grid's columns. The visible columns are Descrizione, Q.tà, Prz,
    ''' Totale and the delete image; every other column is created hidden at a fixed index.
    ''' </summary>
    Public Sub DimensionaGrigliaScontrino()
        RigheScontrino.Visible = False
        ' The binding is removed first because RowCount cannot be set while a DataSource is
        ' attached.
        RigheScontrino.DataSource = Nothing
        RigheScontrino.RowCount = 1
        RigheScontrino.CurrentCell = Nothing
        ' Setting ColumnCount to 0 removes every existing column, together with its rows, so the
        ' inserts below always start from an empty grid.
        RigheScontrino.ColumnCount = 0
        RigheScontrino.Refresh()

        Dim Columnb As New DataGridViewTextBoxColumn
        Columnb.HeaderText = "Codice"
        Columnb.Width = 60


        Dim Columnc As New DataGridViewTextBoxColumn
        Columnc.HeaderText = "Descrizione"
        Columnc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim Columni As New DataGridViewTextBoxColumn
        With Columni
            .HeaderText = "Q.tà"
            .Width = 40
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim Columng As New DataGridViewTextBoxColumn
        With Columng
            .HeaderText = "Prz"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' g_FormatoValuta only affects cells whose values are numeric; string values are shown
            ' as stored.
            .DefaultCellStyle.Format = g_FormatoValuta
            .Width = 70
        End With

        Dim Columnf As New DataGridViewTextBoxColumn
        With Columnf
            .HeaderText = "Totale"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = g_FormatoValuta
            .Width = 70
        End With

        Dim Columnd As New DataGridViewTextBoxColumn
        With Columnd
            .HeaderText = "Iva"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 70
        End With

        Dim ColumnL As New DataGridViewTextBoxColumn
        With ColumnL
            .HeaderText = "UM"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 70
        End With

        Dim ColumnCodiceIva As New DataGridViewTextBoxColumn
        With ColumnCodiceIva
            .HeaderText = "ColumnValoreCodiceIva"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 70
        End With

        ' The delete image column, like every other column here, gets no usable Name, so callers
        ' can only reach it by its index, 5.
        Dim PulsanteEliminaRiga As New DataGridViewImageColumn
        With PulsanteEliminaRiga
            .Image = PulsantePerImmagine.Image
            .DataPropertyName = ""
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 30
        End With
        Dim ColumnTipo As New DataGridViewTextBoxColumn
        With ColumnTipo
            .HeaderText = "Tipo"
            .Width = 100
        End With
        Dim ColumnSeriale As New DataGridViewTextBoxColumn
        With ColumnSeriale
            .HeaderText = "Seriale"
            .Width = 100
        End With
        Dim ColumnLotto As New DataGridViewTextBoxColumn
        With ColumnLotto
            .HeaderText = "NumeroLotto"
            .Width = 60
        End With
        Dim ColumnScadenzaLotto As New DataGridViewTextBoxColumn
        With ColumnScadenzaLotto
            .HeaderText = "ScadenzaLotto"
            .Width = 60
        End With

        ' The last three inserts all use index 10, so each one pushes the previous one right. The
        ' final order is 10 ScadenzaLotto, 11 NumeroLotto, 12 Seriale. Changing any insert
        ' position shifts these indexes and the Visible lines below.
        RigheScontrino.Columns.Insert(0, Columnb)
        RigheScontrino.Columns.Insert(1, Columnc)
        RigheScontrino.Columns.Insert(2, Columni)
        RigheScontrino.Columns.Insert(3, Columng)
        RigheScontrino.Columns.Insert(4, Columnf)
        RigheScontrino.Columns.Insert(5, PulsanteEliminaRiga)
        RigheScontrino.Columns.Insert(6, Columnd)
        RigheScontrino.Columns.Insert(7, ColumnL)
        RigheScontrino.Columns.Insert(8, ColumnCodiceIva)
        RigheScontrino.Columns.Insert(9, ColumnTipo)
        RigheScontrino.Columns.Insert(10, ColumnSeriale)
        RigheScontrino.Columns.Insert(10, ColumnLotto)
        RigheScontrino.Columns.Insert(10, ColumnScadenzaLotto)
        ' Indexes 0 and 6 to 12 are hidden. Together with the visible 1 to 5 this covers all
        ' thirteen columns.
        RigheScontrino.Columns(0).Visible = False 'principale
        RigheScontrino.Columns(6).Visible = False
        RigheScontrino.Columns(7).Visible = False
        RigheScontrino.Columns(8).Visible = False 'principale
        RigheScontrino.Columns(9).Visible = False
        RigheScontrino.Columns(10).Visible = False
        RigheScontrino.Columns(11).Visible = False
        RigheScontrino.Columns(12).Visible = False

        ' The upper bound 12 matches the thirteen inserted columns and must grow if a column is
        ' added, or the new column stays sortable.
        For I As Integer = 0 To 12
            RigheScontrino.Columns.Item(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The grid is hidden during the rebuild and shown only once all columns exist;
        ' ClearSelection leaves no cell highlighted afterwards.
        RigheScontrino.Visible = True
        RigheScontrino.ClearSelection()
    End Sub


    ''' <summary>
    ''' CaricaPulsanti runs before the state is checked, so it runs for both states. The label and
    ''' the Blocca/Sblocca call then follow the Checked value the box has at mouse-up, and
    ''' ControllaEsistenzaArticoliPagina runs last in either case.
    ''' </summary>
    Private Sub AbilitaConfigurazionePulsante_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaConfigurazionePulsante.MouseUp
        CaricaPulsanti()
        If AbilitaConfigurazionePulsante.Checked = True Then
            BloccaSbloccaPerConfigurazionePulsanti("Blocca")
            AbilitaConfigurazionePulsante.Text = "Disabilita config. pulsanti"
        Else
            BloccaSbloccaPerConfigurazionePulsanti("Sblocca")
            AbilitaConfigurazionePulsante.Text = "      Configura Pulsanti"
        End If
        ControllaEsistenzaArticoliPagina()
    End Sub

    ''' <summary>
    ''' Reuses F_Password as a plain text prompt, with masking turned off and the current tab name
    ''' proposed. The answer comes back through the global g_PasswordValore, not through the dialog
    ''' result. A blank answer leaves both the tab and the stored name unchanged.
    ''' </summary>
    Private Sub RinominaPagina1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina1.Click
        F_Password.Titolo.Text = "Nome Pagina 1:"
        F_Password.ValoreProposto.Text = Pagina1.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            ' The setting key, the dialog title and the tab control must carry the same number;
            ' the same holds for each of the handlers below.
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina1", g_PasswordValore)
            Pagina1.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina2.Click
        F_Password.Titolo.Text = "Nome Pagina 2:"
        F_Password.ValoreProposto.Text = Pagina2.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina2", g_PasswordValore)
            Pagina2.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina3.Click
        F_Password.Titolo.Text = "Nome Pagina 3:"
        F_Password.ValoreProposto.Text = Pagina3.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina3", g_PasswordValore)
            Pagina3.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina4.Click
        F_Password.Titolo.Text = "Nome Pagina 4:"
        F_Password.ValoreProposto.Text = Pagina4.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina4", g_PasswordValore)
            Pagina4.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina5.Click
        F_Password.Titolo.Text = "Nome Pagina 5:"
        F_Password.ValoreProposto.Text = Pagina5.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina5", g_PasswordValore)
            Pagina5.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina6.Click
        F_Password.Titolo.Text = "Nome Pagina 6:"
        F_Password.ValoreProposto.Text = Pagina6.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina6", g_PasswordValore)
            Pagina6.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina7.Click
        F_Password.Titolo.Text = "Nome Pagina 7:"
        F_Password.ValoreProposto.Text = Pagina7.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina7", g_PasswordValore)
            Pagina7.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina8.Click
        F_Password.Titolo.Text = "Nome Pagina 8:"
        F_Password.ValoreProposto.Text = Pagina8.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina8", g_PasswordValore)
            Pagina8.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina9.Click
        F_Password.Titolo.Text = "Nome Pagina 9:"
        F_Password.ValoreProposto.Text = Pagina9.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina9", g_PasswordValore)
            Pagina9.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina10.Click
        F_Password.Titolo.Text = "Nome Pagina 10:"
        F_Password.ValoreProposto.Text = Pagina10.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina10", g_PasswordValore)
            Pagina10.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina11.Click
        F_Password.Titolo.Text = "Nome Pagina 11:"
        F_Password.ValoreProposto.Text = Pagina11.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina11", g_PasswordValore)
            Pagina11.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina12.Click
        F_Password.Titolo.Text = "Nome Pagina 12:"
        F_Password.ValoreProposto.Text = Pagina12.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina12", g_PasswordValore)
            Pagina12.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina13.Click
        F_Password.Titolo.Text = "Nome Pagina 13:"
        F_Password.ValoreProposto.Text = Pagina13.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina13", g_PasswordValore)
            Pagina13.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina14.Click
        F_Password.Titolo.Text = "Nome Pagina 14:"
        F_Password.ValoreProposto.Text = Pagina14.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina14", g_PasswordValore)
            Pagina14.Text = g_PasswordValore
        End If
    End Sub

    Private Sub RinominaPagina15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina15.Click
        F_Password.Titolo.Text = "Nome Pagina 15:"
        F_Password.ValoreProposto.Text = Pagina15.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina15", g_PasswordValore)
            Pagina15.Text = g_PasswordValore
        End If
    End Sub

    ''' <summary>
    ''' The sixteenth handler, identical to the others except for its number. Adding a tab means
    ''' adding another handler with its own "F_Banco_PaginaN" key.
    ''' </summary>
    Private Sub RinominaPagina16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RinominaPagina16.Click
        F_Password.Titolo.Text = "Nome Pagina 16:"
        F_Password.ValoreProposto.Text = Pagina16.Text
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            FunzioniGenerali.ScriviVarString("F_Banco_Pagina16", g_PasswordValore)
            Pagina16.Text = g_PasswordValore
        End If
    End Sub
    ''' <summary>
    ''' "Carica" picks and shows the price list; any other argument saves the current choice. On
    ''' load without a customer code, the saved choice is used, and an empty value falls back to
    ''' Vendita 1. With a customer, the customer's own list wins, then the saved one, then Vendita
    ''' 1. For example, a customer with "Vendita 3" and a saved "Acquisto" gets Vendita 3.
    ''' </summary>
    Sub CaricaSalvaListinoInUso(ByVal CosaFare As String)
        If CosaFare = "Carica" Then
            ' Looked up even when CodiceCliente is empty, in which case the result is ignored.
            Dim ListinoInAnagrafica As String = TrovaListinoAnagrafica()
            Dim ListinoSalvato As String = FunzioniGenerali.LeggiVarString("F_Banco_Listino")
            ' A saved value that matches none of the six labels and is not empty selects nothing,
            ' so the previous selection stays.
            If CodiceCliente.Text = "" Then
                If ListinoSalvato = "Acquisto" Then ListinoAcquisto.Checked = True
                If ListinoSalvato = "Vendita 1" Then ListinoVendita1.Checked = True
                If ListinoSalvato = "Vendita 2" Then ListinoVendita2.Checked = True
                If ListinoSalvato = "Vendita 3" Then ListinoVendita3.Checked = True
                If ListinoSalvato = "Vendita 4" Then ListinoVendita4.Checked = True
                If ListinoSalvato = "Vendita 5" Then ListinoVendita5.Checked = True
                If ListinoSalvato = "" Then ListinoVendita1.Checked = True
            Else
                ' A non-empty customer value outside the six labels also selects nothing, and in
                ' that case the saved value is not consulted.
                If ListinoInAnagrafica = "Acquisto" Then ListinoAcquisto.Checked = True
                If ListinoInAnagrafica = "Vendita 1" Then ListinoVendita1.Checked = True
                If ListinoInAnagrafica = "Vendita 2" Then ListinoVendita2.Checked = True
                If ListinoInAnagrafica = "Vendita 3" Then ListinoVendita3.Checked = True
                If ListinoInAnagrafica = "Vendita 4" Then ListinoVendita4.Checked = True
                If ListinoInAnagrafica = "Vendita 5" Then ListinoVendita5.Checked = True
                If ListinoInAnagrafica = "" Then
                    If ListinoSalvato = "" Then
                        ListinoVendita1.Checked = True
                    Else
                        If ListinoSalvato = "Acquisto" Then ListinoAcquisto.Checked = True
                        If ListinoSalvato = "Vendita 1" Then ListinoVendita1.Checked = True
                        If ListinoSalvato = "Vendita 2" Then ListinoVendita2.Checked = True
                        If ListinoSalvato = "Vendita 3" Then ListinoVendita3.Checked = True
                        If ListinoSalvato = "Vendita 4" Then ListinoVendita4.Checked = True
                        If ListinoSalvato = "Vendita 5" Then ListinoVendita5.Checked = True
                    End If
                End If
            End If
            ' The label follows the options as they are after the choice above. If more than one
            ' option reads as checked, the later test wins.
            If ListinoAcquisto.Checked = True Then ListinoInUso.Text = "Listino in uso: Acquisto"
            If ListinoVendita1.Checked = True Then ListinoInUso.Text = "Listino in uso: Vendita 1"
            If ListinoVendita2.Checked = True Then ListinoInUso.Text = "Listino in uso: Vendita 2"
            If ListinoVendita3.Checked = True Then ListinoInUso.Text = "Listino in uso: Vendita 3"
            If ListinoVendita4.Checked = True Then ListinoInUso.Text = "Listino in uso: Vendita 4"
            If ListinoVendita5.Checked = True Then ListinoInUso.Text = "Listino in uso: Vendita 5"
        Else
            ' Writes one value per checked option, so the last checked one is what persists. With
            ' none checked, nothing is written and the previous saved value stays.
            If ListinoAcquisto.Checked = True Then FunzioniGenerali.ScriviVarString("F_Banco_Listino", "Acquisto")
            If ListinoVendita1.Checked = True Then FunzioniGenerali.ScriviVarString("F_Banco_Listino", "Vendita 1")
            If ListinoVendita2.Checked = True Then FunzioniGenerali.ScriviVarString("F_Banco_Listino", "Vendita 2")
            If ListinoVendita3.Checked = True Then FunzioniGenerali.ScriviVarString("F_Banco_Listino", "Vendita 3")
            If ListinoVendita4.Checked = True Then FunzioniGenerali.ScriviVarString("F_Banco_Listino", "Vendita 4")
            If ListinoVendita5.Checked = True Then FunzioniGenerali.ScriviVarString("F_Banco_Listino", "Vendita 5")
        End If
    End Sub
    ''' <summary>
    ''' Returns the label of the checked option, or "" when none is checked, using the same strings
    ''' that are stored under F_Banco_Listino. Later tests override earlier ones, so Vendita 5 takes
    ''' precedence.
    ''' </summary>
    Function TrovaListinoSelezionato() As String
        Dim ListinoSelezionato As String = ""
        If ListinoAcquisto.Checked = True Then ListinoSelezionato = "Acquisto"
        If ListinoVendita1.Checked = True Then ListinoSelezionato = "Vendita 1"
        If ListinoVendita2.Checked = True Then ListinoSelezionato = "Vendita 2"
        If ListinoVendita3.Checked = True Then ListinoSelezionato = "Vendita 3"
        If ListinoVendita4.Checked = True Then ListinoSelezionato = "Vendita 4"
        If ListinoVendita5.Checked = True Then ListinoSelezionato = "Vendita 5"
        Return ListinoSelezionato
    End Function

    ''' <summary>
    ''' Looks up the customer's price list in the in-memory TabellaAnagrafiche table of
    ''' DataSetGenericoDiAppoggio, not in the database, so that table must already be loaded. It
    ''' returns "" when no row has the customer code.
    ''' </summary>
    Function TrovaListinoAnagrafica() As String
        Dim QuestoListino As String = ""
        Dim MieRighe As DataRow()
        ' The code is placed between single quotes inside a DataTable filter expression after
        ' passing through ConvertiInStringa. The filter text therefore depends on what that
        ' function returns for the typed code.
        MieRighe = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & FunzioniGenerali.ConvertiInStringa(CodiceCliente.Text) & "'")
        If MieRighe.Count > 0 Then
            Dim row As DataRow
            For Each row In MieRighe
                ' Only the first matching row is read. A NULL Listino becomes "" through ToString,
                ' which sends CaricaSalvaListinoInUso to the saved value.
                QuestoListino = row("Listino").ToString
                Exit For
            Next
        Else
            QuestoListino = ""
        End If
        Return QuestoListino
    End Function
End Class
