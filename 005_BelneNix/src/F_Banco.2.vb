' Responds to the form's lifecycle and keyboard events, coordinating with other code through
' shared flags such as RicaricaPulsanti, g_AggiornaPulsantiBancoInActivate and g_ScontrinoPagato.
' On activation it rebuilds the price-list buttons when flagged. When a receipt has just been
' paid, it appends rounding-off and percentage-discount rows, optionally creates the linked
' document, then resets the form and reloads the buttons. On closing it saves the checkbox choices
' as integer settings, and on key down it records the pressed key in TastoPremuto for other code
' to read.
Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

    Private Sub F_Banco_Activated(sender As Object, e As EventArgs) Handles Me.Activated


        ' The stored setting is read again on every activation, so a changed value takes effect
        ' without reopening the form.
        Azzera.Visible = Converti10(LeggiVarInteger("F_Banco_MF_AbilitaTastoChiusure"))

        ' Either flag triggers a rebuild, but only the global flag reloads the price list in use
        ' first; both are cleared afterwards so the rebuild runs once per request.
        If RicaricaPulsanti = True Or g_AggiornaPulsantiBancoInActivate = True Then
            If g_AggiornaPulsantiBancoInActivate = True Then
                CaricaSalvaListinoInUso("Carica")
            End If
            CaricaPulsantiInGriglia()
            CaricaPulsanti()
            RicaricaPulsanti = False
            g_AggiornaPulsantiBancoInActivate = False
        End If

        If g_ScontrinoPagato = True Then
            Me.Cursor = Cursors.WaitCursor
            ' The rounding-off row has quantity 1 and a negated price and total, so an abbuono of
            ' 0.50 becomes -0.50.
            If g_AbbuonoBanco <> 0 Then
                RigheScontrino.Rows.Add(1)
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(0).Value = ""
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(1).Value = "Abbuono"
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(2).Value = 1
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(3).Value = ConvertiInNumero(g_AbbuonoBanco) * -1
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(4).Value = ConvertiInNumero(g_AbbuonoBanco) * -1
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(6).Value = g_CodiceIvaScontoAbbuonoBanco
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(7).Value = ""
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(8).Value = TrovaValoreCodiceIva(g_CodiceIvaScontoAbbuonoBanco)
            End If
            If g_ScontoBanco <> 0 Then
                RigheScontrino.Rows.Add(1)
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(0).Value = ""
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(1).Value = "Sconto del " & ConvertiInNumero(g_ScontoBanco) & "%"
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(2).Value = 1
                ' The discount is taken from the total as currently displayed, since
                ' CalcolaTotaleScontrino only runs later; with a total of 40 and g_ScontoBanco of
                ' 10 this gives 40 / 100 * 10 * -1 = -4.
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(3).Value = ConvertiInNumero(TotaleScontrino.Text) / 100 * g_ScontoBanco * -1
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(4).Value = ConvertiInNumero(TotaleScontrino.Text) / 100 * g_ScontoBanco * -1
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(6).Value = g_CodiceIvaScontoAbbuonoBanco
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(7).Value = ""
                RigheScontrino.Rows.Item(RigheScontrino.RowCount - 1).Cells(8).Value = TrovaValoreCodiceIva(g_CodiceIvaScontoAbbuonoBanco)
            End If
            ' The VAT grid and total are recomputed before CreaDocumento so the new rows are
            ' included; DocumentoCreato keeps a document from being created twice.
            If (ScontrinoPiuDocumento.Checked = True Or SoloDocumento.Checked = True) And CodiceDocumentoDaCreare.Text <> "" Then
                CompilaGrigliaIva()
                CalcolaTotaleScontrino()
                If DocumentoCreato = False Then
                    CreaDocumento()
                End If
                g_CodiceDocumentoDaCreareBanco = "" 'resetto il codice documento perchè non mi serve più, se l'utente ha scelto un altro documento nel ciclo precedente ora sta inserendo un nuovo documento
            End If
            Me.Cursor = Cursors.Default
            ' After payment the form is cleared and the price list and buttons are reloaded
            ' whether or not a document was made.
            PulisciCampi()
            RigheScontrino.ClearSelection()
            g_ScontrinoPagato = False
            CaricaSalvaListinoInUso("Carica")
            CaricaPulsantiInGriglia()
            CaricaPulsanti()
        End If


        ' Runs on every activation, paid receipt or not.
        Call ImpostaDocumentoDaCreare()  'serve per impostare il documento da creare e mostrare il giusto testo sopra la griglia del documento

    End Sub

    Private Sub F_Banco_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Boolean.GetHashCode returns 1 for True and 0 for False, so it stores the same 1/0
        ' integer form as ConvertiTrueFalse.
        FunzioniGenerali.ScriviVarInteger("F_Banco_VisualizzaCodice", VisualizzaCodice.Checked.GetHashCode())
        FunzioniGenerali.ScriviVarInteger("F_Banco_InserisciNomePaginaInDescrizione", InserisciNomePaginaInDescrizione.Checked.GetHashCode())
        FunzioniGenerali.ScriviVarInteger("F_Banco_ScontrinoPiuDocumento", ConvertiTrueFalse(ScontrinoPiuDocumento.Checked))
        FunzioniGenerali.ScriviVarInteger("F_Banco_SoloScontrino", ConvertiTrueFalse(SoloScontrino.Checked))
        FunzioniGenerali.ScriviVarInteger("F_Banco_SoloDocumento", ConvertiTrueFalse(SoloDocumento.Checked))
        FunzioniGenerali.ScriviVarInteger("F_Banco_StampaAutomaticaDocumento", StampaAutomaticaDocumento.Checked.GetHashCode())

    End Sub

    Private Sub F_Banco_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        'questi keydown che seguono servono solo per legere il tasto premuto, non vengono utilizzati per inserire le rige in fattura

        If e.KeyCode = Keys.F4 Then
            ' Disposing the default instance makes the next access build a fresh form, so each F4
            ' opens a new dialog.
            F_BancoMagazzino.Dispose()
            F_BancoMagazzino.ShowDialog()
        ElseIf e.KeyCode = Keys.Enter Then
            TastoPremuto = "Enter"
            Exit Sub
        ElseIf e.KeyCode = Keys.Escape Then
            TastoPremuto = "Esc"
            Exit Sub
        Else
            ' Comma, period and decimal keys set "Virgola" without exiting; their key codes are
            ' above D9, so they leave at the last check.
            If e.KeyCode = Keys.Oemcomma Or e.KeyCode = Keys.OemPeriod Or e.KeyCode = Keys.Decimal Then
                TastoPremuto = "Virgola"
            End If
            ' Keys below D0 exit here, except Back and FinalMode; Multiply is tested before the
            ' general above-D9 exit, and digits fall through without setting TastoPremuto.
            If e.KeyCode < Keys.D0 And e.KeyCode <> Keys.FinalMode And e.KeyCode <> Keys.Back Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Back Then
                TastoPremuto = "BackSpace"
                Exit Sub
            ElseIf e.KeyCode = Keys.Multiply Then
                TastoPremuto = "Per"
                Exit Sub
            ElseIf e.KeyCode > Keys.D9 Then
                Exit Sub
            End If
        End If

    End Sub

End Class
