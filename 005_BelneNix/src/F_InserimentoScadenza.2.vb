' Asks whether to save pending changes to a due-date record and clears the form's input fields.
' VerificaModificato returns True when the caller may proceed: on Yes only if the save completed,
' on No always, and on Cancel never. PulisciCampi resets the main fields and then calls the
' payment and job sub-clears.
Imports System.Data.Common
Imports MySql.Data.MySqlClient
Imports System.String
Imports ActiveReports

Partial Public Class F_InserimentoScadenza
    Inherits System.Windows.Forms.Form

    Public Function VerificaModificato() As Boolean

        Select Case MsgBox("Salvare le modifiche apportate alla scadenza?", MsgBoxStyle.Question Or vbYesNoCancel, )

            Case vbYes
                ' Saving reuses the Inserisci click handler, and its outcome is read back from
                ' RegistrazioneCompletata rather than from a return value.
                Call Inserisci_Click("", AcceptButton)
                g_AggiornaF_ScadenzarioInActivated = True

                If RegistrazioneCompletata Then
                    VerificaModificato = True
                Else
                    VerificaModificato = False
                End If

            Case vbNo

                VerificaModificato = True

            ' No assignment here, so the function keeps its default False.
            Case vbCancel

        End Select

    End Function


    '--------------------------------------------------------
    'PULISCI I CAMPI                                                              PULISCI CAMPI
    '--------------------------------------------------------

    Public Sub PulisciCampi()

        ' Each assignment continues past any error, including inside the two sub-clears, until
        ' error handling is reset below.
        On Error Resume Next
        Indice.Text = ""
        Data.Text = ""
        DataSaldo.Text = ""
        IndiceAnagrafica.Text = ""
        Anagrafica.Text = ""
        Descrizione.Text = ""
        Riferimento.Text = ""
        CodiceBanca.Text = ""
        Banca.Text = ""
        CodicePagamento.Text = ""
        Pagamento.Text = ""
        Dare.Text = ""
        Avere.Text = ""
        CodiceMetodoSaldo.Text = ""
        MetodoSaldo.Text = ""
        ' Unlike the other fields, the checkbox resets to checked rather than empty.
        Aperta.Checked = True
        BancaFornitore.Text = ""
        IBANFornitore.Text = ""
        Note.Text = ""

        PulisciCampiPagamenti()
        PulisciCampiCommessa()

        On Error GoTo 0

    End Sub

    Public Sub PulisciCampiPagamenti()

        IndicePagamento.Text = ""
        DataPagamento.Text = ""
        DescrizionePagamento.Text = ""
        CodicePagamentoScadenza.Text = ""
        MetodoDiPagamento.Text = ""
        ImportoPagamento.Text = ""
        ContoPagamento.Text = ""

        ' Deselecting the grid rows stops the emptied payment fields from still matching a
        ' highlighted row.
        Griglia.ClearSelection()

    End Sub

    Public Sub PulisciCampiCommessa()

        IndiceCommessa.Text = ""
        CodiceCommessa.Text = ""
        DescrizioneCommessa.Text = ""
        AnnotazioniCommessa.Text = ""

    End Sub


End Class
