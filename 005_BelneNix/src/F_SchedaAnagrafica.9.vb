' Code for part of a Windows form: a check that a new field name is not already in use, handlers
' that switch the buttons between create mode and edit mode, and change handlers that raise the
' form-level Modificato flag. ControllaNomeCampi takes a candidate name and shows a message and
' returns False when a label caption or a control name in the five scanned containers already uses
' it. Indice_TextChanged and Codice_TextChanged both set Cancella and CopiaAnagrafica from
' Val(Indice.Text), so whichever fires last decides that state. The code CLIGEN overrides that
' state and disables saving.
Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if NomeDaAssegnare clashes with no label caption and no control name among
    ''' the direct children of TabPage4, TabPage1, GroupBox1, GroupBox13 and GroupBox9. Comparisons
    ''' ignore case. Controls nested deeper than one level in these containers are not visited.
    ''' </summary>
    Function ControllaNomeCampi(ByVal NomeDaAssegnare As String, ByVal NomeOggettoSelezionato As String) As Boolean
        Dim i As Object
        ControllaNomeCampi = True
        ' First pass compares label captions. A label whose name equals NomeOggettoSelezionato is
        ' skipped, so giving the selected label back its current caption does not count as a
        ' clash.
        For Each i In Me.TabPage4.Controls
            ' The type test uses the short type name, so only controls whose runtime class is
            ' named Label match. Both sides of And are always evaluated. Members are reached
            ' late-bound through Object.
            If i.GetType().Name = "Label" And UCase(i.name) <> UCase(NomeOggettoSelezionato) Then
                ' The last character of the caption is dropped before comparing. For example, the
                ' caption "Telefono:" becomes "TELEFONO", which matches NomeDaAssegnare "telefono"
                ' and rejects the name.
                If UCase(Mid(i.text, 1, Len(i.text) - 1)) = UCase(NomeDaAssegnare) Then
                    MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!", MsgBoxStyle.Critical)
                    ControllaNomeCampi = False
                    ' The jump to x leaves the loops at once, so the result stays False and only
                    ' one message is shown.
                    GoTo x
                End If
            End If
        Next

        For Each i In Me.TabPage1.Controls
            If i.GetType().Name = "Label" And UCase(i.name) <> UCase(NomeOggettoSelezionato) Then
                If UCase(Mid(i.text, 1, Len(i.text) - 1)) = UCase(NomeDaAssegnare) Then
                    MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!", MsgBoxStyle.Critical)
                    ControllaNomeCampi = False
                    GoTo x
                End If
            End If
        Next

        For Each i In Me.GroupBox1.Controls
            If i.GetType().Name = "Label" And UCase(i.name) <> UCase(NomeOggettoSelezionato) Then
                If UCase(Mid(i.text, 1, Len(i.text) - 1)) = UCase(NomeDaAssegnare) Then
                    MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!", MsgBoxStyle.Critical)
                    ControllaNomeCampi = False
                    GoTo x
                End If
            End If
        Next

        For Each i In Me.GroupBox13.Controls
            If i.GetType().Name = "Label" And UCase(i.name) <> UCase(NomeOggettoSelezionato) Then
                If UCase(Mid(i.text, 1, Len(i.text) - 1)) = UCase(NomeDaAssegnare) Then
                    MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!", MsgBoxStyle.Critical)
                    ControllaNomeCampi = False
                    GoTo x
                End If
            End If
        Next

        For Each i In Me.GroupBox9.Controls
            If i.GetType().Name = "Label" And UCase(i.name) <> UCase(NomeOggettoSelezionato) Then
                If UCase(Mid(i.text, 1, Len(i.text) - 1)) = UCase(NomeDaAssegnare) Then
                    MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!", MsgBoxStyle.Critical)
                    ControllaNomeCampi = False
                    GoTo x
                End If
            End If
        Next

        ' This point is reached only when no caption matched. The second pass then checks control
        ' names.
        ControllaNomeCampi = True

        For Each i In Me.TabPage4.Controls
            ' Every control type is checked here, and the selected object is not excluded. A
            ' candidate equal to any existing control's Name is rejected, including the selected
            ' control's own name.
            If UCase(i.name) = UCase(NomeDaAssegnare) Then
                MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!",
                       MsgBoxStyle.Critical)
                ControllaNomeCampi = False
                GoTo x
            End If
        Next

        For Each i In Me.TabPage1.Controls
            If UCase(i.name) = UCase(NomeDaAssegnare) Then
                MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!",
                       MsgBoxStyle.Critical)
                ControllaNomeCampi = False
                GoTo x
            End If
        Next

        For Each i In Me.GroupBox1.Controls
            If UCase(i.name) = UCase(NomeDaAssegnare) Then
                MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!",
                       MsgBoxStyle.Critical)
                ControllaNomeCampi = False
                GoTo x
            End If
        Next

        For Each i In Me.GroupBox13.Controls
            If UCase(i.name) = UCase(NomeDaAssegnare) Then
                MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!",
                       MsgBoxStyle.Critical)
                ControllaNomeCampi = False
                GoTo x
            End If
        Next

        For Each i In Me.GroupBox9.Controls
            If UCase(i.name) = UCase(NomeDaAssegnare) Then
                MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!",
                       MsgBoxStyle.Critical)
                ControllaNomeCampi = False
                GoTo x
            End If
        Next
' The single exit point shared by every rejection and by the success path.
x:
    End Function
    Private Sub Indice_TextChanged(sender As System.Object, e As System.EventArgs) Handles Indice.TextChanged
        ' Errors in the body are suppressed, and error handling is reset to none before leaving.
        On Error Resume Next

        ' Val returns 0 for an empty or non-numeric index. For example, "" gives 0, which means
        ' create mode: no delete, copy or attachments, and Codice is editable. "15" gives edit
        ' mode, where Codice is locked.
        If Val(Indice.Text) = 0 Then
            Salva.Text = "Crea"
            Cancella.Enabled = False
            CopiaAnagrafica.Visible = False
            Allegati.Enabled = False
            Codice.Enabled = True
        Else
            Salva.Text = "Salva"
            Cancella.Enabled = True
            CopiaAnagrafica.Visible = True
            Allegati.Enabled = True
            Codice.Enabled = False
        End If
        ' The button that inserts the record into a document appears only when the form was opened
        ' from a document and the record has a nonzero index.
        If g_AnagraficaRichiamataDaDocumento = True And Val(Indice.Text) <> 0 Then
            InserisciAnagraficaInDocumento.Visible = True
        Else
            InserisciAnagraficaInDocumento.Visible = False
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Any code edit marks the record as changed, including text set from code.
    ''' </summary>
    Private Sub Codice_TextChanged(sender As System.Object, e As System.EventArgs) Handles Codice.TextChanged
        Modificato = True

        ' The comparison is case-sensitive, so only the exact text CLIGEN locks saving and
        ' deleting. Exit Sub skips the index-based step below.
        If Codice.Text = "CLIGEN" Then
            Salva.Enabled = False
            Cancella.Enabled = False
            CopiaAnagrafica.Visible = False
            Exit Sub
        Else
            ' Any other code re-enables saving, which undoes the CLIGEN lock once the text
            ' changes.
            Salva.Enabled = True
        End If

        ' This repeats the delete and copy rule from Indice_TextChanged so that leaving CLIGEN
        ' restores the right state. Allegati and the Salva caption are left as they were.
        If Val(Indice.Text) <> 0 Then
            Cancella.Enabled = True
            CopiaAnagrafica.Visible = True
        Else
            Cancella.Enabled = False
            CopiaAnagrafica.Visible = False
        End If
    End Sub

    Private Sub Attiva_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Attiva.CheckedChanged
        Modificato = True
        ' The caption and colour follow the check state, and setting the check from code marks the
        ' record as changed as well.
        If Attiva.Checked = True Then
            Attiva.ForeColor = Color.Green
            Attiva.Text = "Anagrafica Attiva"
        Else
            Attiva.ForeColor = Color.Maroon
            Attiva.Text = "Anagrafica non Attiva"
        End If
    End Sub

    ''' <summary>
    ''' Each handler from here to the end of the class only sets Modificato. Any edit to these
    ''' fields, including text assigned from code, since that also raises TextChanged, marks the
    ''' record as changed.
    ''' </summary>
    Private Sub Maschio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Maschio.CheckedChanged
        Modificato = True
    End Sub

    Private Sub Femmina_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Femmina.CheckedChanged
        Modificato = True
    End Sub

    Private Sub Cognome_TextChanged(sender As System.Object, e As System.EventArgs) Handles Cognome.TextChanged
        Modificato = True
    End Sub

    Private Sub Nome_TextChanged(sender As System.Object, e As System.EventArgs) Handles Nome.TextChanged
        Modificato = True
    End Sub

    Private Sub Indirizzo_TextChanged(sender As System.Object, e As System.EventArgs) Handles Indirizzo.TextChanged
        Modificato = True
    End Sub

    Private Sub Cap_TextChanged(sender As System.Object, e As System.EventArgs) Handles Cap.TextChanged
        Modificato = True
    End Sub

    Private Sub Comune_TextChanged(sender As System.Object, e As System.EventArgs) Handles Comune.TextChanged
        Modificato = True
    End Sub

    Private Sub Provincia_TextChanged(sender As System.Object, e As System.EventArgs) Handles Provincia.TextChanged
        Modificato = True
    End Sub

    Private Sub Stato_TextChanged(sender As System.Object, e As System.EventArgs) Handles Stato.TextChanged
        Modificato = True
    End Sub

    Private Sub DataNascita_TextChanged(sender As System.Object, e As System.EventArgs) Handles DataNascita.TextChanged
        Modificato = True
    End Sub

    Private Sub LuogoNascita_TextChanged(sender As System.Object, e As System.EventArgs) Handles LuogoNascita.TextChanged
        Modificato = True
    End Sub

    Private Sub StatoNascita_TextChanged(sender As System.Object, e As System.EventArgs) Handles StatoNascita.TextChanged
        Modificato = True
    End Sub

    Private Sub Note_TextChanged(sender As System.Object, e As System.EventArgs) Handles Note.TextChanged
        Modificato = True
    End Sub

    Private Sub RiferimentoPersona_TextChanged(sender As System.Object, e As System.EventArgs) Handles RiferimentoPersona.TextChanged
        Modificato = True
    End Sub

    Private Sub TelefonoCasa_TextChanged(sender As System.Object, e As System.EventArgs) Handles TelefonoCasa.TextChanged
        Modificato = True
    End Sub

    Private Sub TelefonoUfficio_TextChanged(sender As System.Object, e As System.EventArgs) Handles TelefonoUfficio.TextChanged
        Modificato = True
    End Sub

    Private Sub CellularePrivato_TextChanged(sender As System.Object, e As System.EventArgs) Handles CellularePrivato.TextChanged
        Modificato = True
    End Sub

    Private Sub CellulareUfficio_TextChanged(sender As System.Object, e As System.EventArgs) Handles CellulareUfficio.TextChanged
        Modificato = True
    End Sub

    Private Sub Fax_TextChanged(sender As System.Object, e As System.EventArgs) Handles Fax.TextChanged
        Modificato = True
    End Sub

    Private Sub Email1_TextChanged(sender As System.Object, e As System.EventArgs) Handles Email1.TextChanged
        Modificato = True
    End Sub

    Private Sub Email2_TextChanged(sender As System.Object, e As System.EventArgs) Handles Email2.TextChanged
        Modificato = True
    End Sub

    Private Sub SitoWeb1_TextChanged(sender As System.Object, e As System.EventArgs) Handles SitoWeb1.TextChanged
        Modificato = True
    End Sub

    Private Sub SitoWeb2_TextChanged(sender As System.Object, e As System.EventArgs) Handles SitoWeb2.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Campo1 to Campo9 follow the same rule: every change to their text sets Modificato and does
    ''' nothing else.
    ''' </summary>
    Private Sub Campo1_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo1.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo2_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo2.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo3_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo3.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo4_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo4.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo5_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo5.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo6_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo6.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo7_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo7.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo8_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo8.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo9_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo9.TextChanged
        Modificato = True
    End Sub

End Class
