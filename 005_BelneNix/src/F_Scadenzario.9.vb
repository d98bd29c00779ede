' Drives the placeholder labels over the Anagrafiche search boxes and the ID search box, plus the
' search, refresh, reset and print buttons of the due-dates form. A placeholder label is hidden
' when its box gets focus or the label is clicked, and shown again when the box is empty and
' unfocused. Searching for an anagrafica goes through F_CercaInGriglia, which is opened modally;
' the request and the chosen record pass through shared g_ globals, and the chosen record is then
' copied into the Anagrafica boxes before the grid is reloaded. Printing also uses globals,
' handing the report name and the current query to the preview form.
Imports System.Drawing.Printing
Imports System.Data.Odbc


Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The Focused test keeps the label hidden while the user deletes text inside the box, and
    ''' shows it again when the box is cleared while unfocused, for example by code.
    ''' </summary>
    Private Sub Campo1Anagrafiche_TextChanged(sender As Object, e As System.EventArgs) Handles Campo1Anagrafiche.TextChanged
        If Campo1Anagrafiche.Text = "" And Campo1Anagrafiche.Focused = False Then
            LabelCampo1Anagrafiche.Visible = True
        Else
            LabelCampo1Anagrafiche.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' The label sits over the text box and takes the click, so it is hidden first and focus is
    ''' moved into the box; the box's GotFocus handler then hides it as well.
    ''' </summary>
    Private Sub LabelCampo2Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo2Anagrafiche.Click
        LabelCampo2Anagrafiche.Visible = False
        Campo2Anagrafiche.Focus()
    End Sub
    ''' <summary>
    ''' Shows the label again only when the user leaves the box empty: clicking in, typing nothing
    ''' and pressing Tab brings the placeholder back, while "abc" keeps it hidden.
    ''' </summary>
    Private Sub Campo2Anagrafiche_LostFocus(sender As Object, e As EventArgs) Handles Campo2Anagrafiche.LostFocus
        If Campo2Anagrafiche.Text = "" Then
            LabelCampo2Anagrafiche.Visible = True
        Else
            LabelCampo2Anagrafiche.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same rule as field 1: an empty, unfocused box shows its label, and every other case hides
    ''' it.
    ''' </summary>
    Private Sub Campo2Anagrafiche_TextChanged(sender As Object, e As EventArgs) Handles Campo2Anagrafiche.TextChanged
        If Campo2Anagrafiche.Text = "" And Campo2Anagrafiche.Focused = False Then
            LabelCampo2Anagrafiche.Visible = True
        Else
            LabelCampo2Anagrafiche.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Field 3 follows the same click, lost-focus and text-changed pattern as field 2.
    ''' </summary>
    Private Sub LabelCampo3Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo3Anagrafiche.Click
        LabelCampo3Anagrafiche.Visible = False
        Campo3Anagrafiche.Focus()
    End Sub
    Private Sub Campo3Anagrafiche_LostFocus(sender As Object, e As EventArgs) Handles Campo3Anagrafiche.LostFocus
        If Campo3Anagrafiche.Text = "" Then
            LabelCampo3Anagrafiche.Visible = True
        Else
            LabelCampo3Anagrafiche.Visible = False
        End If
    End Sub
    Private Sub Campo3Anagrafiche_TextChanged(sender As Object, e As EventArgs) Handles Campo3Anagrafiche.TextChanged
        If Campo3Anagrafiche.Text = "" And Campo3Anagrafiche.Focused = False Then
            LabelCampo3Anagrafiche.Visible = True
        Else
            LabelCampo3Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Field 4 uses the same overlay pattern as field 2.
    ''' </summary>
    Private Sub LabelCampo4Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo4Anagrafiche.Click
        LabelCampo4Anagrafiche.Visible = False
        Campo4Anagrafiche.Focus()
    End Sub
    Private Sub Campo4Anagrafiche_LostFocus(sender As Object, e As EventArgs) Handles Campo4Anagrafiche.LostFocus
        If Campo4Anagrafiche.Text = "" Then
            LabelCampo4Anagrafiche.Visible = True
        Else
            LabelCampo4Anagrafiche.Visible = False
        End If
    End Sub
    Private Sub Campo4Anagrafiche_TextChanged(sender As Object, e As EventArgs) Handles Campo4Anagrafiche.TextChanged
        If Campo4Anagrafiche.Text = "" And Campo4Anagrafiche.Focused = False Then
            LabelCampo4Anagrafiche.Visible = True
        Else
            LabelCampo4Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Field 5 uses the same overlay pattern as field 2.
    ''' </summary>
    Private Sub LabelCampo5Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo5Anagrafiche.Click
        LabelCampo5Anagrafiche.Visible = False
        Campo5Anagrafiche.Focus()
    End Sub
    Private Sub Campo5Anagrafiche_LostFocus(sender As Object, e As EventArgs) Handles Campo5Anagrafiche.LostFocus
        If Campo5Anagrafiche.Text = "" Then
            LabelCampo5Anagrafiche.Visible = True
        Else
            LabelCampo5Anagrafiche.Visible = False
        End If
    End Sub
    Private Sub Campo5Anagrafiche_TextChanged(sender As Object, e As EventArgs) Handles Campo5Anagrafiche.TextChanged
        If Campo5Anagrafiche.Text = "" And Campo5Anagrafiche.Focused = False Then
            LabelCampo5Anagrafiche.Visible = True
        Else
            LabelCampo5Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Field 6 uses the same overlay pattern as field 2.
    ''' </summary>
    Private Sub LabelCampo6Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo6Anagrafiche.Click
        LabelCampo6Anagrafiche.Visible = False
        Campo6Anagrafiche.Focus()
    End Sub
    Private Sub Campo6Anagrafiche_LostFocus(sender As Object, e As EventArgs) Handles Campo6Anagrafiche.LostFocus
        If Campo6Anagrafiche.Text = "" Then
            LabelCampo6Anagrafiche.Visible = True
        Else
            LabelCampo6Anagrafiche.Visible = False
        End If
    End Sub
    Private Sub Campo6Anagrafiche_TextChanged(sender As Object, e As EventArgs) Handles Campo6Anagrafiche.TextChanged
        If Campo6Anagrafiche.Text = "" And Campo6Anagrafiche.Focused = False Then
            LabelCampo6Anagrafiche.Visible = True
        Else
            LabelCampo6Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Field 7 uses the same overlay pattern as field 2.
    ''' </summary>
    Private Sub LabelCampo7Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo7Anagrafiche.Click
        LabelCampo7Anagrafiche.Visible = False
        Campo7Anagrafiche.Focus()
    End Sub
    Private Sub Campo7Anagrafiche_LostFocus(sender As Object, e As EventArgs) Handles Campo7Anagrafiche.LostFocus
        If Campo7Anagrafiche.Text = "" Then
            LabelCampo7Anagrafiche.Visible = True
        Else
            LabelCampo7Anagrafiche.Visible = False
        End If
    End Sub
    Private Sub Campo7Anagrafiche_TextChanged(sender As Object, e As EventArgs) Handles Campo7Anagrafiche.TextChanged
        If Campo7Anagrafiche.Text = "" And Campo7Anagrafiche.Focused = False Then
            LabelCampo7Anagrafiche.Visible = True
        Else
            LabelCampo7Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Field 8 uses the same overlay pattern as field 2.
    ''' </summary>
    Private Sub LabelCampo8Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo8Anagrafiche.Click
        LabelCampo8Anagrafiche.Visible = False
        Campo8Anagrafiche.Focus()
    End Sub
    Private Sub Campo8Anagrafiche_LostFocus(sender As Object, e As EventArgs) Handles Campo8Anagrafiche.LostFocus
        If Campo8Anagrafiche.Text = "" Then
            LabelCampo8Anagrafiche.Visible = True
        Else
            LabelCampo8Anagrafiche.Visible = False
        End If
    End Sub
    Private Sub Campo8Anagrafiche_TextChanged(sender As Object, e As EventArgs) Handles Campo8Anagrafiche.TextChanged
        If Campo8Anagrafiche.Text = "" And Campo8Anagrafiche.Focused = False Then
            LabelCampo8Anagrafiche.Visible = True
        Else
            LabelCampo8Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Field 9 uses the same overlay pattern as field 2.
    ''' </summary>
    Private Sub LabelCampo9Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo9Anagrafiche.Click
        LabelCampo9Anagrafiche.Visible = False
        Campo9Anagrafiche.Focus()
    End Sub
    Private Sub Campo9Anagrafiche_LostFocus(sender As Object, e As EventArgs) Handles Campo9Anagrafiche.LostFocus
        If Campo9Anagrafiche.Text = "" Then
            LabelCampo9Anagrafiche.Visible = True
        Else
            LabelCampo9Anagrafiche.Visible = False
        End If
    End Sub
    Private Sub Campo9Anagrafiche_TextChanged(sender As Object, e As EventArgs) Handles Campo9Anagrafiche.TextChanged
        If Campo9Anagrafiche.Text = "" And Campo9Anagrafiche.Focused = False Then
            LabelCampo9Anagrafiche.Visible = True
        Else
            LabelCampo9Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The ID search box uses the same overlay pattern: clicking its label hides the label and
    ''' moves focus into IDRicerca.
    ''' </summary>
    Private Sub LabelID_Click(sender As Object, e As EventArgs) Handles LabelID.Click
        LabelID.Visible = False
        IDRicerca.Focus()
    End Sub
    Private Sub IDRicerca_LostFocus(sender As Object, e As EventArgs) Handles IDRicerca.LostFocus
        If IDRicerca.Text = "" Then
            LabelID.Visible = True
        Else
            LabelID.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' With the Focused check, clearing IDRicerca while it is unfocused shows "LabelID" again, and
    ''' typing keeps it hidden.
    ''' </summary>
    Private Sub IDRicerca_TextChanged(sender As System.Object, e As System.EventArgs) Handles IDRicerca.TextChanged
        If IDRicerca.Text = "" And IDRicerca.Focused = False Then
            LabelID.Visible = True
        Else
            LabelID.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Focus can arrive by Tab without any click on the label, so each GotFocus hides its
    ''' placeholder directly.
    ''' </summary>
    Private Sub Campo1Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1Anagrafiche.GotFocus
        LabelCampo1Anagrafiche.Visible = False
    End Sub
    Private Sub Campo2Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2Anagrafiche.GotFocus
        LabelCampo2Anagrafiche.Visible = False
    End Sub
    Private Sub Campo3Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3Anagrafiche.GotFocus
        LabelCampo3Anagrafiche.Visible = False
    End Sub
    Private Sub Campo4Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4Anagrafiche.GotFocus
        LabelCampo4Anagrafiche.Visible = False
    End Sub
    Private Sub Campo5Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5Anagrafiche.GotFocus
        LabelCampo5Anagrafiche.Visible = False
    End Sub
    Private Sub Campo6Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo6Anagrafiche.GotFocus
        LabelCampo6Anagrafiche.Visible = False
    End Sub
    Private Sub Campo7Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo7Anagrafiche.GotFocus
        LabelCampo7Anagrafiche.Visible = False
    End Sub
    Private Sub Campo8Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo8Anagrafiche.GotFocus
        LabelCampo8Anagrafiche.Visible = False
    End Sub
    Private Sub Campo9Anagrafiche_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo9Anagrafiche.GotFocus
        LabelCampo9Anagrafiche.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the shared result globals before the dialog opens, so a result left over from an
    ''' earlier search cannot be taken as a new selection; an index of 0 means nothing was chosen.
    ''' </summary>
    Private Sub CercaAnagrafica_Click(sender As System.Object, e As System.EventArgs) Handles CercaAnagrafica.Click
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""
        ' Disposing the default instance makes the next ShowDialog build a new form instance, so
        ' no state from a previous dialog is reused.
        F_CercaInGriglia.Dispose()
        ' Tells the search dialog which table to search and seeds it with the text already typed
        ' in Anagrafica.
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = Anagrafica.Text
        ' ShowDialog blocks until the dialog closes, so the lines below read the result globals
        ' only after the user has picked a record or cancelled.
        F_CercaInGriglia.ShowDialog()
        ' Clears the search text so a later opening of the dialog does not inherit this search
        ' string.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        ' A non-zero index means a record was chosen. For example, index 42 with code "C01" and
        ' name "Rossi" fills CodiceAnagrafica with "C01", Anagrafica with "Rossi" and
        ' IndiceAnagrafica with "42".
        If g_IndiceRicercato <> 0 Then
            IndiceAnagrafica.Text = ""
            CodiceAnagrafica.Text = ""
            Anagrafica.Text = ""
            CodiceAnagrafica.Text = g_Descrizione1Ricercata
            Anagrafica.Text = g_Descrizione2Ricercata
            IndiceAnagrafica.Text = CStr(g_IndiceRicercato)
            ' Reloads the grid only after all three Anagrafica boxes hold the chosen record; when
            ' the dialog is cancelled, neither the boxes nor the grid change.
            AggiornaGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid with whatever filters are set on the form at the moment.
    ''' </summary>
    Private Sub Cerca_Click(sender As System.Object, e As System.EventArgs) Handles Cerca.Click
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' The button caption sets its style. "Modifica" gets a light blue background, "Nuova" takes
    ''' the background of SaldaScadenze, and both get bold Arial 9; any other caption leaves the
    ''' look unchanged.
    ''' </summary>
    Private Sub InserisciScadenza_TextChanged(sender As Object, e As EventArgs) Handles InserisciScadenza.TextChanged

        Select Case InserisciScadenza.Text


            Case "Modifica"
                InserisciScadenza.BackColor = Color.FromArgb(197, 216, 231)
                InserisciScadenza.Font = New Font("Arial", 9, FontStyle.Bold)


            Case "Nuova"

                InserisciScadenza.BackColor = SaldaScadenze.BackColor
                InserisciScadenza.Font = New Font("Arial", 9, FontStyle.Bold)

        End Select

    End Sub

    ''' <summary>
    ''' Clears both the Dal/Al date range and the Mese/Anno filters together. The grid is not
    ''' reloaded here.
    ''' </summary>
    Private Sub ResetDalAl_Click(sender As Object, e As EventArgs) Handles ResetDalAl.Click
        Dal.Text = ""
        Al.Text = ""
        Mese.Text = ""
        Anno.Text = ""
    End Sub

    ''' <summary>
    ''' The report name and the current query are placed in globals before the preview form is
    ''' shown, so they are already set when it opens.
    ''' </summary>
    Private Sub Stampa_Click(sender As Object, e As EventArgs) Handles Stampa.Click
        g_ReportStampa = "StampaScadenzario"
        g_QuerySelezioneReport = QuerySelezioneGenerale
        ' Show is not modal, so the wait cursor covers only the creation and display of the
        ' preview form and is restored as soon as Show returns, not when the preview is closed.
        Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Cursor = Cursors.Default
    End Sub

End Class
