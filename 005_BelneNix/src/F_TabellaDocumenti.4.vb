' Saves the document-type settings edited on this form into TabellaParametriDocumenti, and reacts
' to mouse clicks on the form's option check boxes. SalvaParametriAssociatiDocumento first looks
' up rows for the code in Codice. It then writes either an UPDATE or an INSERT into the shared
' g_Comando string and runs both the lookup and the write on one MySqlCommand over ConnessioneDB.
' The MouseUp handlers enable SalvaParametri once a code is present, so saving becomes possible
' after a click on a loaded document type. CreaCredito and CreaDebito also clear each other.
Imports MySql.Data.MySqlClient


Partial Public Class F_TabellaDocumenti
    Inherits Form


    ''' <summary>
    ''' Upserts the settings row keyed by Codice.Text: it updates the row if one exists, otherwise
    ''' it inserts it. Check boxes and numeric fields are written straight into the SQL text, while
    ''' free-text fields go through named parameters. It reads Codice.Text, so it needs a code in
    ''' that box to target the right row. If VenditaAlBanco is on, the write is followed by
    ''' CancellaAssociazioneDocumentiVenditaAlBanco for the same code.
    ''' </summary>
    Public Sub SalvaParametriAssociatiDocumento()


        ' One command object serves both the lookup and the write, so the
        ' @CodiceDocumentoAssociato parameter added below stays on it and is reused by the
        ' UPDATE's WHERE clause or by the INSERT's first value.
        Dim Com As New MySqlCommand

        g_Comando = "Select Indice FROM TabellaParametriDocumenti where CodiceDocumentoAssociato = @CodiceDocumentoAssociato "

        Com.Parameters.AddWithValue("@CodiceDocumentoAssociato", Codice.Text)
        Com.CommandText = g_Comando
        Com.Connection = ConnessioneDB
        Dim Reader As MySqlDataReader

        ' The reader is used only for HasRows, so its Indice values are never read; any number of
        ' matching rows, one or more, sends control to the UPDATE branch.
        Reader = Com.ExecuteReader
        If Reader.HasRows = True Then
            g_Comando = "UPDATE TabellaParametriDocumenti SET "
            g_Comando = g_Comando & "CodiceDocumentoAssociato = @CodiceDocumentoAssociato, "
            ' Concatenating a CheckState enum with & gives its number, so unchecked is stored as
            ' 0, checked as 1 and indeterminate as 2.
            g_Comando = g_Comando & "DocumentoACliente = " & DocumentoACliente.CheckState & ", "
            g_Comando = g_Comando & "DocumentoAFornitore = " & DocumentoAFornitore.CheckState & ", "
            g_Comando = g_Comando & "DocumentoDaTerzi = " & DocumentoDaTerzi.CheckState & ", "
            g_Comando = g_Comando & "CaricaMagazzino = " & CaricaMagazzino.CheckState & ", "
            g_Comando = g_Comando & "ScaricaMagazzino = " & ScaricaMagazzino.CheckState & ", "
            g_Comando = g_Comando & "ImpegnaMagazzino = " & ImpegnaMagazzino.CheckState & ", "
            g_Comando = g_Comando & "OrdinaDaClienteMagazzino = " & OrdinaDaClienteMagazzino.CheckState & ", "
            g_Comando = g_Comando & "OrdinaAFornitoreMagazzino = " & OrdinaAFornitoreMagazzino.CheckState & ", "
            g_Comando = g_Comando & "CreaDebito = " & CreaDebito.CheckState & ", "
            g_Comando = g_Comando & "CreaCredito = " & CreaCredito.CheckState & ", "
            g_Comando = g_Comando & "DatiAccompagnatori = " & DatiAccompagnatori.CheckState & ", "
            g_Comando = g_Comando & "Destinazione = " & Destinazione.CheckState & ", "
            ' The Evaso column takes its value from the GestioneEvaso check box, whose name
            ' differs from the column's.
            g_Comando = g_Comando & "Evaso = " & GestioneEvaso.CheckState & ", "
            g_Comando = g_Comando & "Tipologia = @Tipologia, "
            g_Comando = g_Comando & "Annotazioni = @Annotazioni, "
            g_Comando = g_Comando & "MessaggioFineDocumento = @MessaggioFineDocumento, "
            g_Comando = g_Comando & "AbilitaMessaggioFineDocumento = " & AbilitaMessaggioFineDocumento.CheckState & ", "
            g_Comando = g_Comando & "DicituraFirmaFineDocumento = @DicituraFirmaFineDocumento, "
            g_Comando = g_Comando & "AbilitaFirmaFineDocumento = " & AbilitaFirmaFineDocumento.CheckState & ", "
            g_Comando = g_Comando & "AggiornaAcquisto = " & AggiornaAcquisto.CheckState & ", "
            g_Comando = g_Comando & "AggiornaVendita1 = " & AggiornaVendita1.CheckState & ", "
            g_Comando = g_Comando & "AggiornaVendita2 = " & AggiornaVendita2.CheckState & ", "
            g_Comando = g_Comando & "AggiornaVendita3 = " & AggiornaVendita3.CheckState & ", "
            g_Comando = g_Comando & "AggiornaVendita4 = " & AggiornaVendita4.CheckState & ", "
            g_Comando = g_Comando & "AggiornaVendita5 = " & AggiornaVendita5.CheckState & ", "
            ' Str writes the number with a point whatever the regional setting, so 12,5 goes into
            ' the SQL text as 12.5.
            g_Comando = g_Comando & "PercentualeRicaricoAcquisto = " & Str(ConvertiInNumero(PercentualeRicaricoAcquisto.Text)) & ", "
            ' Str also puts a leading space before a positive number, for example " 12.5", which
            ' the SQL parser ignores; a negative value keeps its minus sign instead.
            g_Comando = g_Comando & "PercentualeRicaricoVendita1 = " & Str(ConvertiInNumero(PercentualeRicaricoVendita1.Text)) & ", "
            g_Comando = g_Comando & "PercentualeRicaricoVendita2 = " & Str(ConvertiInNumero(PercentualeRicaricoVendita2.Text)) & ", "
            g_Comando = g_Comando & "PercentualeRicaricoVendita3 = " & Str(ConvertiInNumero(PercentualeRicaricoVendita3.Text)) & ", "
            g_Comando = g_Comando & "PercentualeRicaricoVendita4 = " & Str(ConvertiInNumero(PercentualeRicaricoVendita4.Text)) & ", "
            g_Comando = g_Comando & "PercentualeRicaricoVendita5 = " & Str(ConvertiInNumero(PercentualeRicaricoVendita5.Text)) & ", "
            ' The price fields go through the same ConvertiInNumero and Str path as the
            ' percentages, so they also reach the SQL as point-separated numbers.
            g_Comando = g_Comando & "PrezzoRicaricoAcquisto = " & Str(ConvertiInNumero(PrezzoRicaricoAcquisto.Text)) & ", "
            g_Comando = g_Comando & "PrezzoRicaricoVendita1 = " & Str(ConvertiInNumero(PrezzoRicaricoVendita1.Text)) & ", "
            g_Comando = g_Comando & "PrezzoRicaricoVendita2 = " & Str(ConvertiInNumero(PrezzoRicaricoVendita2.Text)) & ", "
            g_Comando = g_Comando & "PrezzoRicaricoVendita3 = " & Str(ConvertiInNumero(PrezzoRicaricoVendita3.Text)) & ", "
            g_Comando = g_Comando & "PrezzoRicaricoVendita4 = " & Str(ConvertiInNumero(PrezzoRicaricoVendita4.Text)) & ", "
            g_Comando = g_Comando & "PrezzoRicaricoVendita5 = " & Str(ConvertiInNumero(PrezzoRicaricoVendita5.Text)) & ", "
            g_Comando = g_Comando & "VenditaAlBanco = " & VenditaAlBanco.CheckState & ", "
            g_Comando = g_Comando & "Agente = " & Agente.CheckState & ", "
            g_Comando = g_Comando & "Seriali = " & Seriali.CheckState & ", "
            g_Comando = g_Comando & "CreaAutomaticamenteAnagraficaArticolo = " & CreaAutomaticamenteAnagraficaArticolo.CheckState & ", "
            g_Comando = g_Comando & "SezioneTotaliInStampa = @SezioneTotaliInStampa, "
            g_Comando = g_Comando & "EsportazioneXML = " & EsportazioneXML.CheckState & ", "
            g_Comando = g_Comando & "Lotti = " & Lotti.CheckState & ", "
            g_Comando = g_Comando & "CreaAutomaticamenteLotto = " & CreaAutomaticamenteLotto.CheckState & ", "
            g_Comando = g_Comando & "InserisciCodiceArticoloFornitore = " & InserisciCodiceArticoloFornitore.CheckState & ", "
            ' This is the last SET item, so it ends with a space instead of a comma; adding a
            ' column after it means adding a comma here.
            g_Comando = g_Comando & "GestibileDaAPP = " & GestibileDaAPP.CheckState & " "
            ' The WHERE reuses the code parameter bound before the lookup, so every row carrying
            ' this code gets the same values.
            g_Comando = g_Comando & "WHERE CodiceDocumentoAssociato = @CodiceDocumentoAssociato "

        Else
            ' The VALUES list below is positional, so any column added, removed or moved here must
            ' be changed at the same place in that list.
            g_Comando = "INSERT INTO TabellaParametriDocumenti (CodiceDocumentoAssociato, " &
                                                  "DocumentoACliente, " &
                                                  "DocumentoAFornitore, " &
                                                  "DocumentoDaTerzi, " &
                                                  "CaricaMagazzino, " &
                                                  "ScaricaMagazzino, " &
                                                  "ImpegnaMagazzino, " &
                                                  "OrdinaDaClienteMagazzino, " &
                                                  "OrdinaAFornitoreMagazzino, " &
                                                  "CreaDebito, " &
                                                  "CreaCredito, " &
                                                  "DatiAccompagnatori, " &
                                                  "Destinazione, " &
                                                  "Evaso, " &
                                                  "Tipologia, " &
                                                  "Annotazioni, " &
                                                  "MessaggioFineDocumento, " &
                                                  "AbilitaMessaggioFineDocumento, " &
                                                  "DicituraFirmaFineDocumento, " &
                                                  "AbilitaFirmaFineDocumento, " &
                                                  "AggiornaAcquisto, " &
                                                  "AggiornaVendita1, " &
                                                  "AggiornaVendita2, " &
                                                  "AggiornaVendita3, " &
                                                  "AggiornaVendita4, " &
                                                  "AggiornaVendita5, " &
                                                  "PercentualeRicaricoAcquisto, " &
                                                  "PercentualeRicaricoVendita1, " &
                                                  "PercentualeRicaricoVendita2, " &
                                                  "PercentualeRicaricoVendita3, " &
                                                  "PercentualeRicaricoVendita4, " &
                                                  "PercentualeRicaricoVendita5, " &
                                                  "PrezzoRicaricoAcquisto, " &
                                                  "PrezzoRicaricoVendita1, " &
                                                  "PrezzoRicaricoVendita2, " &
                                                  "PrezzoRicaricoVendita3, " &
                                                  "PrezzoRicaricoVendita4, " &
                                                  "PrezzoRicaricoVendita5, " &
                                                  "VenditaAlBanco, " &
                                                  "Agente, " &
                                                  "Seriali, " &
                                                  "CreaAutomaticamenteAnagraficaArticolo, " &
                                                  "SezioneTotaliInStampa, " &
                                                  "EsportazioneXML, " &
                                                  "Lotti, " &
                                                  "CreaAutomaticamenteLotto, " &
                                                  "InserisciCodiceArticoloFornitore, " &
                                                  "GestibileDaAPP " &
                                                   ") "
            ' The values follow the column order above, beginning with the code parameter that is
            ' already bound on the command.
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@CodiceDocumentoAssociato, "
            ' The empty-string prefix only starts a string concatenation; each check box still
            ' contributes its CheckState number, as in the UPDATE branch.
            g_Comando = g_Comando & "" & DocumentoACliente.CheckState & ", "
            g_Comando = g_Comando & "" & DocumentoAFornitore.CheckState & ", "
            g_Comando = g_Comando & "" & DocumentoDaTerzi.CheckState & ", "
            g_Comando = g_Comando & "" & CaricaMagazzino.CheckState & ", "
            g_Comando = g_Comando & "" & ScaricaMagazzino.CheckState & ", "
            g_Comando = g_Comando & "" & ImpegnaMagazzino.CheckState & ", "
            g_Comando = g_Comando & "" & OrdinaDaClienteMagazzino.CheckState & ", "
            g_Comando = g_Comando & "" & OrdinaAFornitoreMagazzino.CheckState & ", "
            g_Comando = g_Comando & "" & CreaDebito.CheckState & ", "
            g_Comando = g_Comando & "" & CreaCredito.CheckState & ", "
            g_Comando = g_Comando & "" & DatiAccompagnatori.CheckState & ", "
            g_Comando = g_Comando & "" & Destinazione.CheckState & ", "
            g_Comando = g_Comando & "" & GestioneEvaso.CheckState & ", "
            ' These placeholders have no value yet; they get bound after the reader is closed,
            ' together with the same names used in the UPDATE branch.
            g_Comando = g_Comando & "@Tipologia, "
            g_Comando = g_Comando & "@Annotazioni, "
            g_Comando = g_Comando & "@MessaggioFineDocumento, "
            g_Comando = g_Comando & "" & AbilitaMessaggioFineDocumento.CheckState & ", "
            g_Comando = g_Comando & "@DicituraFirmaFineDocumento, "
            g_Comando = g_Comando & "" & AbilitaFirmaFineDocumento.CheckState & ", "
            g_Comando = g_Comando & "" & AggiornaAcquisto.CheckState & ", "
            g_Comando = g_Comando & "" & AggiornaVendita1.CheckState & ", "
            g_Comando = g_Comando & "" & AggiornaVendita2.CheckState & ", "
            g_Comando = g_Comando & "" & AggiornaVendita3.CheckState & ", "
            g_Comando = g_Comando & "" & AggiornaVendita4.CheckState & ", "
            g_Comando = g_Comando & "" & AggiornaVendita5.CheckState & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeRicaricoAcquisto.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeRicaricoVendita1.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeRicaricoVendita2.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeRicaricoVendita3.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeRicaricoVendita4.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeRicaricoVendita5.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoRicaricoAcquisto.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoRicaricoVendita1.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoRicaricoVendita2.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoRicaricoVendita3.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoRicaricoVendita4.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoRicaricoVendita5.Text)) & ", "
            g_Comando = g_Comando & "" & VenditaAlBanco.CheckState & ", "
            g_Comando = g_Comando & "" & Agente.CheckState & ", "
            g_Comando = g_Comando & "" & Seriali.CheckState & ", "
            g_Comando = g_Comando & "" & CreaAutomaticamenteAnagraficaArticolo.CheckState & ", "
            g_Comando = g_Comando & "@SezioneTotaliInStampa, "
            g_Comando = g_Comando & "" & EsportazioneXML.CheckState & ", "
            g_Comando = g_Comando & "" & Lotti.CheckState & ", "
            g_Comando = g_Comando & "" & CreaAutomaticamenteLotto.CheckState & ", "
            g_Comando = g_Comando & "" & InserisciCodiceArticoloFornitore.CheckState & ", "
            ' The last value has no trailing comma, matching GestibileDaAPP as the last column in
            ' the list above.
            g_Comando = g_Comando & "" & GestibileDaAPP.CheckState & " "
            g_Comando = g_Comando & ")"

        End If
        ' The reader has to be closed before the same connection runs ExecuteNonQuery, because the
        ' MySQL connector allows only one open reader per connection.
        Reader.Close()

        ' These five text parameters are added for whichever branch was chosen; both the UPDATE
        ' and the INSERT reference all of them, and the earlier SELECT needed none.
        Com.Parameters.AddWithValue("@Tipologia", Tipologia.Text)
        Com.Parameters.AddWithValue("@Annotazioni", Annotazioni.Text)
        Com.Parameters.AddWithValue("@MessaggioFineDocumento", MessaggioFineDocumento.Text)
        Com.Parameters.AddWithValue("@DicituraFirmaFineDocumento", DicituraFirmaFineDocumento.Text)
        Com.Parameters.AddWithValue("@SezioneTotaliInStampa", SezioneTotaliInStampa.Text)

        ' CommandText is replaced on the same object, so the lookup's parameters carry over into
        ' the write.
        Com.CommandText = g_Comando
        Com.Connection = ConnessioneDB
        ' Runs the chosen UPDATE or INSERT; any database error raised here leaves this method
        ' before Dispose and before the sales-counter step below.
        Com.ExecuteNonQuery()

        Com.Dispose()

        ' Checked is true for both the checked and the indeterminate state, so an indeterminate
        ' VenditaAlBanco also triggers this call, even though the column gets 2 rather than 1.
        If VenditaAlBanco.Checked Then
            CancellaAssociazioneDocumentiVenditaAlBanco(Codice.Text)
        End If

    End Sub

    ''' <summary>
    ''' Enables saving only when a document code is loaded; with Codice empty the button keeps its
    ''' current state. MouseUp comes after the click has already toggled the box.
    ''' </summary>
    Private Sub DocumentoACliente_MouseUp(sender As Object, e As MouseEventArgs) Handles DocumentoACliente.MouseUp
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the other handlers: a click marks the settings as changed only when Codice
    ''' holds a code.
    ''' </summary>
    Private Sub DocumentoAFornitore_MouseUp(sender As Object, e As MouseEventArgs) Handles DocumentoAFornitore.MouseUp
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking CreaCredito clears CreaDebito, so at most one of them ends up ticked after a mouse
    ''' click. Unchecking it leaves CreaDebito as it was. A keyboard toggle raises no MouseUp, so
    ''' neither this exclusion nor the enabling runs then.
    ''' </summary>
    Private Sub CreaCredito_MouseUp(sender As Object, e As MouseEventArgs) Handles CreaCredito.MouseUp
        If CreaCredito.Checked = True Then
            CreaDebito.Checked = False
        End If
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the CreaCredito handler: ticking CreaDebito clears CreaCredito, so the two never
    ''' end up both set through a mouse click.
    ''' </summary>
    Private Sub CreaDebito_MouseUp(sender As Object, e As MouseEventArgs) Handles CreaDebito.MouseUp
        If CreaDebito.Checked = True Then
            CreaCredito.Checked = False
        End If
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Marks the settings as changed after a mouse click, provided a document code is loaded in
    ''' Codice.
    ''' </summary>
    Private Sub DocumentoDaTerzi_MouseUp(sender As Object, e As MouseEventArgs) Handles DocumentoDaTerzi.MouseUp
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enables SalvaParametri after a click on this warehouse option, but only when Codice is not
    ''' empty.
    ''' </summary>
    Private Sub CaricaMagazzino_MouseUp(sender As Object, e As MouseEventArgs) Handles CaricaMagazzino.MouseUp
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same enabling rule for this warehouse option; the check box's own state is not examined.
    ''' </summary>
    Private Sub ScaricaMagazzino_MouseUp(sender As Object, e As MouseEventArgs) Handles ScaricaMagazzino.MouseUp
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enables saving after a mouse click on this option when a code is present; keyboard toggles
    ''' are not covered.
    ''' </summary>
    Private Sub ImpegnaMagazzino_MouseUp(sender As Object, e As MouseEventArgs) Handles ImpegnaMagazzino.MouseUp
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule for this option: with a code loaded, a mouse click enables SalvaParametri; the
    ''' box's new state is not checked here.
    ''' </summary>
    Private Sub OrdinaDaClienteMagazzino_MouseUp(sender As Object, e As MouseEventArgs) Handles OrdinaDaClienteMagazzino.MouseUp
        If Codice.Text <> "" Then
            SalvaParametri.Enabled = True
        End If
    End Sub

End Class
