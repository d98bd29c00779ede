' This part of the label-print configuration form keeps a live preview current: nearly every
' handler here only calls AggiornaAnteprima whenever a row's text, font, size, bold, italic,
' visibility or vertical option changes, or the barcode text, type, position or size changes.
' Other handlers enable the barcode-size group only for the barcode type and set the Salva and
' Cancella buttons from the Indice value. CaricaNomiEtichette refills the Indice and NomeEtichetta
' lists in parallel from TabellaVariabiliNEW through the shared ConnessioneDB, raising the
' NonFareSelectChangeNomeEtichetta flag while the name box is rebuilt.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Partial Public Class F_StampaEtichetteNEWConfigurazione
    Inherits System.Windows.Forms.Form


    Private Sub AltezzaAnteprima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AltezzaAnteprima.LostFocus
        ' Val keeps only the leading number of the text, and the result is written back as text,
        ' so "12abc" becomes "12" and "abc" or an empty box becomes "0".
        AltezzaAnteprima.Text = Val(AltezzaAnteprima.Text)
    End Sub

    ''' <summary>
    ''' Each of the following font, size, bold and italic handlers does nothing but redraw the
    ''' preview, so the preview always reflects the control's state after the change.
    ''' </summary>
    Private Sub FontRiga1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontRiga1.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub DimensioneRiga1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneRiga1.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub FontRiga2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontRiga2.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub DimensioneRiga2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneRiga2.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub FontRiga3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontRiga3.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub DimensioneRiga3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneRiga3.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub FontRiga4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontRiga4.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub DimensioneRiga4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneRiga4.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub FontRiga5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontRiga5.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub DimensioneRiga5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneRiga5.SelectedIndexChanged
        AggiornaAnteprima()
    End Sub

    Private Sub GrassettoRiga1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrassettoRiga1.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub CorsivoRiga1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CorsivoRiga1.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub GrassettoRiga2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrassettoRiga2.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub CorsivoRiga2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CorsivoRiga2.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub GrassettoRiga3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrassettoRiga3.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub CorsivoRiga3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CorsivoRiga3.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub GrassettoRiga4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrassettoRiga4.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub CorsivoRiga4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CorsivoRiga4.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub GrassettoRiga5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrassettoRiga5.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub CorsivoRiga5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CorsivoRiga5.MouseUp
        AggiornaAnteprima()
    End Sub

    ''' <summary>
    ''' KeyUp fires after the key has already changed the box's text, so the preview redraws with
    ''' the new content as the user types.
    ''' </summary>
    Private Sub Riga1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Riga1.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub Riga2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Riga2.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub Riga3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Riga3.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub Riga4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Riga4.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub Riga5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Riga5.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub CodiceABarre_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceABarre.KeyUp
        AggiornaAnteprima()
    End Sub

    ''' <summary>
    ''' Visibility and barcode option controls also only redraw the preview, so AggiornaAnteprima
    ''' must read every setting itself each time.
    ''' </summary>
    Private Sub VisualizzaRiga1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaRiga1.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub VisualizzaRiga2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaRiga2.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub VisualizzaRiga3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaRiga3.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub VisualizzaRiga4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaRiga4.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub VisualizzaRiga5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaRiga5.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub VisualizzaCodiceABarre_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaCodiceABarre.MouseUp
        AggiornaAnteprima()
    End Sub

    ''' <summary>
    ''' TextChanged also catches pasted or code-set text that raises no KeyUp, so typing in this box
    ''' triggers both this handler and CodiceABarre_KeyUp.
    ''' </summary>
    Private Sub CodiceABarre_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceABarre.TextChanged
        AggiornaAnteprima()
    End Sub

    Private Sub TipoQRCode_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TipoQRCode.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub TipoBarcode_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TipoBarcode.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub XBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XBarcode.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub YBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles YBarcode.KeyUp
        AggiornaAnteprima()
    End Sub


    Private Sub AltezzaBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AltezzaBarcode.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub LarghezzaBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LarghezzaBarcode.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub SoloBarcode_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloBarcode.MouseUp
        AggiornaAnteprima()
    End Sub

    ''' <summary>
    ''' The vertical options for each row only redraw the preview.
    ''' </summary>
    Private Sub Riga1Verticale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Riga1Verticale.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub Riga2Verticale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Riga2Verticale.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub Riga3Verticale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Riga3Verticale.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub Riga4Verticale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Riga4Verticale.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub Riga5Verticale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Riga5Verticale.MouseUp
        AggiornaAnteprima()
    End Sub

    ''' <summary>
    ''' Both type handlers read TipoBarcode.Checked, not their own sender, so whichever fires first,
    ''' the size group ends up enabled only when the linear barcode is chosen and disabled for the
    ''' QR code.
    ''' </summary>
    Private Sub TipoBarcode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoBarcode.CheckedChanged
        GroupBoxDimensioniBarcode.Enabled = TipoBarcode.Checked
    End Sub

    ''' <summary>
    ''' Same rule as the barcode handler, so switching to the QR code also disables the size group.
    ''' </summary>
    Private Sub TipoQRCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoQRCode.CheckedChanged
        GroupBoxDimensioniBarcode.Enabled = TipoBarcode.Checked
    End Sub

    ''' <summary>
    ''' Indice decides whether the form is creating or editing a label.
    ''' </summary>
    Private Sub Indice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indice.TextChanged
        ' Any runtime error skips the failing statement and carries on instead of stopping the
        ' handler.
        On Error Resume Next

        ' Val gives 0 for empty, non-numeric or "0" text, so all of these count as a new label:
        ' "Crea" shown, delete off. For example "7" gives 7, so the button reads "Salva" and
        ' Cancella is enabled.
        If Val(Indice.Text) = 0 Then
            Salva.Text = "Crea"
            Cancella.Enabled = False
        Else
            Salva.Text = "Salva"
            Cancella.Enabled = True
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Clears the fields and redraws an empty preview before moving focus to the name. Focus is
    ''' moved only when the name group is enabled, because focusing inside a disabled group would
    ''' not work.
    ''' </summary>
    Private Sub Nuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nuova.Click
        PulisciCampi()
        AggiornaAnteprima()
        If GroupBoxNomeEtichetta.Enabled = True Then
            NomeEtichetta.Focus()
        End If
        ' The flag is reset last so later name selections are no longer flagged.
        NonFareSelectChangeNomeEtichetta = False
    End Sub

    ''' <summary>
    ''' Both combo lists are filled in the same order, so position n in Indice pairs with position n
    ''' in NomeEtichetta. Position 0 is a blank entry in each.
    ''' </summary>
    Public Sub CaricaNomiEtichette()
        On Error Resume Next
        Dim Mysql_Comando As New MySqlCommand
        Dim Mysql_Reader As MySqlDataReader
        Dim vecchio_testo As String

        ' The current text is saved and restored around Items.Clear so that clearing the list does
        ' not lose the value shown. Restoring it raises Indice_TextChanged, which sets the button
        ' state again.
        vecchio_testo = Indice.Text
        Indice.Text = ""
        Indice.Items.Clear()
        Indice.Text = vecchio_testo

        ' The flag stays True only while the name box is emptied, cleared and restored, then drops
        ' back to False.
        NonFareSelectChangeNomeEtichetta = True
        vecchio_testo = NomeEtichetta.Text
        NomeEtichetta.Text = ""
        NomeEtichetta.Items.Clear()
        NomeEtichetta.Text = vecchio_testo
        NonFareSelectChangeNomeEtichetta = False

        ' The blank entries go first in both lists so they stay aligned and the user can select no
        ' label.
        Indice.Items.Add("")
        NomeEtichetta.Items.Add("")
        ' Each label is stored as a TabellaVariabiliNEW row with this fixed variable name.
        ' Ordering by Indice keeps the two lists in the same order.
        g_Comando = "Select * FROM TabellaVariabiliNEW WHERE NomeVariabile = 'F_StampaEtichetteNEW_NomeEtichetta' ORDER BY Indice "
        Mysql_Comando.CommandText = g_Comando
        Mysql_Comando.Connection = ConnessioneDB
        ' ExecuteReader needs ConnessioneDB to be open already. If it fails, Resume Next leaves
        ' both lists holding only the blank entries.
        Mysql_Reader = Mysql_Comando.ExecuteReader()
        If Mysql_Reader.HasRows = True Then
            Do While Mysql_Reader.Read
                ' Each row adds IndiceTEXT to one list and ValoreString to the other in the same
                ' loop pass, keeping the pairs together.
                Indice.Items.Add(Mysql_Reader("IndiceTEXT"))
                NomeEtichetta.Items.Add(Mysql_Reader("ValoreString"))
            Loop
        End If
        ' The reader must be closed before the same MySQL connection can run another command.
        Mysql_Reader.Close()

        ' Turns off the Resume Next error handling before the method returns.
        On Error GoTo 0
    End Sub

End Class
