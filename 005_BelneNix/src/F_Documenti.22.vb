' Part of the document form: it rebuilds a document's stock-movement rows in
' TabellaMovimentiArticoli from the lines in the Righe grid, and it tracks edits made to that
' grid. AggiornaTabellaMovimentiArticoli first reads the creation date already stored for the
' document and deletes all of its movements. It then builds one INSERT per qualifying grid row,
' sends the whole batch on the shared ConnessioneDB, and realigns stock for every warehouse if
' articles were queued for realignment. The SQL text is built in the shared g_Comando, and the
' values come from the form's header controls and grid cells.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports FuzzyAssociates
Imports System.Data.OleDb
Imports System.Drawing.Printing

Imports System.Net.Mail   '-> per la classe MailMessage e SmtpMail

Imports ActiveReports.Export.Html.Section
Imports ActiveReports.Export.Pdf.Section
Imports FuzzyAssociates.Fuzzy
Imports System.Drawing.Drawing2D
Imports System.Web
Imports System.Web.Services
Imports ZXing
Imports ZXing.QrCode
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.Linq
Imports System.Security.Cryptography
Imports System.Math
Imports ActiveReports
Imports ActiveReports.Document
Imports ActiveReports.Export.Pdf
Imports ActiveReports.Export
Imports ActiveReports_6_0_Document_FE
Imports ActiveReports_6_0_SistemaEsposizione
Imports ActiveReports.Export.Text

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call replaces the document's movements. Every earlier row for this IndiceDocumento and
    ''' CodiceDocumento pair is removed before the current grid lines are inserted, so calling it
    ''' twice leaves one set of rows, not two.
    ''' </summary>
    Public Sub AggiornaTabellaMovimentiArticoli()
        ' Funzione per inserire correttamente i dati relativi ai movimenti degli articoli nella tabella
        ' dei movimenti articoli, con una sola passata 

        Dim CodiceArticoloCurrent As String

        Dim DescrizioneArticolo As String

        Dim UnitaMisura As String

        Dim Quantita As Double

        Dim PrezzoUnitario As Double

        Dim ImportoTotale As Double


        Dim Sconto As Double

        Dim CodiceIva As String               ' codice dell'iva calcolato dopo 

        Dim ValoreIva As Double               ' aliquota Iva

        Dim ImportoIva As Double             ' Importo Iva dovuto su questo articolo

        Dim PrezzoTotale As Double

        Dim ImponibileConSconto As Double

        Dim DataCreazione As String = ""

        Dim r As Integer

        Dim i As Integer

        Dim cmd As New MySqlCommand

        Dim Co As String


        Dim dataReader As MySqlDataReader

        Dim CodiceAnagraficaPredefinito As String

        ' When the document uses this default anagrafica code and has no company name, the
        ' inserted rows get an empty CodiceAnagrafica instead of the code.
        CodiceAnagraficaPredefinito = CalcolaCodiceAnagrafica()

        Dim Evaso As Double
        Dim TotEvaso As Double

        '' PRIMA DI IMMETTERE ARTICOLO NELLA TABELLA CANCELLIAMO L'EVENTUALE PRECEDENTE 

        '' RECUPERO DataCreazione originale se era già stato salvato
        '' 25-05-2018

        Dim SqlOriginale As String = ""

        Dim CosaSalvare As String = ""

        Dim SqlInsert As String = ""

        ' Val turns non-numeric text into 0 and reads only the leading digits, so Val("12abc")
        ' gives 12. The document key is therefore the numeric part of Indice together with
        ' CodiceDocumento.
        g_Comando = "SELECT DataCreazione from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Me.Indice.Text) & " and CodiceDocumento = '" & ConvertiInStringa(Me.CodiceDocumento.Text) & "'"

        cmd.CommandText = g_Comando

        cmd.Connection = ConnessioneDB

        dataReader = cmd.ExecuteReader()

        ' Only the first matching row is read. All movements of one document were written with the
        ' same DataCreazione, so any row gives the original date, which is kept through re-saves.
        If dataReader.HasRows Then

            dataReader.Read()

            DataCreazione = dataReader("DataCreazione")

        End If

        dataReader.Close()

        '' <25-05-2018>
        ' QUI PER OGNI DOCUMENTO, CANCELLIAMO TUTTI I MOVIMENTI PRECEDENTI

        ' IN QUESTO MODO EVITIAMO QUALSIASI PROBLEMA SULLE DURATE DELLA MODIFICA DEL DOCUMENTO
        ' PER RIGA, DEI SUOI MOVIMENTI RELATIVI SULLA TABELLA MOVIMENTI ARTICOLI

        SqlOriginale = "DELETE from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Me.Indice.Text) & " and CodiceDocumento = '" & ConvertiInStringa(Me.CodiceDocumento.Text) & "';"

        CosaSalvare = SqlOriginale

        cmd.CommandText = CosaSalvare

        cmd.Connection = ConnessioneDB

        cmd.ExecuteNonQuery()

        cmd.Dispose()


        '' </25-05-2018>

        ' 16-10-2012
        For r = 0 To Righe.RowCount - 2
            ' The loop above runs to RowCount - 2, so the last grid row is never written. Cells 0,
            ' 1 and 2 hold the article code, description and unit of measure.
            CodiceArticoloCurrent = ConvertiInStringa(Me.Righe.Rows(r).Cells(0).Value)


            ' 22-01-2014 controllo movimento articolo
            If Me.Righe.Rows(r).Cells(NumColArticolo).Value = 1 Then

                ' 27-06-2016 inserito qua anche il controllo che siano articoli "fantasma" 
                ' cioe che non ammettono scarichi e pertanto scrivono anche valori negativi
                If ArticoloCheNonMovimentaMagazzino(CodiceArticoloCurrent) = False And ImportoTotale >= 0 Then

                    ' The row is written only if its NumColArticolo cell is 1, the article moves
                    ' stock, and ImportoTotale >= 0. ImportoTotale is set later in the iteration,
                    ' so the test sees the value from the last written row, or 0 on the first.
                    Quantita = ConvertiInNumeroPerDB(Me.Righe.Rows(r).Cells(3).Value)

                    CodiceIva = ConvertiInStringa(Me.Righe.Rows(r).Cells(9).Value)


                    ValoreIva = TrovaValoreCodiceIva(CodiceIva)


                    PrezzoUnitario = ConvertiInNumeroPerDB(Me.Righe.Rows(r).Cells(7).Value)

                    Sconto = ConvertiInNumeroPerDB(Me.Righe.Rows(r).Cells(8).Value)

                    ' Cell 3 is the quantity, 7 the unit price, 8 the discount and 9 the VAT code.
                    ' The VAT rate is looked up from the code, and the discounted taxable amount
                    ' comes from NumColImponibile.
                    ImponibileConSconto = ConvertiInNumeroPerDB(Me.Righe.Rows(r).Cells(NumColImponibile).Value)

                    ' Without IvaInclusa, the cell 4 amount is used as is. With it, the amount is
                    ' passed through SottraiIva together with the row's VAT rate.
                    If IvaInclusa.Checked = False Then

                        ImportoTotale = ConvertiInNumeroPerDB(Me.Righe.Rows(r).Cells(4).Value)

                    Else

                        ImportoTotale = SottraiIva(ConvertiInNumeroPerDB(Me.Righe.Rows(r).Cells(4).Value), ValoreIva)

                    End If


                    g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TotaleEvasi, TipoMovimento, DescrizioneDocumento) "
                    g_Comando = g_Comando & "VALUES ("
                    g_Comando = g_Comando & "" & Val(Me.Indice.Text) & ", "

                    ' The original creation date is reused when it is a valid date. Otherwise, for
                    ' example on a first save, today is used. DataModifica is always today.
                    If IsDateCris(DataCreazione) Then
                        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataCreazione)) & "', "
                    Else
                        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                    End If

                    g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "

                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.CodiceDocumento.Text) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.TipoDocumento.Text) & "', "
                    g_Comando = g_Comando & "" & Val(Me.NumeroDocumento.Text) & ", "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.SerieDocumento.Text) & "', "
                    ' DataDocumento must parse as a date. DateValue is also applied to it for the
                    ' reference date and the description.
                    g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Me.DataDocumento.Text)) & "', "
                    g_Comando = g_Comando & "" & Val(Me.IndiceAnagrafica.Text) & ", "

                    If Me.CodiceAnagrafica.Text = CodiceAnagraficaPredefinito And Me.RagioneSociale.Text = "" Then
                        g_Comando = g_Comando & "'', "
                    Else
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Me.CodiceAnagrafica.Text) & "', "
                    End If


                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.RagioneSociale.Text) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Indirizzo.Text) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Cap.Text) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Comune.Text) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Provincia.Text) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.PartitaIva.Text) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.CodiceFiscale.Text) & "', "

                    ' Qui inseriamo i dati relativi all'articolo corrente

                    g_Comando = g_Comando & "'" & CodiceArticoloCurrent & "',"

                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Righe.Rows(r).Cells(1).Value) & "',"

                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Righe.Rows(r).Cells(2).Value) & "',"
                    ' Str always writes a '.' decimal separator whatever the locale, with a
                    ' leading space for positives. For example, 2.5 becomes " 2.5", which MySQL
                    ' accepts inside the VALUES list.
                    g_Comando = g_Comando & "" & Str(Quantita) & ","
                    ' PrezzoUnitario is stored as CalcolaSconto of the row amount, list price and
                    ' discount. PrezzoTotale, written next, is the discounted taxable amount from
                    ' the grid.
                    g_Comando = g_Comando & "" & Str(CalcolaSconto(ImportoTotale, PrezzoUnitario, Sconto)) & ","

                    g_Comando = g_Comando & "" & Str(ImponibileConSconto) & ","
                    g_Comando = g_Comando & "'" & CodiceIva & "',"

                    g_Comando = g_Comando & "" & Str(ValoreIva) & ","

                    ' Each of the five flags Scarica, Carica, Impegna, OrdinaPerCliente and
                    ' OrdinaAFornitore writes the same row quantity into its column when checked,
                    ' and NULL otherwise. Stock totals can then sum each column separately.
                    If Scarica.Checked Then
                        g_Comando = g_Comando & "" + Str(Quantita) + ","
                    Else
                        g_Comando = g_Comando & "null,"
                    End If

                    If Carica.Checked Then
                        g_Comando = g_Comando & "" + Str(Quantita) + ","
                    Else
                        g_Comando = g_Comando & "null,"
                    End If


                    If Impegna.Checked Then
                        g_Comando = g_Comando & "" + Str(Quantita) + ","
                    Else
                        g_Comando = g_Comando & "null,"
                    End If

                    If OrdinaPerCliente.Checked Then
                        g_Comando = g_Comando & "" + Str(Quantita) + ","
                    Else
                        g_Comando = g_Comando & "null,"
                    End If

                    If OrdinaAFornitore.Checked Then
                        g_Comando = g_Comando & "" + Str(Quantita) + ","
                    Else
                        g_Comando = g_Comando & "null,"
                    End If


                    ' Documents marked DaTerzi date their movements with DataRiferimento, and all
                    ' others use the document date.
                    If DaTerzi.Checked Then
                        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Me.DataRiferimento.Text)) & "', "
                    Else
                        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Me.DataDocumento.Text)) & "', "
                    End If

                    ' Only the first two characters of the displayed warehouse value are stored as
                    ' CodiceMagazzino. The lot expiry is stored only if the cell holds a valid
                    ' date, and NULL otherwise.
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Mid(Me.Righe.Rows(r).Cells(NumColCodiceMagazzino).FormattedValue, 1, 2)) & "',"
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Righe.Rows(r).Cells(NumColNumeroLotto).FormattedValue) & "',"

                    If IsDateCris(Me.Righe.Rows(r).Cells(NumColScadenzaLotto).FormattedValue) Then
                        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(ConvertiInStringa(Me.Righe.Rows(r).Cells(NumColScadenzaLotto).FormattedValue))) & "', "
                    Else
                        g_Comando = g_Comando & "Null, "
                    End If

                    ' IMPORTANTE COME FUNZIONA E ALIMENTA LA GIACENZA

                    If ConvertiInNumeroPerDB(Me.Righe.Rows(r).Cells(NumColEvaso).FormattedValue) > 0 Then

                        ' A positive fulfilled quantity goes into TotaleEvasi. Zero or a negative
                        ' value is stored as NULL.
                        g_Comando = g_Comando & "" + Str(ConvertiInNumeroPerDB(Me.Righe.Rows(r).Cells(NumColEvaso).FormattedValue)) + ", "

                    Else
                        g_Comando = g_Comando & "Null, "
                    End If

                    ' <9-01-2016>
                    g_Comando = g_Comando & "'Documento', "
                    ' </9-01-2016>

                    g_Comando = g_Comando & "'" + ConvertiInStringa(Me.CodiceDocumento.Text) + " - " + ConvertiInStringa(Me.TipoDocumento.Text) + " n° " + CStr(Val(Me.NumeroDocumento.Text)) + ConvertiInStringa(Me.SerieDocumento.Text) + " del " + DateValue(Me.DataDocumento.Text) + "' "


                    ' The description reads like "CODE - Tipo n° 12A del <date>", with series text
                    ' placed right after the number. Each finished INSERT is appended to the batch
                    ' with a ';' separator.
                    g_Comando = g_Comando & ")"


                    'A questo punto g_Comando andra' accodato con SqlOriginale

                    CosaSalvare = CosaSalvare & g_Comando & ";"

                End If

            End If


        Next

        ' CosaSalvare still starts with the DELETE, so it is never empty here. The batch runs even
        ' when no row qualified, and then it only repeats the delete.
        If CosaSalvare <> "" Then

            cmd.CommandText = CosaSalvare

            cmd.Connection = ConnessioneDB

            cmd.ExecuteNonQuery()

            cmd.Dispose()

        End If


        ' VERIFICA su ELENCO DEI MAGAZZINI
        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then

            ' Realignment follows a fixed order. Queued articles are marked, stock is realigned
            ' for each warehouse code in TabellaMagazzini, and then the marks are cleared.
            ImpostaArticoliDaRiallineare("")

            Dim ConteggioRisultatiCurrentMagazzino As Integer

            For ConteggioRisultatiCurrentMagazzino = 0 To DataSetGenericoDiAppoggio.Tables.Item("TabellaMagazzini").Rows.Count - 1

                RiallineaGiacenzeGruppoArticoli(DataSetGenericoDiAppoggio.Tables.Item("TabellaMagazzini").Rows(ConteggioRisultatiCurrentMagazzino).Item("Codice").ToString())

            Next

            ' This clears the mark only after every warehouse has been processed, so each
            ' warehouse call sees the same set of articles.
            ImpostaArticoliDaRiallineareComeNonDaRiallineare()

        End If


    End Sub
    ''' <summary>
    ''' Any cell change flags the document as modified.
    ''' </summary>
    Private Sub Righe_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Righe.CellValueChanged
        Modificato = True
        ' The displayed value of the changed cell is kept in ValoreCellaRighe only when
        ' MantieniValoreCellaInModifica returns True for this grid and cell.
        If MantieniValoreCellaInModifica(Righe, e) Then
            ValoreCellaRighe = Righe.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue
        End If
    End Sub
End Class
