Imports System
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form


    Sub SalvaSelezionePredefinitaTipologieCombo()
        'Metto delle variabili speciali (a tre campi?? indice, prog.factory e quale pezzo) per salvare la selezione combobox tipologia da testo a variabile (TipoColonnaRigaX.Text)
        Dim MyCommm As New MySqlCommand

        Dim Scelta As String

        ' The calling form decides which saved group is replaced. F_SchedaArticolo and F_Magazzino
        ' share the items group, and F_SchedaAnagrafica and F_ElencoAnagrafiche share the contacts
        ' group. Any other caller sets no delete command here.
        If g_ChiChiamaStampaEtichetteNEW = "F_SchedaArticolo" Or g_ChiChiamaStampaEtichetteNEW = "F_Magazzino" Then
            'Per Articoli
            g_Comando = "DELETE FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaArticoli' "
        ElseIf g_ChiChiamaStampaEtichetteNEW = "F_SchedaAnagrafica" Or g_ChiChiamaStampaEtichetteNEW = "F_ElencoAnagrafiche" Then
            'Per Anagrafiche
            g_Comando = "DELETE FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaAnagrafiche' "
        ElseIf g_ChiChiamaStampaEtichetteNEW = "Documento_StampaRigheDocumento" Then
            'Per Documenti Righe Documento
            g_Comando = "DELETE FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaRigheDocumento' "
        ElseIf g_ChiChiamaStampaEtichetteNEW = "Documento_StampaIntestatario" Then
            'Per Documenti Intestatario del Documento
            g_Comando = "DELETE FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaIntestatarioDocumento' "
        ElseIf g_ChiChiamaStampaEtichetteNEW = "Documento_StampaDestinazione" Then
            'Per Documenti Destinazione del Documento
            g_Comando = "DELETE FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaDestinazioneDocumento' "
        End If

        ' The old defaults for this context are deleted before the new rows are written, so the
        ' context does not keep the previous values next to the new ones.
        MyCommm.CommandText = g_Comando
        MyCommm.Connection = ConnessioneDB
        MyCommm.ExecuteNonQuery()
        MyCommm.Dispose()

        Scelta = ""

        ' These keys must match the IndiceTEXT values in the delete above. If they differ, the
        ' delete misses the saved rows and the defaults pile up.
        If g_ChiChiamaStampaEtichetteNEW = "F_SchedaArticolo" Or g_ChiChiamaStampaEtichetteNEW = "F_Magazzino" Then
            'Per Articoli
            Scelta = "F_StampaEtichetteNEW_SelezionePredefinitaArticoli"
        ElseIf g_ChiChiamaStampaEtichetteNEW = "F_SchedaAnagrafica" Or g_ChiChiamaStampaEtichetteNEW = "F_ElencoAnagrafiche" Then
            'Per Anagrafiche
            Scelta = "F_StampaEtichetteNEW_SelezionePredefinitaAnagrafiche"
        ElseIf g_ChiChiamaStampaEtichetteNEW = "Documento_StampaRigheDocumento" Then
            'Per Documenti
            Scelta = "F_StampaEtichetteNEW_SelezionePredefinitaRigheDocumento"
        ElseIf g_ChiChiamaStampaEtichetteNEW = "Documento_StampaIntestatario" Then
            'Per Documenti
            Scelta = "F_StampaEtichetteNEW_SelezionePredefinitaIntestatarioDocumento"
        ElseIf g_ChiChiamaStampaEtichetteNEW = "Documento_StampaDestinazione" Then
            'Per Documenti
            Scelta = "F_StampaEtichetteNEW_SelezionePredefinitaDestinazioneDocumento"
        End If

        PulisciVettoreTabellaVariabiliNEW()

        ' The array starts at index 1. For each of the six rows, column 1 is the context key,
        ' column 2 is the setting name and column 3 is the combo text.
        VTabellaVariabiliNEW(1, 1) = Scelta
        VTabellaVariabiliNEW(1, 2) = "F_StampaEtichetteNEW_TipoColonnaRiga1"
        ' The shown Text is saved, not SelectedIndex, so the stored default is the item caption.
        VTabellaVariabiliNEW(1, 3) = TipoColonnaRiga1.Text

        VTabellaVariabiliNEW(2, 1) = Scelta
        VTabellaVariabiliNEW(2, 2) = "F_StampaEtichetteNEW_TipoColonnaRiga2"
        VTabellaVariabiliNEW(2, 3) = TipoColonnaRiga2.Text

        VTabellaVariabiliNEW(3, 1) = Scelta
        VTabellaVariabiliNEW(3, 2) = "F_StampaEtichetteNEW_TipoColonnaRiga3"
        VTabellaVariabiliNEW(3, 3) = TipoColonnaRiga3.Text

        VTabellaVariabiliNEW(4, 1) = Scelta
        VTabellaVariabiliNEW(4, 2) = "F_StampaEtichetteNEW_TipoColonnaRiga4"
        VTabellaVariabiliNEW(4, 3) = TipoColonnaRiga4.Text

        VTabellaVariabiliNEW(5, 1) = Scelta
        VTabellaVariabiliNEW(5, 2) = "F_StampaEtichetteNEW_TipoColonnaRiga5"
        VTabellaVariabiliNEW(5, 3) = TipoColonnaRiga5.Text

        VTabellaVariabiliNEW(6, 1) = Scelta
        VTabellaVariabiliNEW(6, 2) = "F_StampaEtichetteNEW_TipoColonnaBarcode"
        VTabellaVariabiliNEW(6, 3) = TipoColonnaBarcode.Text

        ScriviInTabellaVariabiliNEW()

    End Sub



    ''' <summary>
    ''' Writes the same free text into label row 1 of every label, replacing what was there. The
    ''' handlers for rows 2 to 5 work the same way on columns 1 to 4.
    ''' </summary>
    Private Sub InserisciTestoLiberoRiga1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciTestoLiberoRiga1.Click

        Dim TestoLibero As String
        Dim i As Integer

        ' The input is trimmed, and Cancel returns an empty string, so blank input or Cancel
        ' leaves the grid unchanged.
        TestoLibero = Trim(InputBox("Testo da inserire:", "Testo Libero"))

        If TestoLibero = "" Then
        Else
            Me.Cursor = Cursors.WaitCursor

            ' The last grid row is skipped, and in a grid that allows adding rows this is the
            ' blank new row. For example, with 5 rows, indices 0 to 3 are filled. With 0 or 1 rows
            ' the loop does not run.
            For i = 0 To GrigliaEtichette.RowCount - 2
                ' The grid column index is the label row number minus one, so label row 1 is
                ' column 0.
                GrigliaEtichette.Rows(i).Cells(0).Value = TestoLibero
            Next

            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub InserisciTestoLiberoRiga2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciTestoLiberoRiga2.Click

        Dim TestoLibero As String
        Dim i As Integer

        TestoLibero = Trim(InputBox("Testo da inserire:", "Testo Libero"))

        If TestoLibero = "" Then
        Else
            Me.Cursor = Cursors.WaitCursor

            For i = 0 To GrigliaEtichette.RowCount - 2
                GrigliaEtichette.Rows(i).Cells(1).Value = TestoLibero
            Next

            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub InserisciTestoLiberoRiga3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciTestoLiberoRiga3.Click

        Dim TestoLibero As String
        Dim i As Integer

        TestoLibero = Trim(InputBox("Testo da inserire:", "Testo Libero"))

        If TestoLibero = "" Then
        Else
            Me.Cursor = Cursors.WaitCursor

            For i = 0 To GrigliaEtichette.RowCount - 2
                GrigliaEtichette.Rows(i).Cells(2).Value = TestoLibero
            Next

            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub InserisciTestoLiberoRiga4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciTestoLiberoRiga4.Click

        Dim TestoLibero As String
        Dim i As Integer

        TestoLibero = Trim(InputBox("Testo da inserire:", "Testo Libero"))

        If TestoLibero = "" Then
        Else
            Me.Cursor = Cursors.WaitCursor

            For i = 0 To GrigliaEtichette.RowCount - 2
                GrigliaEtichette.Rows(i).Cells(3).Value = TestoLibero
            Next

            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub InserisciTestoLiberoRiga5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciTestoLiberoRiga5.Click

        Dim TestoLibero As String
        Dim i As Integer

        TestoLibero = Trim(InputBox("Testo da inserire:", "Testo Libero"))

        If TestoLibero = "" Then
        Else
            Me.Cursor = Cursors.WaitCursor

            For i = 0 To GrigliaEtichette.RowCount - 2
                GrigliaEtichette.Rows(i).Cells(4).Value = TestoLibero
            Next

            Me.Cursor = Cursors.Default
        End If

    End Sub


End Class
