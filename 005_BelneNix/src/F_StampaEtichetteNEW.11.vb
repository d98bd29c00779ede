' Fills the label grid GrigliaEtichette from the destination rows in Griglia and sets up the
' choices that shape each label. Each label has five text lines, and each line takes the source
' column named in one of the TipoColonnaRiga1–5 combos. CaricaSelezionePredefinitaTipologieCombo
' presets those combos, and TipoColonnaBarcode, from TabellaVariabiliNEW, choosing the stored
' defaults by the caller name in g_ChiChiamaStampaEtichetteNEW. The combos must hold their values
' before InserisciDestinazioneDocumento runs, because it reads them for every row. Column 5 of
' each label row holds a copy count, which the count button adds up, while the configuration
' buttons reopen the configuration dialog and keep the NomeEtichetta/Indice selection.
Imports MySql.Data.MySqlClient

Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one label row for each Griglia row whose first column is not blank; a row with a
    ''' blank first column is skipped even if its other columns hold data. Existing label rows are
    ''' kept, so calling this twice adds the same destinations twice.
    ''' </summary>
    Public Sub InserisciDestinazioneDocumento()
        For Count = 0 To (Griglia.RowCount - 1)
            If Trim(Griglia.Rows(Count).Cells(0).FormattedValue) <> "" Then
                ' The code treats the grid's empty new-row entry as its last row, so after Add the
                ' row just added sits at RowCount - 2, and every write below targets that index.
                GrigliaEtichette.Rows.Add()
                ' Under Mono the added row takes the current cell and its editor, which would overwrite
                ' the first value when it closes: it is closed first.
                GrigliaEtichette.CurrentCell = Nothing

                ' Each of the five Select Case blocks fills one label line, cells 0 to 4, from the
                ' source column named in its combo: Destinazione 0, Indirizzo 1, Cap 2, Comune 3,
                ' Provincia 4, Nazione 5, Telefono 6, Note 7. If a combo's text matches none of
                ' these cases, that line stays empty.
                Select Case TipoColonnaRiga1.Text
                    Case "Destinazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(0).FormattedValue
                    Case "Indirizzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(1).FormattedValue
                    Case "Cap"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(2).FormattedValue
                    Case "Comune"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(3).FormattedValue
                    Case "Provincia"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(4).FormattedValue
                    Case "Cap Comune (Pr.)"
                        ' Joins three columns into one line: source cells 2, 3 and 4 holding
                        ' "12345", "Town" and "XY" give "12345 Town (XY)". When all three are
                        ' blank the result is " ()", which is not empty, so a row using this
                        ' choice is never removed by the check below.
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(2).FormattedValue & " " & Griglia.Rows(Count).Cells(3).FormattedValue & " (" & Griglia.Rows(Count).Cells(4).FormattedValue & ")"
                    Case "Nazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(5).FormattedValue
                    Case "Telefono"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(6).FormattedValue
                    Case "Note"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(Count).Cells(7).FormattedValue
                End Select

                ' Same mapping as the first line, written into label cell 1.
                Select Case TipoColonnaRiga2.Text
                    Case "Destinazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(0).FormattedValue
                    Case "Indirizzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(1).FormattedValue
                    Case "Cap"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(2).FormattedValue
                    Case "Comune"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(3).FormattedValue
                    Case "Provincia"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(4).FormattedValue
                    Case "Cap Comune (Pr.)"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(2).FormattedValue & " " & Griglia.Rows(Count).Cells(3).FormattedValue & " (" & Griglia.Rows(Count).Cells(4).FormattedValue & ")"
                    Case "Nazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(5).FormattedValue
                    Case "Telefono"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(6).FormattedValue
                    Case "Note"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(Count).Cells(7).FormattedValue
                End Select

                ' Same mapping, written into label cell 2.
                Select Case TipoColonnaRiga3.Text
                    Case "Destinazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(0).FormattedValue
                    Case "Indirizzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(1).FormattedValue
                    Case "Cap"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(2).FormattedValue
                    Case "Comune"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(3).FormattedValue
                    Case "Provincia"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(4).FormattedValue
                    Case "Cap Comune (Pr.)"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(2).FormattedValue & " " & Griglia.Rows(Count).Cells(3).FormattedValue & " (" & Griglia.Rows(Count).Cells(4).FormattedValue & ")"
                    Case "Nazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(5).FormattedValue
                    Case "Telefono"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(6).FormattedValue
                    Case "Note"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(Count).Cells(7).FormattedValue
                End Select

                ' Same mapping, written into label cell 3.
                Select Case TipoColonnaRiga4.Text
                    Case "Destinazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(0).FormattedValue
                    Case "Indirizzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(1).FormattedValue
                    Case "Cap"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(2).FormattedValue
                    Case "Comune"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(3).FormattedValue
                    Case "Provincia"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(4).FormattedValue
                    Case "Cap Comune (Pr.)"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(2).FormattedValue & " " & Griglia.Rows(Count).Cells(3).FormattedValue & " (" & Griglia.Rows(Count).Cells(4).FormattedValue & ")"
                    Case "Nazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(5).FormattedValue
                    Case "Telefono"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(6).FormattedValue
                    Case "Note"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(Count).Cells(7).FormattedValue
                End Select

                ' Same mapping, written into label cell 4.
                Select Case TipoColonnaRiga5.Text
                    Case "Destinazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(0).FormattedValue
                    Case "Indirizzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(1).FormattedValue
                    Case "Cap"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(2).FormattedValue
                    Case "Comune"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(3).FormattedValue
                    Case "Provincia"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(4).FormattedValue
                    Case "Cap Comune (Pr.)"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(2).FormattedValue & " " & Griglia.Rows(Count).Cells(3).FormattedValue & " (" & Griglia.Rows(Count).Cells(4).FormattedValue & ")"
                    Case "Nazione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(5).FormattedValue
                    Case "Telefono"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(6).FormattedValue
                    Case "Note"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(Count).Cells(7).FormattedValue
                End Select
                ' Cell 5 is the number of copies for this label and starts at one;
                ' CalcolaNumeroEtichette_Click adds up this column.
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(5).Value = "1"

                ' Removes the new row when all its text cells are empty, meaning cells 0 to 4 and
                ' cell 6. Cell 5 is left out of the test because it was just set to "1". Cell 6 is
                ' not written here, so the test sees whatever a freshly added row holds there.
                If GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(6).FormattedValue = "" Then
                    GrigliaEtichette.Rows.RemoveAt(GrigliaEtichette.RowCount - 2)
                End If
            End If
        Next

        ' Puts the caret on column 0 of the last row, the empty entry row, so typing continues
        ' below the inserted labels.
        GrigliaEtichette.Focus()
        GrigliaEtichette.CurrentCell = GrigliaEtichette(0, GrigliaEtichette.RowCount - 1)
    End Sub

    ''' <summary>
    ''' Adds the copy counts in column 5 of every label row except the last one, the empty entry
    ''' row. Each value is converted by ConvertiInNumeroPerDB, so counts "1", "3" and "2" show "Da
    ''' Stampare: 6". The button text is the only place the total is kept.
    ''' </summary>
    Private Sub CalcolaNumeroEtichette_Click(sender As System.Object, e As System.EventArgs) Handles CalcolaNumeroEtichette.Click
        Dim Somma As Integer
        Somma = 0
        Me.Cursor = Cursors.WaitCursor

        For Count = 0 To (GrigliaEtichette.RowCount - 2)
            Somma = Somma + ConvertiInNumeroPerDB(GrigliaEtichette.Rows(Count).Cells(5).FormattedValue)
        Next

        CalcolaNumeroEtichette.Text = "Da Stampare: " & Somma
        CalcolaNumeroEtichette.ForeColor = Color.DimGray
        ' A new Font is built from the current name and size so that only the style changes to
        ' regular.
        CalcolaNumeroEtichette.Font = New Font(CalcolaNumeroEtichette.Font.Name, CalcolaNumeroEtichette.Font.Size, FontStyle.Regular)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the current Indice value to the configuration form through g_IndiceEtichetta and then
    ''' opens that form modally. Disposing the default instance first makes Visual Basic create a
    ''' new one on the next access, so the dialog is built again each time rather than reusing the
    ''' controls from its last showing.
    ''' </summary>
    Private Sub ApriConfigurazioneEtichette_Click(sender As System.Object, e As System.EventArgs) Handles ApriConfigurazioneEtichette.Click
        Dim NomeEtichettaFund, Indicefund As String
        g_IndiceEtichetta = Indice.Text
        F_StampaEtichetteNEWConfigurazione.Dispose()
        F_StampaEtichetteNEWConfigurazione.ShowDialog()
        ' The name and index are read after the dialog closes and written back after
        ' CaricaNomiEtichette reloads the lists, so the user stays on the same label after the
        ' reload.
        NomeEtichettaFund = NomeEtichetta.Text
        Indicefund = Indice.Text
        CaricaNomiEtichette()
        NomeEtichetta.Text = NomeEtichettaFund
        Indice.Text = Indicefund
    End Sub

    ''' <summary>
    ''' Works like ApriConfigurazioneEtichette_Click except that g_IndiceEtichetta is not set, so
    ''' the dialog sees whatever value that global last held.
    ''' </summary>
    Private Sub ConfigurazioneEtichette_Click(sender As System.Object, e As System.EventArgs) Handles ConfigurazioneEtichette.Click
        Dim NomeEtichettaFund, Indicefund As String
        F_StampaEtichetteNEWConfigurazione.Dispose()
        F_StampaEtichetteNEWConfigurazione.ShowDialog()
        NomeEtichettaFund = NomeEtichetta.Text
        Indicefund = Indice.Text
        CaricaNomiEtichette()
        NomeEtichetta.Text = NomeEtichettaFund
        Indice.Text = Indicefund
    End Sub

    ''' <summary>
    ''' The code treats Indice as holding its items at the same positions as NomeEtichetta, so
    ''' picking a name shows the index text at the same position. On Error Resume Next skips the
    ''' assignment when that position does not exist in Indice, for example SelectedIndex -1 after
    ''' the selection is cleared, and Indice then keeps its old text. On Error GoTo 0 turns error
    ''' trapping back on.
    ''' </summary>
    Private Sub NomeEtichetta_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles NomeEtichetta.SelectedIndexChanged
        On Error Resume Next
        Indice.Text = Indice.Items(NomeEtichetta.SelectedIndex)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Loads the stored default line choices for the calling form. Each group of callers reads its
    ''' own IndiceTEXT key from TabellaVariabiliNEW.
    ''' </summary>
    Sub CaricaSelezionePredefinitaTipologieCombo()
        Dim Comando As New MySqlCommand
        ' A caller that is not listed leaves g_Comando unchanged, so the query run is whatever
        ' that global last held.
        Select Case g_ChiChiamaStampaEtichetteNEW
            Case "F_SchedaArticolo", "F_Magazzino"
                g_Comando = "Select * FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaArticoli' "
            Case "F_SchedaAnagrafica", "F_ElencoAnagrafiche"
                g_Comando = "Select * FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaAnagrafiche' "
            Case "Documento_StampaRigheDocumento"
                g_Comando = "Select * FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaRigheDocumento' "
            Case "Documento_StampaIntestatario"
                g_Comando = "Select * FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaIntestatarioDocumento' "
            Case "Documento_StampaDestinazione"
                g_Comando = "Select * FROM TabellaVariabiliNEW WHERE IndiceTEXT = 'F_StampaEtichetteNEW_SelezionePredefinitaDestinazioneDocumento' "
        End Select

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' The reader uses the shared ConnessioneDB. MySQL Connector allows only one open reader
        ' per connection, so this reader must be closed before any other command runs on that
        ' connection.
        Dim Results As MySqlDataReader = Comando.ExecuteReader

        If Results.HasRows Then
            While Results.Read
                ' Each row holds one setting: NomeVariabile picks the combo and ValoreString
                ' becomes its text. Names not listed are ignored, and a combo with no matching row
                ' keeps its current text, as all of them do when the query returns no rows.
                Select Case Results.Item("NomeVariabile")
                    Case "F_StampaEtichetteNEW_TipoColonnaRiga1"
                        TipoColonnaRiga1.Text = Results("ValoreString")
                    Case "F_StampaEtichetteNEW_TipoColonnaRiga2"
                        TipoColonnaRiga2.Text = Results("ValoreString")
                    Case "F_StampaEtichetteNEW_TipoColonnaRiga3"
                        TipoColonnaRiga3.Text = Results("ValoreString")
                    Case "F_StampaEtichetteNEW_TipoColonnaRiga4"
                        TipoColonnaRiga4.Text = Results("ValoreString")
                    Case "F_StampaEtichetteNEW_TipoColonnaRiga5"
                        TipoColonnaRiga5.Text = Results("ValoreString")
                    Case "F_StampaEtichetteNEW_TipoColonnaBarcode"
                        TipoColonnaBarcode.Text = Results("ValoreString")
                End Select
            End While
        End If
        Results.Close()
    End Sub
End Class
