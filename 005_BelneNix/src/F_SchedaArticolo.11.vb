' Manages the placeholder labels and input behaviour of the item form's price, discount, code and
' description fields, and marks the item as changed whenever one of them is edited. Each price or
' discount text box has a paired label. Clicking the label hides it and focuses the box, and focus
' and text events show the label again only while the box is empty and not focused. Every
' TextChanged handler sets the shared Modificato flag. On leaving a discount text box, its text is
' normalized by PulisciStringaCampoScontoTEXT and converted by CalcolaValorePercentualeDaTesto
' into the matching Sconto1 field. Smaller handlers adjust captions for the active-item check box,
' the unit of measure and the e-invoice code, turn '.' into ',' in numeric boxes, and open the
' label-printing dialog.
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrinterSettings
Imports Ionic.Zip

Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

#Region "Eventi controlli"

    'VENDITA 1 LABEL TEXT CHANGED
    Private Sub PrezzoVendita1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita1.TextChanged
        'Richiesta del cliente
        If PrezzoVendita1.Text = "" And PrezzoVendita1.Focused = False Then
            ' The label is shown only while the box is empty and not focused. Text set from code,
            ' such as when a record is loaded into the form, raises TextChanged without any focus
            ' event, so this check keeps the label in step in that case too.
            LabelListinoVendita1Imponibile.Visible = True
        Else
            LabelListinoVendita1Imponibile.Visible = False
        End If
        ' Any change to Text raises this event, including one made in code, so Modificato becomes
        ' True both for typing and for values written by the form itself.
        Modificato = True
    End Sub

    'VENDITA 2 LABEL AL CLICK
    Private Sub LabelListinoVendita2Imponibile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita2Imponibile.Click
        ' Hiding the label and moving focus to the price box makes a click on the label behave
        ' like a click into the box. GotFocus hides the label again, so the order of these two
        ' lines does not matter.
        LabelListinoVendita2Imponibile.Visible = False
        PrezzoVendita2.Focus()
    End Sub

    'VENDITA 2 LABEL GOT FOCUS
    Private Sub PrezzoVendita2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita2.GotFocus
        ' Entering the box always hides its label, whichever way focus arrived (mouse, Tab or the
        ' label click).
        LabelListinoVendita2Imponibile.Visible = False
        ' Existing text is selected so that typing replaces the whole price. An empty box has
        ' nothing to select.
        If PrezzoVendita2.Text <> "" Then PrezzoVendita2.SelectAll()
    End Sub

    'VENDITA 2 LABEL LOST FOCUS
    Private Sub PrezzoVendita2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita2.LostFocus
        ' On leaving, the label comes back only if the box was left empty. Unlike TextChanged,
        ' this handler does not touch Modificato, because it changes nothing but visibility.
        If PrezzoVendita2.Text = "" Then
            LabelListinoVendita2Imponibile.Visible = True
        Else
            LabelListinoVendita2Imponibile.Visible = False
        End If
    End Sub

    'VENDITA 2 LABEL TEXT CHANGED
    Private Sub PrezzoVendita2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita2.TextChanged
        'Richiesta del cliente
        If PrezzoVendita2.Text = "" And PrezzoVendita2.Focused = False Then
            ' Same rule as for the first price: the label is visible only for an empty box without
            ' focus, so clearing the box from code shows it again.
            LabelListinoVendita2Imponibile.Visible = True
        Else
            LabelListinoVendita2Imponibile.Visible = False
        End If
        ' Sets the shared modified flag for the second sale price.
        Modificato = True
    End Sub

    'VENDITA 3 LABEL AL CLICK
    Private Sub LabelListinoVendita3Imponibile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita3Imponibile.Click
        ' Turns a click on the third price's label into focus on its text box.
        LabelListinoVendita3Imponibile.Visible = False
        PrezzoVendita3.Focus()
    End Sub

    'VENDITA 3 LABEL GOT FOCUS
    Private Sub PrezzoVendita3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita3.GotFocus
        LabelListinoVendita3Imponibile.Visible = False
        ' Text is selected only when there is some, so typing overwrites the previous third price.
        If PrezzoVendita3.Text <> "" Then PrezzoVendita3.SelectAll()
    End Sub

    'VENDITA 3 LABEL LOST FOCUS
    Private Sub PrezzoVendita3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita3.LostFocus
        ' Restores the label for the third price only when the box was left blank.
        If PrezzoVendita3.Text = "" Then
            LabelListinoVendita3Imponibile.Visible = True
        Else
            LabelListinoVendita3Imponibile.Visible = False
        End If
    End Sub

    'VENDITA 3 LABEL TEXT CHANGED
    Private Sub PrezzoVendita3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita3.TextChanged
        'Richiesta del cliente
        If PrezzoVendita3.Text = "" And PrezzoVendita3.Focused = False Then
            ' The Focused test stops the label from reappearing while the user is clearing the box
            ' with the keyboard. It reappears on LostFocus instead.
            LabelListinoVendita3Imponibile.Visible = True
        Else
            LabelListinoVendita3Imponibile.Visible = False
        End If
        ' Marks the item as modified, whatever set the new text.
        Modificato = True
    End Sub

    'VENDITA 4 LABEL AL CLICK
    Private Sub LabelListinoVendita4Imponibile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita4Imponibile.Click
        ' The fourth price label hands focus to its box. GotFocus then keeps the label hidden
        ' while editing.
        LabelListinoVendita4Imponibile.Visible = False
        PrezzoVendita4.Focus()
    End Sub

    'VENDITA 4 LABEL GOT FOCUS
    Private Sub PrezzoVendita4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita4.GotFocus
        LabelListinoVendita4Imponibile.Visible = False
        ' SelectAll on entry means a new value replaces the old one instead of being appended to
        ' it.
        If PrezzoVendita4.Text <> "" Then PrezzoVendita4.SelectAll()
    End Sub

    'VENDITA 4 LABEL LOST FOCUS
    Private Sub PrezzoVendita4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita4.LostFocus
        ' An empty fourth price shows its label again once focus leaves.
        If PrezzoVendita4.Text = "" Then
            LabelListinoVendita4Imponibile.Visible = True
        Else
            LabelListinoVendita4Imponibile.Visible = False
        End If
    End Sub

    'VENDITA 4 LABEL TEXT CHANGED
    Private Sub PrezzoVendita4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita4.TextChanged
        'Richiesta del cliente
        If PrezzoVendita4.Text = "" And PrezzoVendita4.Focused = False Then
            ' The label is shown only when the text is empty and the box is not focused. For
            ' example, clearing the field from code while the user is elsewhere shows it at once.
            LabelListinoVendita4Imponibile.Visible = True
        Else
            LabelListinoVendita4Imponibile.Visible = False
        End If
        ' Any edit of the fourth price sets Modificato.
        Modificato = True
    End Sub

    'VENDITA 5 LABEL AL CLICK
    Private Sub LabelListinoVendita5Imponibile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita5Imponibile.Click
        ' Clicking the fifth price label moves the user straight into the fifth price box.
        LabelListinoVendita5Imponibile.Visible = False
        PrezzoVendita5.Focus()
    End Sub

    'VENDITA 5 LABEL GOT FOCUS
    Private Sub PrezzoVendita5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita5.GotFocus
        LabelListinoVendita5Imponibile.Visible = False
        ' Existing fifth price text is selected on entry so it can be retyped in one go.
        If PrezzoVendita5.Text <> "" Then PrezzoVendita5.SelectAll()
    End Sub

    'VENDITA 5 LABEL LOST FOCUS
    Private Sub PrezzoVendita5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita5.LostFocus
        ' The fifth price label returns only for a blank box.
        If PrezzoVendita5.Text = "" Then
            LabelListinoVendita5Imponibile.Visible = True
        Else
            LabelListinoVendita5Imponibile.Visible = False
        End If
    End Sub

    'VENDITA 5 LABEL TEXT CHANGED
    Private Sub PrezzoVendita5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita5.TextChanged
        'Richiesta del cliente
        If PrezzoVendita5.Text = "" And PrezzoVendita5.Focused = False Then
            ' Applies the empty-and-unfocused rule to the fifth sale price.
            LabelListinoVendita5Imponibile.Visible = True
        Else
            LabelListinoVendita5Imponibile.Visible = False
        End If
        ' Sets the modified flag for the fifth sale price.
        Modificato = True
    End Sub

    'ACQUISTO LABEL AL CLICK
    Private Sub LabelListinoAcquistoIvato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoAcquistoIvato.Click
        ' The purchase price (VAT included) follows the same label-and-box pattern as the sale
        ' prices. Here the label hides itself and gives focus to the box.
        LabelListinoAcquistoIvato.Visible = False
        PrezzoAcquistoIvaInclusa.Focus()
    End Sub

    'ACQUISTO LABEL GOT FOCUS
    Private Sub PrezzoAcquistoIvaInclusa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoAcquistoIvaInclusa.GotFocus
        ' Entering the VAT-inclusive purchase price hides its label.
        LabelListinoAcquistoIvato.Visible = False
        ' Selects the current purchase price so that typing replaces it.
        If PrezzoAcquistoIvaInclusa.Text <> "" Then PrezzoAcquistoIvaInclusa.SelectAll()
    End Sub

    'ACQUISTO LABEL LOST FOCUS
    Private Sub PrezzoAcquistoIvaInclusa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoAcquistoIvaInclusa.LostFocus
        ' A blank VAT-inclusive purchase price brings its label back when focus leaves.
        If PrezzoAcquistoIvaInclusa.Text = "" Then
            LabelListinoAcquistoIvato.Visible = True
        Else
            LabelListinoAcquistoIvato.Visible = False
        End If
    End Sub

    'ACQUISTO LABEL TEXT CHANGED
    Private Sub PrezzoAcquistoIvaInclusa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoAcquistoIvaInclusa.TextChanged
        'Richiesta del cliente
        If PrezzoAcquistoIvaInclusa.Text = "" And PrezzoAcquistoIvaInclusa.Focused = False Then
            ' The label is visible only for an empty, unfocused VAT-inclusive purchase price,
            ' including after a change made from code.
            LabelListinoAcquistoIvato.Visible = True
        Else
            LabelListinoAcquistoIvato.Visible = False
        End If
        ' Editing the VAT-inclusive purchase price marks the item as modified.
        Modificato = True
    End Sub

    'VENDITA 1 LABEL AL CLICK
    Private Sub LabelListinoVendita1Ivato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita1Ivato.Click
        ' From here on, the five sale prices with VAT included each repeat the same four handlers,
        ' with the "Ivato" labels paired to the IvaInclusa boxes.
        LabelListinoVendita1Ivato.Visible = False
        PrezzoVendita1IvaInclusa.Focus()
    End Sub

    'VENDITA 1 LABEL GOT FOCUS
    Private Sub PrezzoVendita1IvaInclusa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita1IvaInclusa.GotFocus
        ' Focus on the first VAT-inclusive sale price hides its label.
        LabelListinoVendita1Ivato.Visible = False
        ' Selects any existing value so that typing overwrites it.
        If PrezzoVendita1IvaInclusa.Text <> "" Then PrezzoVendita1IvaInclusa.SelectAll()
    End Sub

    'VENDITA 1 LABEL LOST FOCUS
    Private Sub PrezzoVendita1IvaInclusa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita1IvaInclusa.LostFocus
        ' Shows the label again only when the first VAT-inclusive price was left empty.
        If PrezzoVendita1IvaInclusa.Text = "" Then
            LabelListinoVendita1Ivato.Visible = True
        Else
            LabelListinoVendita1Ivato.Visible = False
        End If
    End Sub

    'VENDITA 1 LABEL TEXT CHANGED
    Private Sub PrezzoVendita1IvaInclusa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita1IvaInclusa.TextChanged
        'Richiesta del cliente
        If PrezzoVendita1IvaInclusa.Text = "" And PrezzoVendita1IvaInclusa.Focused = False Then
            ' The empty-and-unfocused check also covers text cleared from code.
            LabelListinoVendita1Ivato.Visible = True
        Else
            LabelListinoVendita1Ivato.Visible = False
        End If
        ' Any change to this price sets Modificato.
        Modificato = True
    End Sub

    'VENDITA 2 LABEL AL CLICK
    Private Sub LabelListinoVendita2Ivato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita2Ivato.Click
        ' Redirects a click on the label to the second VAT-inclusive price box.
        LabelListinoVendita2Ivato.Visible = False
        PrezzoVendita2IvaInclusa.Focus()
    End Sub

    'VENDITA 2 LABEL GOT FOCUS
    Private Sub PrezzoVendita2IvaInclusa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita2IvaInclusa.GotFocus
        LabelListinoVendita2Ivato.Visible = False
        ' Selects the existing second VAT-inclusive price on entry.
        If PrezzoVendita2IvaInclusa.Text <> "" Then PrezzoVendita2IvaInclusa.SelectAll()
    End Sub

    'VENDITA 2 LABEL LOST FOCUS
    Private Sub PrezzoVendita2IvaInclusa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita2IvaInclusa.LostFocus
        ' Leaving the box empty shows its label again.
        If PrezzoVendita2IvaInclusa.Text = "" Then
            LabelListinoVendita2Ivato.Visible = True
        Else
            LabelListinoVendita2Ivato.Visible = False
        End If
    End Sub

    'VENDITA 2 LABEL TEXT CHANGED
    Private Sub PrezzoVendita2IvaInclusa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita2IvaInclusa.TextChanged
        'Richiesta del cliente
        If PrezzoVendita2IvaInclusa.Text = "" And PrezzoVendita2IvaInclusa.Focused = False Then
            ' The label is shown only if the box is empty and does not have focus.
            LabelListinoVendita2Ivato.Visible = True
        Else
            LabelListinoVendita2Ivato.Visible = False
        End If
        ' Marks the item as changed.
        Modificato = True
    End Sub

    'VENDITA 3 LABEL AL CLICK
    Private Sub LabelListinoVendita3Ivato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita3Ivato.Click
        ' A click on the label moves focus to the third VAT-inclusive price.
        LabelListinoVendita3Ivato.Visible = False
        PrezzoVendita3IvaInclusa.Focus()
    End Sub

    'VENDITA 3 LABEL GOT FOCUS
    Private Sub PrezzoVendita3IvaInclusa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita3IvaInclusa.GotFocus
        LabelListinoVendita3Ivato.Visible = False
        ' The existing value is selected for replacement. An empty box is left as is.
        If PrezzoVendita3IvaInclusa.Text <> "" Then PrezzoVendita3IvaInclusa.SelectAll()
    End Sub

    'VENDITA 3 LABEL LOST FOCUS
    Private Sub PrezzoVendita3IvaInclusa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita3IvaInclusa.LostFocus
        ' The label reappears only for an empty third VAT-inclusive price.
        If PrezzoVendita3IvaInclusa.Text = "" Then
            LabelListinoVendita3Ivato.Visible = True
        Else
            LabelListinoVendita3Ivato.Visible = False
        End If
    End Sub

    'VENDITA 3 LABEL TEXT CHANGED
    Private Sub PrezzoVendita3IvaInclusa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita3IvaInclusa.TextChanged
        'Richiesta del cliente
        If PrezzoVendita3IvaInclusa.Text = "" And PrezzoVendita3IvaInclusa.Focused = False Then
            ' The label follows the text even when no focus change happens.
            LabelListinoVendita3Ivato.Visible = True
        Else
            LabelListinoVendita3Ivato.Visible = False
        End If
        ' Sets Modificato for this price.
        Modificato = True
    End Sub

    'VENDITA 4 LABEL AL CLICK
    Private Sub LabelListinoVendita4Ivato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita4Ivato.Click
        ' Focuses the fourth VAT-inclusive price when its label is clicked.
        LabelListinoVendita4Ivato.Visible = False
        PrezzoVendita4IvaInclusa.Focus()
    End Sub

    'VENDITA 4 LABEL GOT FOCUS
    Private Sub PrezzoVendita4IvaInclusa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita4IvaInclusa.GotFocus
        LabelListinoVendita4Ivato.Visible = False
        ' Selecting the text lets one typed value replace the fourth VAT-inclusive price.
        If PrezzoVendita4IvaInclusa.Text <> "" Then PrezzoVendita4IvaInclusa.SelectAll()
    End Sub

    'VENDITA 4 LABEL LOST FOCUS
    Private Sub PrezzoVendita4IvaInclusa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita4IvaInclusa.LostFocus
        ' The label is restored only when the box is blank on exit.
        If PrezzoVendita4IvaInclusa.Text = "" Then
            LabelListinoVendita4Ivato.Visible = True
        Else
            LabelListinoVendita4Ivato.Visible = False
        End If
    End Sub

    'VENDITA 4 LABEL TEXT CHANGED
    Private Sub PrezzoVendita4IvaInclusa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita4IvaInclusa.TextChanged
        'Richiesta del cliente
        If PrezzoVendita4IvaInclusa.Text = "" And PrezzoVendita4IvaInclusa.Focused = False Then
            ' Same empty-and-unfocused rule as the other price boxes.
            LabelListinoVendita4Ivato.Visible = True
        Else
            LabelListinoVendita4Ivato.Visible = False
        End If
        ' Marks the item as modified.
        Modificato = True
    End Sub

    'VENDITA 5 LABEL AL CLICK
    Private Sub LabelListinoVendita5Ivato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelListinoVendita5Ivato.Click
        ' Focuses the fifth VAT-inclusive price when its label is clicked.
        LabelListinoVendita5Ivato.Visible = False
        PrezzoVendita5IvaInclusa.Focus()
    End Sub

    'VENDITA 5 LABEL GOT FOCUS
    Private Sub PrezzoVendita5IvaInclusa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita5IvaInclusa.GotFocus
        LabelListinoVendita5Ivato.Visible = False
        ' Selects the existing fifth VAT-inclusive price on entry.
        If PrezzoVendita5IvaInclusa.Text <> "" Then PrezzoVendita5IvaInclusa.SelectAll()
    End Sub

    'VENDITA 5 LABEL LOST FOCUS
    Private Sub PrezzoVendita5IvaInclusa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrezzoVendita5IvaInclusa.LostFocus
        ' The label returns for a blank fifth VAT-inclusive price.
        If PrezzoVendita5IvaInclusa.Text = "" Then
            LabelListinoVendita5Ivato.Visible = True
        Else
            LabelListinoVendita5Ivato.Visible = False
        End If
    End Sub

    'VENDITA 5 LABEL TEXT CHANGED
    Private Sub PrezzoVendita5IvaInclusa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoVendita5IvaInclusa.TextChanged
        'Richiesta del cliente
        If PrezzoVendita5IvaInclusa.Text = "" And PrezzoVendita5IvaInclusa.Focused = False Then
            ' The label is visible only while the box is empty and not focused.
            LabelListinoVendita5Ivato.Visible = True
        Else
            LabelListinoVendita5Ivato.Visible = False
        End If
        ' Any edit of the fifth VAT-inclusive price sets Modificato.
        Modificato = True
    End Sub

    Private Sub Codice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.GotFocus
        ' Code and description share one caption. While the code box has focus, the caption names
        ' only that field.
        LabelCodiceDescrizione.Text = "Codice"
    End Sub

    Private Sub Codice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.LostFocus
        ' Moving from Codice to Descrizione raises this LostFocus before Descrizione's GotFocus,
        ' so the caption ends up as "Descrizione" rather than the combined text.
        LabelCodiceDescrizione.Text = "Codice    /    Descrizione"
    End Sub

    'Richiesta del cliente
    Private Sub Codice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.TextChanged
        ' Any change to the item code sets the shared modified flag.
        Modificato = True
    End Sub

    Private Sub Descrizione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Descrizione.GotFocus
        ' While the description box has focus, the shared caption names only the description.
        LabelCodiceDescrizione.Text = "Descrizione"
    End Sub

    Private Sub Descrizione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Descrizione.LostFocus
        ' Writes the same combined caption as Codice_LostFocus, so it is restored whichever of the
        ' two fields focus leaves.
        LabelCodiceDescrizione.Text = "Codice    /    Descrizione"
    End Sub

    'Richiesta del cliente
    Private Sub Descrizione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Descrizione.TextChanged
        ' Any change to the description sets the shared modified flag.
        Modificato = True
    End Sub

#End Region

    Private Sub ArticoloAttivo_CheckedChanged(sender As Object, e As EventArgs) Handles ArticoloAttivo.CheckedChanged
        ' Caption and colour follow the check state: green "Articolo Attivo" when checked, maroon
        ' "Articolo non Attivo" otherwise. This handler does not set Modificato.
        If ArticoloAttivo.Checked = True Then
            ArticoloAttivo.ForeColor = Color.Green
            ArticoloAttivo.Text = "Articolo Attivo"
        Else
            ArticoloAttivo.ForeColor = Color.Maroon
            ArticoloAttivo.Text = "Articolo non Attivo"
        End If
    End Sub

    Private Sub InfoCodiciCarburanti_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles InfoCodiciCarburanti.LinkClicked
        ' Shows the four fuel codes that CodiceFatturaPA_TextChanged puts into
        ' ValoreCodiceFatturaPA, each with its description. The link is visible only while
        ' CodiceFatturaPA is "CARB".
        MsgBox("Codici carburanti:" & vbNewLine & """27101245"" (Benzina senza piombo ottani => 95 e < 98)" & vbNewLine & """27101249"" (Benzina senza piombo ottani => 98)" & vbNewLine & """27101943"" (Olii da gas aventi tenore, in peso, di zolfo inferiore o uguale a 0,001%)" & vbNewLine & """27102011"" (Olio da gas denaturato tenore in peso di zolfo nell'olio da gas =< 0,001%)", MsgBoxStyle.Information)
    End Sub

    Private Sub CodiceFatturaPA_TextChanged(sender As Object, e As EventArgs) Handles CodiceFatturaPA.TextChanged
        ' Every change of the code first clears the list, the chosen value and the info link. Any
        ' edit therefore discards a value picked earlier, even if the code ends up as "CARB"
        ' again.
        ValoreCodiceFatturaPA.Items.Clear()
        ValoreCodiceFatturaPA.Text = ""
        InfoCodiciCarburanti.Visible = False
        ' The comparison ignores case, so "carb" or "Carb" also fills the list. "CARBX" or "CAR"
        ' leaves it empty, and the info link stays hidden.
        If UCase(CodiceFatturaPA.Text) = UCase("CARB") Then
            ' These four items are the same codes listed in the InfoCodiciCarburanti message.
            ValoreCodiceFatturaPA.Items.Add("27101245")
            ValoreCodiceFatturaPA.Items.Add("27101249")
            ValoreCodiceFatturaPA.Items.Add("27101943")
            ValoreCodiceFatturaPA.Items.Add("27102011")
            InfoCodiciCarburanti.Visible = True
        End If
    End Sub

    Private Sub UM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UM.SelectedIndexChanged
        ' The calculated-field group is usable only once a unit is chosen. For example, UM "KG"
        ' gives the caption "KG 1 =".
        If UM.Text <> "" Then
            GroupBoxCampoCalcolato.Enabled = True
            LabelCampoCalcolato.Text = UM.Text & " 1 ="
        Else
            ' With no unit, the group is disabled and its caption is blanked, so no stale unit
            ' stays on screen.
            GroupBoxCampoCalcolato.Enabled = False
            LabelCampoCalcolato.Text = ""
        End If
    End Sub

    Private Sub ValoreCampoCalcolato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ValoreCampoCalcolato.KeyPress
        ' Asc gives the character code of the key pressed. 46 is '.', which is replaced with ','
        ' (Chr(44)), so a decimal point typed on the keypad reaches the box as a comma.
        Dim c As Int16 = Asc(e.KeyChar)
        If c = 46 Then e.KeyChar = Chr(44) ' punto --> virgola ...
        ' 13 is Enter. Marking it handled stops the text box from processing the key, which avoids
        ' the system beep.
        If c = 13 Then e.Handled = True 'invio...non suona il beep
    End Sub

    Private Sub Etichette_Click(sender As Object, e As EventArgs) Handles Etichette.Click
        ' The form's Name is stored in the global before the dialog opens, so the label-printing
        ' form can read who called it.
        g_ChiChiamaStampaEtichetteNEW = Name
        ' Disposing the default instance first means that the next reference to
        ' F_StampaEtichetteNEW creates a fresh form. Each click therefore opens the dialog in its
        ' initial state.
        F_StampaEtichetteNEW.Dispose()
        ' ShowDialog is modal, so this form waits until the label-printing window is closed.
        F_StampaEtichetteNEW.ShowDialog()
    End Sub

#Region "Eventi controlli sconti"

    ''' <summary>
    ''' The discount text boxes reuse the placeholder-label pattern of the price boxes. Here a click
    ''' on the purchase discount label hands focus to its box.
    ''' </summary>
    Private Sub LabelListinoAcquistoScontoTEXT_Click(sender As Object, e As EventArgs) Handles LabelListinoAcquistoScontoTEXT.Click
        LabelListinoAcquistoScontoTEXT.Visible = False
        ScontoAcquistoTEXT.Focus()
    End Sub

    Private Sub ScontoAcquistoTEXT_GotFocus(sender As Object, e As EventArgs) Handles ScontoAcquistoTEXT.GotFocus
        ' Entering the purchase discount hides its label and selects any existing text.
        LabelListinoAcquistoScontoTEXT.Visible = False
        If ScontoAcquistoTEXT.Text <> "" Then ScontoAcquistoTEXT.SelectAll()
    End Sub

    Private Sub ScontoAcquistoTEXT_LostFocus(sender As Object, e As EventArgs) Handles ScontoAcquistoTEXT.LostFocus
        ' Visibility is decided on the raw text, before it is normalized below.
        If ScontoAcquistoTEXT.Text = "" Then
            LabelListinoAcquistoScontoTEXT.Visible = True
        Else
            LabelListinoAcquistoScontoTEXT.Visible = False
        End If
        ' The box is rewritten with the normalized text. This assignment raises TextChanged, which
        ' can set Modificato even when the user only tabbed through the field.
        ScontoAcquistoTEXT.Text = PulisciStringaCampoScontoTEXT(ScontoAcquistoTEXT.Text)
        If ScontoAcquistoTEXT.Text <> "" Then
            ' Only a non-empty normalized discount is converted. The percentage computed from the
            ' text becomes the content of Sconto1Acquisto.
            Sconto1Acquisto.Text = CalcolaValorePercentualeDaTesto(ScontoAcquistoTEXT.Text)
        Else
            ' A blank discount text clears the numeric discount too, so the two fields never
            ' disagree after the user leaves the box.
            Sconto1Acquisto.Text = ""
        End If

    End Sub

    Private Sub ScontoAcquistoTEXT_TextChanged(sender As Object, e As EventArgs) Handles ScontoAcquistoTEXT.TextChanged
        ' Same empty-and-unfocused rule as the price boxes.
        If ScontoAcquistoTEXT.Text = "" And ScontoAcquistoTEXT.Focused = False Then
            LabelListinoAcquistoScontoTEXT.Visible = True
        Else
            LabelListinoAcquistoScontoTEXT.Visible = False
        End If
        ' Marks the item as modified for any change to the purchase discount text.
        Modificato = True
    End Sub

    Private Sub LabelListinoVendita1ScontoTEXT_Click(sender As Object, e As EventArgs) Handles LabelListinoVendita1ScontoTEXT.Click
        ' Clicking the first sale discount label focuses its box.
        LabelListinoVendita1ScontoTEXT.Visible = False
        ScontoVendita1TEXT.Focus()
    End Sub

    Private Sub ScontoVendita1TEXT_GotFocus(sender As Object, e As EventArgs) Handles ScontoVendita1TEXT.GotFocus
        LabelListinoVendita1ScontoTEXT.Visible = False
        ' Selects the existing first sale discount on entry so it can be retyped.
        If ScontoVendita1TEXT.Text <> "" Then ScontoVendita1TEXT.SelectAll()
    End Sub

    Private Sub ScontoVendita1TEXT_LostFocus(sender As Object, e As EventArgs) Handles ScontoVendita1TEXT.LostFocus
        ' The label is decided on the raw text, before normalization.
        If ScontoVendita1TEXT.Text = "" Then
            LabelListinoVendita1ScontoTEXT.Visible = True
        Else
            LabelListinoVendita1ScontoTEXT.Visible = False
        End If
        ' Normalizes the first sale discount before it is converted.
        ScontoVendita1TEXT.Text = PulisciStringaCampoScontoTEXT(ScontoVendita1TEXT.Text)
        If ScontoVendita1TEXT.Text <> "" Then
            ' The converted percentage from the discount text goes into Sconto1Vendita1.
            Sconto1Vendita1.Text = CalcolaValorePercentualeDaTesto(ScontoVendita1TEXT.Text)
        Else
            ' An empty discount text also clears Sconto1Vendita1.
            Sconto1Vendita1.Text = ""
        End If

    End Sub

    Private Sub ScontoVendita1TEXT_TextChanged(sender As Object, e As EventArgs) Handles ScontoVendita1TEXT.TextChanged
        ' The label is shown only for an empty, unfocused first sale discount.
        If ScontoVendita1TEXT.Text = "" And ScontoVendita1TEXT.Focused = False Then
            LabelListinoVendita1ScontoTEXT.Visible = True
        Else
            LabelListinoVendita1ScontoTEXT.Visible = False
        End If
        ' Sets the modified flag.
        Modificato = True
    End Sub

    Private Sub LabelListinoVendita2ScontoTEXT_Click(sender As Object, e As EventArgs) Handles LabelListinoVendita2ScontoTEXT.Click
        ' Clicking the second sale discount label focuses its box.
        LabelListinoVendita2ScontoTEXT.Visible = False
        ScontoVendita2TEXT.Focus()
    End Sub

    Private Sub ScontoVendita2TEXT_GotFocus(sender As Object, e As EventArgs) Handles ScontoVendita2TEXT.GotFocus
        LabelListinoVendita2ScontoTEXT.Visible = False
        ' Selects any existing second sale discount on entry.
        If ScontoVendita2TEXT.Text <> "" Then ScontoVendita2TEXT.SelectAll()
    End Sub

    Private Sub ScontoVendita2TEXT_LostFocus(sender As Object, e As EventArgs) Handles ScontoVendita2TEXT.LostFocus
        ' The label is restored only when the box is left blank.
        If ScontoVendita2TEXT.Text = "" Then
            LabelListinoVendita2ScontoTEXT.Visible = True
        Else
            LabelListinoVendita2ScontoTEXT.Visible = False
        End If
        ' The text is normalized first, so the emptiness test below applies to the cleaned value.
        ScontoVendita2TEXT.Text = PulisciStringaCampoScontoTEXT(ScontoVendita2TEXT.Text)
        If ScontoVendita2TEXT.Text <> "" Then
            ' Fills Sconto1Vendita2 from the cleaned discount text.
            Sconto1Vendita2.Text = CalcolaValorePercentualeDaTesto(ScontoVendita2TEXT.Text)
        Else
            ' A blank discount clears Sconto1Vendita2.
            Sconto1Vendita2.Text = ""
        End If
    End Sub

    Private Sub ScontoVendita2TEXT_TextChanged(sender As Object, e As EventArgs) Handles ScontoVendita2TEXT.TextChanged
        ' Same visibility rule as the other discount boxes.
        If ScontoVendita2TEXT.Text = "" And ScontoVendita2TEXT.Focused = False Then
            LabelListinoVendita2ScontoTEXT.Visible = True
        Else
            LabelListinoVendita2ScontoTEXT.Visible = False
        End If
        ' Marks the item as changed.
        Modificato = True
    End Sub

    Private Sub LabelListinoVendita3ScontoTEXT_Click(sender As Object, e As EventArgs) Handles LabelListinoVendita3ScontoTEXT.Click
        ' Clicking the third sale discount label focuses its box.
        LabelListinoVendita3ScontoTEXT.Visible = False
        ScontoVendita3TEXT.Focus()
    End Sub

    Private Sub ScontoVendita3TEXT_GotFocus(sender As Object, e As EventArgs) Handles ScontoVendita3TEXT.GotFocus
        LabelListinoVendita3ScontoTEXT.Visible = False
        ' Selects the existing third sale discount on entry.
        If ScontoVendita3TEXT.Text <> "" Then ScontoVendita3TEXT.SelectAll()
    End Sub

    Private Sub ScontoVendita3TEXT_LostFocus(sender As Object, e As EventArgs) Handles ScontoVendita3TEXT.LostFocus
        ' Label visibility follows the text as it was before cleaning.
        If ScontoVendita3TEXT.Text = "" Then
            LabelListinoVendita3ScontoTEXT.Visible = True
        Else
            LabelListinoVendita3ScontoTEXT.Visible = False
        End If
        ' Normalizes the third sale discount text.
        ScontoVendita3TEXT.Text = PulisciStringaCampoScontoTEXT(ScontoVendita3TEXT.Text)
        If ScontoVendita3TEXT.Text <> "" Then
            ' Sconto1Vendita3 receives the percentage calculated from the cleaned text.
            Sconto1Vendita3.Text = CalcolaValorePercentualeDaTesto(ScontoVendita3TEXT.Text)
        Else
            ' Keeps Sconto1Vendita3 empty when no discount text is left.
            Sconto1Vendita3.Text = ""
        End If
    End Sub

    Private Sub ScontoVendita3TEXT_TextChanged(sender As Object, e As EventArgs) Handles ScontoVendita3TEXT.TextChanged
        ' The label is shown for an empty third sale discount without focus.
        If ScontoVendita3TEXT.Text = "" And ScontoVendita3TEXT.Focused = False Then
            LabelListinoVendita3ScontoTEXT.Visible = True
        Else
            LabelListinoVendita3ScontoTEXT.Visible = False
        End If
        ' Sets Modificato.
        Modificato = True
    End Sub

    Private Sub LabelListinoVendita4ScontoTEXT_Click(sender As Object, e As EventArgs) Handles LabelListinoVendita4ScontoTEXT.Click
        ' Clicking the fourth sale discount label focuses its box.
        LabelListinoVendita4ScontoTEXT.Visible = False
        ScontoVendita4TEXT.Focus()
    End Sub

    Private Sub ScontoVendita4TEXT_GotFocus(sender As Object, e As EventArgs) Handles ScontoVendita4TEXT.GotFocus
        LabelListinoVendita4ScontoTEXT.Visible = False
        ' Selects the existing fourth sale discount on entry.
        If ScontoVendita4TEXT.Text <> "" Then ScontoVendita4TEXT.SelectAll()
    End Sub

    Private Sub ScontoVendita4TEXT_LostFocus(sender As Object, e As EventArgs) Handles ScontoVendita4TEXT.LostFocus
        ' The label is shown again only for a blank box.
        If ScontoVendita4TEXT.Text = "" Then
            LabelListinoVendita4ScontoTEXT.Visible = True
        Else
            LabelListinoVendita4ScontoTEXT.Visible = False
        End If
        ' Cleans the fourth sale discount text before conversion.
        ScontoVendita4TEXT.Text = PulisciStringaCampoScontoTEXT(ScontoVendita4TEXT.Text)
        If ScontoVendita4TEXT.Text <> "" Then
            ' Writes the computed percentage into Sconto1Vendita4.
            Sconto1Vendita4.Text = CalcolaValorePercentualeDaTesto(ScontoVendita4TEXT.Text)
        Else
            ' An empty discount text blanks Sconto1Vendita4.
            Sconto1Vendita4.Text = ""
        End If
    End Sub

    Private Sub ScontoVendita4TEXT_TextChanged(sender As Object, e As EventArgs) Handles ScontoVendita4TEXT.TextChanged
        ' Applies the empty-and-unfocused rule.
        If ScontoVendita4TEXT.Text = "" And ScontoVendita4TEXT.Focused = False Then
            LabelListinoVendita4ScontoTEXT.Visible = True
        Else
            LabelListinoVendita4ScontoTEXT.Visible = False
        End If
        ' Marks the item as modified.
        Modificato = True
    End Sub

    Private Sub LabelListinoVendita5ScontoTEXT_Click(sender As Object, e As EventArgs) Handles LabelListinoVendita5ScontoTEXT.Click
        ' Clicking the fifth sale discount label focuses its box.
        LabelListinoVendita5ScontoTEXT.Visible = False
        ScontoVendita5TEXT.Focus()
    End Sub

    Private Sub ScontoVendita5TEXT_GotFocus(sender As Object, e As EventArgs) Handles ScontoVendita5TEXT.GotFocus
        LabelListinoVendita5ScontoTEXT.Visible = False
        ' Selects the existing fifth sale discount on entry.
        If ScontoVendita5TEXT.Text <> "" Then ScontoVendita5TEXT.SelectAll()
    End Sub

    Private Sub ScontoVendita5TEXT_LostFocus(sender As Object, e As EventArgs) Handles ScontoVendita5TEXT.LostFocus
        ' The label is restored for a blank fifth sale discount.
        If ScontoVendita5TEXT.Text = "" Then
            LabelListinoVendita5ScontoTEXT.Visible = True
        Else
            LabelListinoVendita5ScontoTEXT.Visible = False
        End If
        ' Normalizes the fifth sale discount text.
        ScontoVendita5TEXT.Text = PulisciStringaCampoScontoTEXT(ScontoVendita5TEXT.Text)
        If ScontoVendita5TEXT.Text <> "" Then
            ' Fills Sconto1Vendita5 from the cleaned text.
            Sconto1Vendita5.Text = CalcolaValorePercentualeDaTesto(ScontoVendita5TEXT.Text)
        Else
            ' A blank discount clears Sconto1Vendita5.
            Sconto1Vendita5.Text = ""
        End If
    End Sub

    Private Sub ScontoVendita5TEXT_TextChanged(sender As Object, e As EventArgs) Handles ScontoVendita5TEXT.TextChanged
        ' The label is visible only for an empty, unfocused box.
        If ScontoVendita5TEXT.Text = "" And ScontoVendita5TEXT.Focused = False Then
            LabelListinoVendita5ScontoTEXT.Visible = True
        Else
            LabelListinoVendita5ScontoTEXT.Visible = False
        End If
        ' Sets the shared modified flag.
        Modificato = True
    End Sub

    Private Sub ScontoAcquistoTEXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ScontoAcquistoTEXT.KeyPress
        ' Discount text uses the same key handling as ValoreCampoCalcolato: '.' (46) becomes ','
        ' (44), and Enter (13) is swallowed.
        Dim c As Int16 = Asc(e.KeyChar)
        If c = 46 Then e.KeyChar = Chr(44) ' punto --> virgola ...
        If c = 13 Then e.Handled = True 'invio...non suona il beep
        ' Convert.ToInt32 on the char gives the same code 13 for Enter, so Enter ends up handled
        ' either way.
        If Convert.ToInt32(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ScontoVendita1TEXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ScontoVendita1TEXT.KeyPress
        ' The first sale discount maps '.' to ',' and suppresses Enter.
        Dim c As Int16 = Asc(e.KeyChar)
        If c = 46 Then e.KeyChar = Chr(44) ' punto --> virgola ...
        If c = 13 Then e.Handled = True 'invio...non suona il beep
        If Convert.ToInt32(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ScontoVendita2TEXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ScontoVendita2TEXT.KeyPress
        ' The second sale discount gets the same key mapping.
        Dim c As Int16 = Asc(e.KeyChar)
        If c = 46 Then e.KeyChar = Chr(44) ' punto --> virgola ...
        If c = 13 Then e.Handled = True 'invio...non suona il beep
        If Convert.ToInt32(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ScontoVendita3TEXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ScontoVendita3TEXT.KeyPress
        ' The third sale discount gets the same key mapping.
        Dim c As Int16 = Asc(e.KeyChar)
        If c = 46 Then e.KeyChar = Chr(44) ' punto --> virgola ...
        If c = 13 Then e.Handled = True 'invio...non suona il beep
        If Convert.ToInt32(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ScontoVendita4TEXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ScontoVendita4TEXT.KeyPress
        ' The fourth sale discount gets the same key mapping, with Enter marked handled so the box
        ' does not beep.
        Dim c As Int16 = Asc(e.KeyChar)
        If c = 46 Then e.KeyChar = Chr(44) ' punto --> virgola ...
        If c = 13 Then e.Handled = True 'invio...non suona il beep
        If Convert.ToInt32(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

#End Region

End Class
