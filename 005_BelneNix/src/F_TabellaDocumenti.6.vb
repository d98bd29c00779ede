' Loads, clears and presets the document-type parameter box, which is the set of check boxes,
' mark-up fields and print texts stored per type in TabellaParametriDocumenti.
' CaricaParametriAssociatiDocumento always clears the box first through PulisciParametriDocumento
' and then overwrites it from the row matching Codice. The two invoice presets reset only the
' flags and mark-ups. CaselleParametri and CampiRicarico are the shared lists that let every
' routine treat the thirty flags and twelve mark-ups as groups. Each routine that reloads or
' clears the box switches SalvaParametri off, so only a later user edit can enable saving.
Imports MySql.Data.MySqlClient

Partial Public Class F_TabellaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties the parameters box (the values SalvaParametriAssociatiDocumento writes): every flag
    ''' off, texts and mark-ups empty, totals section "Standard". The save button is disabled
    ''' until something changes.
    ''' </summary>
    Public Sub PulisciParametriDocumento()
        NonFareSelectedIndexChangedTipologia = True
        ' The kind is cleared inside the same NonFareSelectedIndexChangedTipologia guard that
        ' loading uses, so clearing it is not treated as a user change of kind.
        Tipologia.Text = ""
        NonFareSelectedIndexChangedTipologia = False
        For Each Casella As CheckBox In CaselleParametri()
            Casella.Checked = False
        Next
        For Each Campo As TextBox In CampiRicarico()
            Campo.Text = ""
        Next
        Annotazioni.Text = ""
        MessaggioFineDocumento.Text = ""
        DicituraFirmaFineDocumento.Text = ""
        SezioneTotaliInStampa.Text = "Standard"
        ' The box is back to its empty state with nothing to save, so saving stays off until a
        ' field is edited.
        SalvaParametri.Enabled = False
    End Sub

    ''' <summary>
    ''' A third-party invoice, like the supplied integration types (FunzioniGenerali.2 TD17/TD18),
    ''' is addressed to the supplier only: no stock, credit, debit, agent or XML flag.
    ''' </summary>
    Public Sub PulisciParametriDocumentoPerFatturaContoTerzi()
        For Each Casella As CheckBox In CaselleParametri()
            Casella.Checked = False
        Next
        For Each Campo As TextBox In CampiRicarico()
            Campo.Text = ""
        Next
        ' Unlike the full clear, Tipologia, the notes, the end-of-document texts and the save
        ' button are left as they are; only the supplier flag is switched back on after all flags
        ' were cleared.
        DocumentoAFornitore.Checked = True
        SezioneTotaliInStampa.Text = "Standard"
    End Sub

    ''' <summary>
    ''' The integration (reverse-charge) types get the flags of the supplied TD17/TD18 types.
    ''' </summary>
    Public Sub PulisciParametriDocumentoPerFatturaIntegrazione()
        PulisciParametriDocumentoPerFatturaContoTerzi()
    End Sub

    ''' <summary>
    ''' The inverse of SalvaParametriAssociatiDocumento: reads the parameter row of the type in
    ''' Codice from TabellaParametriDocumenti into the box. Without a row the box stays empty.
    ''' </summary>
    Public Sub CaricaParametriAssociatiDocumento()
        Dim Com As New MySqlCommand
        Dim Reader As MySqlDataReader

        ' Clearing first means a code without a parameter row shows an empty box rather than the
        ' previous type's values.
        PulisciParametriDocumento()

        g_Comando = "Select * FROM TabellaParametriDocumenti where CodiceDocumentoAssociato = @CodiceDocumentoAssociato "
        ' The code is bound as a parameter, so quotes in Codice need no escaping; only the first
        ' matching row is read.
        Com.Parameters.AddWithValue("@CodiceDocumentoAssociato", Codice.Text)
        Com.CommandText = g_Comando
        Com.Connection = ConnessioneDB
        Reader = Com.ExecuteReader

        If Reader.Read() Then
            ' Each flag is read by an explicit column name, because not every box matches its
            ' column: GestioneEvaso is stored in column Evaso.
            DocumentoACliente.Checked = ConvertiInBoolean(Reader("DocumentoACliente"))
            DocumentoAFornitore.Checked = ConvertiInBoolean(Reader("DocumentoAFornitore"))
            DocumentoDaTerzi.Checked = ConvertiInBoolean(Reader("DocumentoDaTerzi"))
            CaricaMagazzino.Checked = ConvertiInBoolean(Reader("CaricaMagazzino"))
            ScaricaMagazzino.Checked = ConvertiInBoolean(Reader("ScaricaMagazzino"))
            ImpegnaMagazzino.Checked = ConvertiInBoolean(Reader("ImpegnaMagazzino"))
            OrdinaDaClienteMagazzino.Checked = ConvertiInBoolean(Reader("OrdinaDaClienteMagazzino"))
            OrdinaAFornitoreMagazzino.Checked = ConvertiInBoolean(Reader("OrdinaAFornitoreMagazzino"))
            CreaDebito.Checked = ConvertiInBoolean(Reader("CreaDebito"))
            CreaCredito.Checked = ConvertiInBoolean(Reader("CreaCredito"))
            DatiAccompagnatori.Checked = ConvertiInBoolean(Reader("DatiAccompagnatori"))
            Destinazione.Checked = ConvertiInBoolean(Reader("Destinazione"))
            GestioneEvaso.Checked = ConvertiInBoolean(Reader("Evaso"))
            AbilitaMessaggioFineDocumento.Checked = ConvertiInBoolean(Reader("AbilitaMessaggioFineDocumento"))
            AbilitaFirmaFineDocumento.Checked = ConvertiInBoolean(Reader("AbilitaFirmaFineDocumento"))
            AggiornaAcquisto.Checked = ConvertiInBoolean(Reader("AggiornaAcquisto"))
            AggiornaVendita1.Checked = ConvertiInBoolean(Reader("AggiornaVendita1"))
            AggiornaVendita2.Checked = ConvertiInBoolean(Reader("AggiornaVendita2"))
            AggiornaVendita3.Checked = ConvertiInBoolean(Reader("AggiornaVendita3"))
            AggiornaVendita4.Checked = ConvertiInBoolean(Reader("AggiornaVendita4"))
            AggiornaVendita5.Checked = ConvertiInBoolean(Reader("AggiornaVendita5"))
            VenditaAlBanco.Checked = ConvertiInBoolean(Reader("VenditaAlBanco"))
            Agente.Checked = ConvertiInBoolean(Reader("Agente"))
            Seriali.Checked = ConvertiInBoolean(Reader("Seriali"))
            CreaAutomaticamenteAnagraficaArticolo.Checked = ConvertiInBoolean(Reader("CreaAutomaticamenteAnagraficaArticolo"))
            EsportazioneXML.Checked = ConvertiInBoolean(Reader("EsportazioneXML"))
            Lotti.Checked = ConvertiInBoolean(Reader("Lotti"))
            CreaAutomaticamenteLotto.Checked = ConvertiInBoolean(Reader("CreaAutomaticamenteLotto"))
            InserisciCodiceArticoloFornitore.Checked = ConvertiInBoolean(Reader("InserisciCodiceArticoloFornitore"))
            GestibileDaAPP.Checked = ConvertiInBoolean(Reader("GestibileDaAPP"))

            ' Mark-ups of zero are shown as empty boxes.
            For Each Campo As TextBox In CampiRicarico()
                ' The box name is used as the column name, so renaming a mark-up box breaks
                ' loading. For example, a stored 0 leaves the box empty, and a stored 15 shows 15.
                If ConvertiInNumero(Reader(Campo.Name).ToString) <> 0 Then Campo.Text = ConvertiInNumero(Reader(Campo.Name).ToString) Else Campo.Text = ""
            Next

            Annotazioni.Text = Reader("Annotazioni").ToString
            MessaggioFineDocumento.Text = Reader("MessaggioFineDocumento").ToString
            DicituraFirmaFineDocumento.Text = Reader("DicituraFirmaFineDocumento").ToString
            ' An empty stored section keeps the "Standard" value set by the clear.
            If Reader("SezioneTotaliInStampa").ToString <> "" Then SezioneTotaliInStampa.Text = Reader("SezioneTotaliInStampa").ToString

            ' Setting the kind locks its option groups (Tipologia_SelectedIndexChanged) without
            ' marking the record modified; the stored flags above are kept.
            NonFareSelectedIndexChangedTipologia = True
            ' The kind is copied out so the reader can be closed before the assignment raises the
            ' change handler, because the connection accepts no other command while a reader is
            ' open.
            Dim TipologiaLetta As String = Reader("Tipologia").ToString
            Reader.Close()
            Tipologia.Text = TipologiaLetta
            NonFareSelectedIndexChangedTipologia = False
        Else
            Reader.Close()
        End If

        ' Loading checks and fills the fields, which counts as no change, so saving is switched
        ' off after all of the assignments.
        SalvaParametri.Enabled = False
    End Sub

    ''' <summary>
    ''' Builds a new array on each call, listing the thirty parameter check boxes. A new flag must
    ''' be added both here, so that the clears reset it, and to the explicit reads in
    ''' CaricaParametriAssociatiDocumento.
    ''' </summary>
    Private Function CaselleParametri() As CheckBox()
        Return New CheckBox() {DocumentoACliente, DocumentoAFornitore, DocumentoDaTerzi, CaricaMagazzino, ScaricaMagazzino, ImpegnaMagazzino,
                               OrdinaDaClienteMagazzino, OrdinaAFornitoreMagazzino, CreaDebito, CreaCredito, DatiAccompagnatori, Destinazione,
                               GestioneEvaso, AbilitaMessaggioFineDocumento, AbilitaFirmaFineDocumento, AggiornaAcquisto, AggiornaVendita1,
                               AggiornaVendita2, AggiornaVendita3, AggiornaVendita4, AggiornaVendita5, VenditaAlBanco, Agente, Seriali,
                               CreaAutomaticamenteAnagraficaArticolo, EsportazioneXML, Lotti, CreaAutomaticamenteLotto,
                               InserisciCodiceArticoloFornitore, GestibileDaAPP}
    End Function

    ''' <summary>
    ''' The twelve mark-up boxes are named like their TabellaParametriDocumenti columns.
    ''' </summary>
    Private Function CampiRicarico() As TextBox()
        Return New TextBox() {PercentualeRicaricoAcquisto, PercentualeRicaricoVendita1, PercentualeRicaricoVendita2, PercentualeRicaricoVendita3,
                              PercentualeRicaricoVendita4, PercentualeRicaricoVendita5, PrezzoRicaricoAcquisto, PrezzoRicaricoVendita1,
                              PrezzoRicaricoVendita2, PrezzoRicaricoVendita3, PrezzoRicaricoVendita4, PrezzoRicaricoVendita5}
    End Function

End Class
