' Resets the document form's customer and job sections to a blank state by emptying their text
' boxes. For the customer it also resets the form-level discount, price list, VAT and withholding
' values and hides the customer info panel and VAT label.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ' #################################### FUNZIONI ####################################################################

    Public Sub PulisciCampiAnagrafica()
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""

        RagioneSociale.Text = ""
        Cognome.Text = ""
        Nome.Text = ""
        Indirizzo.Text = ""
        Cap.Text = ""
        Comune.Text = ""
        Provincia.Text = ""
        Stato.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""
        CodiceFiscaleFatturaSemplificata.Text = ""
        PartitaIvaFatturaSemplificata.Text = ""
        CodiceUfficio.Text = ""
        PEC.Text = ""
        ' Unlike the other boxes, the simplified-invoice office code resets to seven zeros instead
        ' of an empty string.
        CodiceUfficioFatturaSemplificata.Text = "0000000"
        PECFatturaSemplificata.Text = ""
        Altro.Text = ""

        ' Besides the visible boxes, the form-level customer values for discount, price list, VAT
        ' and withholding are reset here.
        ScontoTEXTAnagrafica = ""
        Sconto1Anagrafica = 0.0
        Sconto2Anagrafica = 0.0
        ListinoAnagrafica = ""

        CodiceIvaAnagrafica = ""
        DicituraIvaAnagrafica = ""

        ApplicaRitenutaATutteLeRigheAnagrafica = False
        RitenutaDAccontoAnagrafica = 0
        PercentualeCalcoloRitenutaDAccontoAnagrafica = 0

        GroupBoxInfoAnagrafica.Visible = False

        LabelCodiceIvaAssociatoAnagrafica.Visible = False
    End Sub

    ''' <summary>
    '''  PER PULIRE TUTTI I CAMPI della COMMESSA
    ''' </summary>
    Public Sub PulisciCampiCommessa()
        ' Only these four job boxes are cleared.
        IndiceCommessa.Text = ""
        CodiceCommessa.Text = ""
        DescrizioneCommessa.Text = ""
        AnnotazioniCommessa.Text = ""
    End Sub
End Class
