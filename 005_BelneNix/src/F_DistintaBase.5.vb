' Writes the composite article's component total into one price list of TabellaArticoli, and
' handles the form's events for price mode, refresh, search boxes and the free text fields. Both
' price writers build an UPDATE in the shared g_Comando string from ListinoDaAggiornare.Text. They
' derive the VAT-included column from the article's VAT code and run the statement on
' ConnessioneDB against the row whose Indice comes from IndiceArticoloTMP. Handlers that change
' component prices or the price mode recalculate the total through CalcolaTotaleArticoloComposto
' and set Modificato, which AggiornaAnnulla_Click checks before it reloads the grid. Each text box
' pairs with a placeholder label that covers it only while it is empty and unfocused.
Imports MySql.Data.MySqlClient

Partial Public Class F_DistintaBase
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks the user to confirm, then overwrites one price-list pair (net and VAT-included) of the
    ''' current article with the value shown in TotaleDistinta. The selectable labels here are the
    ''' bare list names ("Acquisto", "Vendita 1" to "Vendita 5"). ImpostaPrezzoDistintaInListino
    ''' expects the same names prefixed with "Imposta come: ".
    ''' </summary>
    Private Sub ImpostaPrezzo_Click(sender As Object, e As EventArgs) Handles ImpostaPrezzo.Click
        Dim Comando As New MySqlCommand

        ' Answering No leaves before any SQL is built, so g_Comando and the database stay
        ' untouched.
        If MsgBox("Impostare il prezzo totale visualizzato come prezzo di " & ListinoDaAggiornare.Text & " per l'articolo: " & Chr(34) & CodiceArticoloTMP & " - " & DescrizioneArticoloTMP & Chr(34), vbYesNo + vbQuestion) = vbNo Then
            Exit Sub
        End If

        ' g_Comando is a shared string that this method starts again from scratch. After the
        ' method it still holds the statement last sent.
        g_Comando = "UPDATE TabellaArticoli SET "
        ' The chosen list decides which two columns are written. Every branch sets both columns of
        ' its pair, so net and VAT-included prices never diverge for that list.
        Select Case ListinoDaAggiornare.Text
            Case Is = "Acquisto"
                ' A total that converts to 0 is stored as NULL in both columns, not as 0. The list
                ' then reads as having no price.
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoAcquisto = NULL, "
                    g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = NULL "
                Else
                    ' Str always writes a period as the decimal separator, whatever the Windows
                    ' locale, so the number stays valid SQL. For example, a total of 12.5 becomes
                    ' " 12.5" with a leading space.
                    g_Comando = g_Comando & "PrezzoAcquisto = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    ' The VAT-included price is total + total / 100 * rate, where the rate comes
                    ' from the article's VAT code. For example, a total of 100 with a rate of 22
                    ' gives 100 + 1 * 22 = 122.
                    g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Vendita 1"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita1 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita1IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita1 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita1IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Vendita 2"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita2 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita2IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita2 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita2IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Vendita 3"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita3 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita3IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita3 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita3IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Vendita 4"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita4 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita4IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita4 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita4IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Vendita 5"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita5 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita5IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita5 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita5IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If

        End Select


        ' Val reads only the leading numeric part of IndiceArticoloTMP and gives 0 when there is
        ' none. Only the row with that Indice is updated.
        g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceArticoloTMP) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' ExecuteNonQuery runs synchronously and needs ConnessioneDB to be open already. A
        ' database error propagates out of the handler, and F_MsgBox is then not shown.
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Reached only after the update has returned without an exception.
        F_MsgBox.Show()


    End Sub


    ''' <summary>
    ''' Public variant with no confirmation dialog, so the caller is responsible for asking the
    ''' user. It matches the "Imposta come: …" labels and adds an option that clears every price. It
    ''' sends nothing to the database for any other text.
    ''' </summary>
    Public Sub ImpostaPrezzoDistintaInListino()
        Dim Comando As New MySqlCommand


        g_Comando = "UPDATE TabellaArticoli SET "
        Select Case ListinoDaAggiornare.Text
            Case Is = "Imposta come: Acquisto"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoAcquisto = NULL, "
                    g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoAcquisto = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Imposta come: Vendita 1"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita1 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita1IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita1 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita1IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Imposta come: Vendita 2"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita2 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita2IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita2 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita2IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Imposta come: Vendita 3"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita3 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita3IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita3 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita3IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Imposta come: Vendita 4"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita4 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita4IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita4 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita4IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            Case Is = "Imposta come: Vendita 5"
                If ConvertiInNumero(TotaleDistinta.Text) = 0 Then
                    g_Comando = g_Comando & "PrezzoVendita5 = NULL, "
                    g_Comando = g_Comando & "PrezzoVendita5IvaInclusa = NULL "
                Else
                    g_Comando = g_Comando & "PrezzoVendita5 = " & Str(ConvertiInNumero(TotaleDistinta.Text)) & ", "
                    g_Comando = g_Comando & "PrezzoVendita5IvaInclusa = " & Str(ConvertiInNumero(TotaleDistinta.Text) + (ConvertiInNumero(TotaleDistinta.Text) / 100 * (TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))))) & " "
                End If
            ' Clears all six lists at once, twelve columns in total, whatever the current total
            ' is.
            Case Is = "« Cancella Prezzi Articolo »"
                g_Comando = g_Comando & "PrezzoAcquisto = NULL, "
                g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = NULL, "
                g_Comando = g_Comando & "PrezzoVendita1 = NULL, "
                g_Comando = g_Comando & "PrezzoVendita1IvaInclusa = NULL, "
                g_Comando = g_Comando & "PrezzoVendita2 = NULL, "
                g_Comando = g_Comando & "PrezzoVendita2IvaInclusa = NULL, "
                g_Comando = g_Comando & "PrezzoVendita3 = NULL, "
                g_Comando = g_Comando & "PrezzoVendita3IvaInclusa = NULL, "
                g_Comando = g_Comando & "PrezzoVendita4 = NULL, "
                g_Comando = g_Comando & "PrezzoVendita4IvaInclusa = NULL, "
                g_Comando = g_Comando & "PrezzoVendita5 = NULL, "
                g_Comando = g_Comando & "PrezzoVendita5IvaInclusa = NULL "
            ' For any other text, including an empty selection, g_Comando is emptied and the
            ' method returns without running a query.
            Case Else
                g_Comando = ""
                Exit Sub

        End Select


        ' The WHERE clause and execution match ImpostaPrezzo_Click: the target is the row with
        ' Indice equal to Val(IndiceArticoloTMP).
        g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceArticoloTMP) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()


    End Sub




    ''' <summary>
    ''' While NonFareAggiornaGrigliaArticoli is set, selection changes are ignored, so code can
    ''' change the list without reloading the article grid each time.
    ''' </summary>
    Private Sub ListinoVisualizzato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListinoVisualizzato.SelectedIndexChanged
        If NonFareAggiornaGrigliaArticoli Then
            Exit Sub
        End If
        AggiornaGrigliaArticoli()
    End Sub

    Private Sub AggiornaPrezzo_Click(sender As Object, e As EventArgs) Handles AggiornaPrezzo.Click
        CalcolaTotaleArticoloComposto()
    End Sub


    ''' <summary>
    ''' Reloads the component grid from its source and discards edits. If there are pending changes,
    ''' VerificaModificato gets to veto first: a False result aborts without reloading and leaves
    ''' Modificato set.
    ''' </summary>
    Private Sub AggiornaAnnulla_Click(sender As Object, e As EventArgs) Handles AggiornaAnnulla.Click
        If Modificato Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        AggiornaGrigliaComponenti()
        ' Cleared only after the reload, because the grid now matches its stored state.
        Modificato = False

    End Sub

    ''' <summary>
    ''' Any mouse release on this control marks the form as changed, even if the click leaves its
    ''' state as it was.
    ''' </summary>
    Private Sub NascondiCodiceEDescrizioneKIT_MouseUp(sender As Object, e As MouseEventArgs) Handles NascondiCodiceEDescrizioneKIT.MouseUp
        Modificato = True
    End Sub

    ''' <summary>
    ''' Switches the layout between manual prices and list-based prices, then recalculates the total
    ''' for the new mode.
    ''' </summary>
    Private Sub TipologiaPrezziDistinta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TipologiaPrezziDistinta.SelectedIndexChanged
        ' For articles whose type is not "ArticoloCompostoKit", the total box is placed higher and
        ' made taller (y 248, height 73) to make room for the visible ListinoDaAggiornare. Kits
        ' hide that selector and use a shorter box (y 272, height 48).
        If TrovaDatiArticolo(CodiceArticoloTMP, "Tipologia") <> "ArticoloCompostoKit" Then
            GroupBoxTotale.Location = New Point(GroupBoxTotale.Location.X, 248)
            GroupBoxTotale.Size = New Size(GroupBoxTipologiaPrezziDistinta.Width, 73)
            ListinoDaAggiornare.Visible = True
        Else
            GroupBoxTotale.Location = New Point(GroupBoxTotale.Location.X, 272)
            GroupBoxTotale.Size = New Size(GroupBoxTipologiaPrezziDistinta.Width, 48)
            ListinoDaAggiornare.Visible = False
        End If

        ' In "Manuali" mode the price column becomes editable and widens to 160, and the list
        ' column and the reload-from-list button are hidden. Any other mode shows them and narrows
        ' the price column to 120.
        If TipologiaPrezziDistinta.Text = "Manuali" Then
            ColumnModificaPrezzo.Visible = True
            ColumnListino.Visible = False
            ColumnPrezzoAcquisto.Visible = True
            ColumnPrezzoAcquisto.Width = 160

            TipologiaPrezziDistinta.Width = 203
            AggiornaPrezziComponentiDaListino.Visible = False
        Else
            ColumnModificaPrezzo.Visible = False
            ColumnListino.Visible = True
            ColumnPrezzoAcquisto.Visible = True
            ColumnPrezzoAcquisto.Width = 120

            TipologiaPrezziDistinta.Width = 169
            AggiornaPrezziComponentiDaListino.Visible = True
        End If

        ' Recalculating here keeps TotaleDistinta consistent with the mode just chosen, before the
        ' form is marked as changed.
        CalcolaTotaleArticoloComposto()
        Modificato = True

    End Sub

    Private Sub ListinoDaAggiornare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListinoDaAggiornare.SelectedIndexChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Clicking the placeholder hides it and moves focus into the box it covers.
    ''' </summary>
    Private Sub LabelCampo1_Click(sender As Object, e As EventArgs) Handles LabelCampo1.Click
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub

    Private Sub Campo1_GotFocus(sender As Object, e As EventArgs) Handles Campo1.GotFocus
        LabelCampo1.Visible = False
        ' Selects existing text so that typing replaces it. An empty box has nothing to select.
        If Campo1.Text <> "" Then Campo1.SelectAll()
    End Sub

    Private Sub Campo1_LostFocus(sender As Object, e As EventArgs) Handles Campo1.LostFocus
        If Campo1.Text = "" Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If

        ' Saves the box text under the key "F_DistintaBase_Campo1" each time the box loses focus,
        ' whether or not the text changed.
        ScriviVarString("F_DistintaBase_Campo1", Campo1.Text)
    End Sub

    ''' <summary>
    ''' Handles text set from code while the box is unfocused. Clearing it shows the placeholder
    ''' again, and filling it hides the placeholder.
    ''' </summary>
    Private Sub Campo1_TextChanged(sender As Object, e As EventArgs) Handles Campo1.TextChanged
        If Campo1.Text = "" And Not Campo1.Focused Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same placeholder behaviour as Campo1, this time for Campo2.
    ''' </summary>
    Private Sub LabelCampo2_Click(sender As Object, e As EventArgs) Handles LabelCampo2.Click
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub

    Private Sub Campo2_GotFocus(sender As Object, e As EventArgs) Handles Campo2.GotFocus
        LabelCampo2.Visible = False
        If Campo2.Text <> "" Then Campo2.SelectAll()
    End Sub

    Private Sub Campo2_LostFocus(sender As Object, e As EventArgs) Handles Campo2.LostFocus
        If Campo2.Text = "" Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If

        ' Saved under its own key, so the four fields persist independently.
        ScriviVarString("F_DistintaBase_Campo2", Campo2.Text)
    End Sub

    Private Sub Campo2_TextChanged(sender As Object, e As EventArgs) Handles Campo2.TextChanged
        If Campo2.Text = "" And Not Campo2.Focused Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same placeholder behaviour as Campo1, this time for Campo3.
    ''' </summary>
    Private Sub LabelCampo3_Click(sender As Object, e As EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub

    Private Sub Campo3_GotFocus(sender As Object, e As EventArgs) Handles Campo3.GotFocus
        LabelCampo3.Visible = False
        If Campo3.Text <> "" Then Campo3.SelectAll()
    End Sub

    Private Sub Campo3_LostFocus(sender As Object, e As EventArgs) Handles Campo3.LostFocus
        If Campo3.Text = "" Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If

        ' Stored under the key "F_DistintaBase_Campo3".
        ScriviVarString("F_DistintaBase_Campo3", Campo3.Text)
    End Sub

    Private Sub Campo3_TextChanged(sender As Object, e As EventArgs) Handles Campo3.TextChanged
        If Campo3.Text = "" And Not Campo3.Focused Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same placeholder behaviour as Campo1, this time for Campo4.
    ''' </summary>
    Private Sub LabelCampo4_Click(sender As Object, e As EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub

    Private Sub Campo4_GotFocus(sender As Object, e As EventArgs) Handles Campo4.GotFocus
        LabelCampo4.Visible = False
        If Campo4.Text <> "" Then Campo4.SelectAll()
    End Sub

    Private Sub Campo4_LostFocus(sender As Object, e As EventArgs) Handles Campo4.LostFocus
        If Campo4.Text = "" Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If

        ' Stored under the key "F_DistintaBase_Campo4".
        ScriviVarString("F_DistintaBase_Campo4", Campo4.Text)
    End Sub

    Private Sub Campo4_TextChanged(sender As Object, e As EventArgs) Handles Campo4.TextChanged
        If Campo4.Text = "" And Not Campo4.Focused Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The search boxes use the same placeholder pattern as the Campo fields, but their LostFocus
    ''' handlers do not save the text.
    ''' </summary>
    Private Sub LabelCodice_Click(sender As Object, e As EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceRic.Focus()
    End Sub

    Private Sub CodiceRic_GotFocus(sender As Object, e As EventArgs) Handles CodiceRic.GotFocus
        LabelCodice.Visible = False
        If CodiceRic.Text <> "" Then CodiceRic.SelectAll()
    End Sub

    Private Sub CodiceRic_LostFocus(sender As Object, e As EventArgs) Handles CodiceRic.LostFocus
        If CodiceRic.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Shows the placeholder only when the box is both empty and unfocused. An empty box that has
    ''' focus keeps it hidden while the user types.
    ''' </summary>
    Private Sub CodiceRic_TextChanged(sender As Object, e As EventArgs) Handles CodiceRic.TextChanged
        If CodiceRic.Text = "" And Not CodiceRic.Focused Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Placeholder for the description search box, which works like the code search box.
    ''' </summary>
    Private Sub LabelDescrizione_Click(sender As Object, e As EventArgs) Handles LabelDescrizione.Click
        LabelDescrizione.Visible = False
        DescrizioneRic.Focus()
    End Sub

    Private Sub DescrizioneRic_GotFocus(sender As Object, e As EventArgs) Handles DescrizioneRic.GotFocus
        LabelDescrizione.Visible = False
        If DescrizioneRic.Text <> "" Then DescrizioneRic.SelectAll()
    End Sub

    Private Sub DescrizioneRic_LostFocus(sender As Object, e As EventArgs) Handles DescrizioneRic.LostFocus
        If DescrizioneRic.Text = "" Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Uses the same visibility rule as CodiceRic_TextChanged.
    ''' </summary>
    Private Sub DescrizioneRic_TextChanged(sender As Object, e As EventArgs) Handles DescrizioneRic.TextChanged
        If DescrizioneRic.Text = "" And Not DescrizioneRic.Focused Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, with No as the default button, then replaces each component's price
    ''' with the article's current value in that row's list. Finally it recalculates the total and
    ''' marks the form as changed.
    ''' </summary>
    Private Sub AggiornaPrezziComponentiDaListino_Click(sender As Object, e As EventArgs) Handles AggiornaPrezziComponentiDaListino.Click
        If MsgBox("Attenzione, aggiornare i prezzi degli articoli inseriti in base a quelli attuali in magazzino (listino " & ListinoDaAggiornare.Text & ")?", vbYesNo + vbQuestion + vbDefaultButton2) = vbNo Then
            Exit Sub
        End If

        ' The wait cursor covers the per-row lookups, since each row triggers its own
        ' TrovaDatiArticolo call.
        Cursor = Cursors.WaitCursor

        Dim x As Integer
        Dim ValoreTMP As Double

        ' Walks every grid row by index. An empty grid runs no iterations and only recalculates
        ' the total.
        For x = 0 To GrigliaComponenti.RowCount - 1
            ' Cell 2's displayed text is used as the article to look up. Cell 8's displayed list
            ' name goes through TraduciListino to choose the field, so rows can draw from
            ' different lists.
            ValoreTMP = ConvertiInNumero(TrovaDatiArticolo(GrigliaComponenti.Rows.Item(x).Cells(2).FormattedValue, TraduciListino(GrigliaComponenti.Rows.Item(x).Cells(8).FormattedValue)))
            ' The looked-up value is written back as formatted text with g_DecimaliPrezzo
            ' decimals.
            GrigliaComponenti.Rows.Item(x).Cells(7).Value = FormatNumber(ValoreTMP, g_DecimaliPrezzo)
        Next

        ' The total is recomputed only after all rows are updated, so it reflects every new price
        ' at once.
        CalcolaTotaleArticoloComposto()
        Modificato = True

        Cursor = Cursors.Default
    End Sub


End Class
