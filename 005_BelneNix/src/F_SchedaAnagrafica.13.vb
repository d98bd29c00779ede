' Event handlers for a registry card form: they style a checkbox, open label printing, combo setup
' and print preview, propose the next free destination code, and turn sconto text into a
' percentage. Shared globals (g_ChiChiamaStampaEtichetteNEW, g_RiferimentoCombo, AggiornaCombo,
' g_ReportStampa) are set before each dialog or preview is opened, and g_RiferimentoCombo is
' cleared after the modal combo dialog closes. ProponiCodiceDestinazione_Click builds a candidate
' code from the stored destinations plus the grid rows, then checks it with
' CodiceDestinazioneEsistente before filling CodiceDestinazione. Several edits set Modificato,
' which Stampa_Click checks through VerificaModificato before printing.
Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bold text shows at a glance whether the checkbox is ticked; unticking sets the regular font
    ''' again.
    ''' </summary>
    Private Sub ApplicaRitenutaATutteLeRighe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicaRitenutaATutteLeRighe.CheckedChanged

        If ApplicaRitenutaATutteLeRighe.Checked Then
            ApplicaRitenutaATutteLeRighe.Font = New Font("Arial", 9, FontStyle.Bold)
        Else
            ApplicaRitenutaATutteLeRighe.Font = New Font("Arial", 9, FontStyle.Regular)
        End If

    End Sub

    Private Sub Etichette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etichette.Click

        ' The label dialog gets the caller's form name through this global.
        g_ChiChiamaStampaEtichetteNEW = Me.Name
        ' Disposing the default instance first means the next access to F_StampaEtichetteNEW
        ' builds a new form, so no state from an earlier opening carries over.
        F_StampaEtichetteNEW.Dispose()
        F_StampaEtichetteNEW.ShowDialog()

    End Sub

    Private Sub ProponiCodiceDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProponiCodiceDestinazione.Click

        ' The same loader runs again at the end of the method, after grid codes have been added to
        ' this table in memory.
        CaricaDatasetGenericoDiAppoggio("TabellaDestinazioniAnagrafica")

        ' Each grid row with a non-empty first cell becomes an extra table row whose last value is
        ' that code, so codes not yet saved also count when picking the highest.
        For Indice As Integer = 0 To Griglia.RowCount - 1

            If Griglia.Rows(Indice).Cells(0).FormattedValue <> "" Then

                DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Rows.Add(0, 0, "", "", "", "", "", "", "", "", "", 0, "", Griglia.Rows(Indice).Cells(0).FormattedValue)

            End If

        Next

        Application.DoEvents()

        Dim StrDestinazione As String = ""

        Dim EccoLaRigaDest() As DataRow

        ' Sorting is by text, descending, so the first row holds the textually highest code; this
        ' gives the numeric maximum only when all codes share the same prefix and width.
        EccoLaRigaDest = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("CodiceDestinazione <> ''", "CodiceDestinazione DESC")

        If EccoLaRigaDest.Count > 0 Then

            For Each EccoLaUltimaDestinazione As DataRow In EccoLaRigaDest

                ' Only the first, highest row is used. For example, if ConvertiInNumero gives 12
                ' for the top code, the proposal is "D0013".
                StrDestinazione = "D" & Format(ConvertiInNumero(EccoLaUltimaDestinazione.Item("CodiceDestinazione")) + 1, "0000")

                Exit For

            Next

        Else

            ' With no codes at all, numbering starts at "D0001".
            StrDestinazione = "D0001"

        End If

        ' A clash here means the text sort did not land on the numeric top, so nothing is
        ' proposed.
        If CodiceDestinazioneEsistente(StrDestinazione) Then
            MsgBox("Non è possibile proporre un nuovo codice destinazione in quanto non è stato sempre utilizzato lo stesso standard!", MsgBoxStyle.Exclamation)

            Exit Sub

        Else

            CodiceDestinazione.Text = StrDestinazione

            RagioneSocialeDestinazione.Focus()

            CaricaDatasetGenericoDiAppoggio("TabellaDestinazioniAnagrafica")

        End If

    End Sub

    ''' <summary>
    ''' Returns True when CodiceTMP is used by another grid row or by a stored destination of a
    ''' different registry entry; otherwise it stays at the default False.
    ''' </summary>
    Public Function CodiceDestinazioneEsistente(CodiceTMP) As Boolean

        For Indice As Integer = 0 To Griglia.RowCount - 1

            ' Skips the grid row whose position equals RigaSelezionata, so the row being edited
            ' does not clash with itself.
            If Griglia.Rows(Indice).Cells(0).FormattedValue = CodiceTMP And Not Val(RigaSelezionata.Text) = Indice Then

                CodiceDestinazioneEsistente = True

                Exit Function

            End If

        Next

        Dim Eccolo As DataRow()

        ' The loop variable is out of scope here, so Indice means the form's Indice control, whose
        ' value excludes this entry's own stored destinations.
        Eccolo = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("IndiceAnagrafica <> " & Val(Indice.Text) & " and CodiceDestinazione = '" & CodiceTMP & "'")

        If Eccolo.Count > 0 Then

            CodiceDestinazioneEsistente = True

        Else

        End If

    End Function

    Private Sub ScontoTEXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ScontoTEXT.KeyPress

        Dim KEYASCII As Short = Asc(e.KeyChar)
        ' A typed full stop (46) becomes a comma (44), the decimal separator the field expects.
        If KEYASCII = 46 Then
            e.KeyChar = Chr(44)
        End If

        ' Enter (13) inserts nothing and moves focus on to DescrizioneSpese.
        If KEYASCII = 13 Then

            e.Handled = True

            DescrizioneSpese.Focus()

        End If

        Dim RetVal As Integer = Convert.ToInt32(e.KeyChar)

        ' Recomputes Handled from the final character: True only for Enter, False for every other
        ' key, so the comma from a full stop is still typed.
        e.Handled = (RetVal = 13)

    End Sub

    Private Sub ScontoTEXT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScontoTEXT.LostFocus

        ' Sconto1 is filled from the cleaned text; Sconto2 is cleared in both branches.
        ScontoTEXT.Text = PulisciStringaCampoScontoTEXT(ScontoTEXT.Text)

        If Not ScontoTEXT.Text = "" Then

            Sconto1.Text = CalcolaValorePercentualeDaTesto(ScontoTEXT.Text)

            Sconto2.Text = ""

        Else

            Sconto1.Text = ""
            Sconto2.Text = ""

        End If

    End Sub

    Private Sub ScontoTEXT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScontoTEXT.TextChanged
        Modificato = True
    End Sub

    Private Sub CreazioneMultiplaDocumenti_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CreazioneMultiplaDocumenti.MouseUp

        Modificato = True

    End Sub

    Private Sub ConfiguraCampo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo1.Click

        ' Ignores any error from disposing the default F_DatiCombo so a new instance is built,
        ' then restores normal error handling.
        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo1 Anagrafica"

        ' F_DatiCombo reads this key and AggiornaCombo to know which list to edit; the key is
        ' cleared after the modal dialog returns.
        g_RiferimentoCombo = "Campo1_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ' Runs after the modal dialog closes, before the key is cleared.
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    ''' <summary>
    ''' Same sequence as ConfiguraCampo1_Click; only the title and key differ, here and in the
    ''' handlers for fields 3 to 9.
    ''' </summary>
    Private Sub ConfiguraCampo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo2.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo2 Anagrafica"

        g_RiferimentoCombo = "Campo2_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    Private Sub ConfiguraCampo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo3.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo3 Anagrafica"

        g_RiferimentoCombo = "Campo3_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    Private Sub ConfiguraCampo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo4.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo4 Anagrafica"

        g_RiferimentoCombo = "Campo4_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    Private Sub ConfiguraCampo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo5.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo5 Anagrafica"

        g_RiferimentoCombo = "Campo5_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    Private Sub ConfiguraCampo6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo6.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo6 Anagrafica"

        g_RiferimentoCombo = "Campo6_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    Private Sub ConfiguraCampo7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo7.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo7 Anagrafica"

        g_RiferimentoCombo = "Campo7_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    Private Sub ConfiguraCampo8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo8.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo8 Anagrafica"

        g_RiferimentoCombo = "Campo8_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    Private Sub ConfiguraCampo9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo9.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Campo9 Anagrafica"

        g_RiferimentoCombo = "Campo9_Anagrafica"

        AggiornaCombo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub


    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click

        If Modificato Then
            ' With unsaved changes, printing goes ahead only if VerificaModificato returns True.
            If Not VerificaModificato() Then
                Exit Sub
            End If
        End If

        g_ReportStampa = "StampaSchedaAnagrafica"

        Me.Cursor = Cursors.WaitCursor
        ' Show is not modal, so the default cursor comes back once the preview form has opened,
        ' not when it closes.
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

    End Sub

End Class
