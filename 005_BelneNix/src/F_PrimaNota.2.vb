' Restores the form's saved size, keeps the description column filling the window, turns the
' search controls into SQL filter text, and saves preferences when the form closes. When shown,
' the form reads its size or maximized state from a shared ini file. CompilaQuerySelezioneGenerale
' returns a string of " and ..." conditions for a caller to append to an existing WHERE clause. On
' closing, the form stores its options, logs any change to the automatic-movements checkbox,
' updates the matching globals and writes the start date through SalvaDataInizioPrimaNota.
Imports MySql.Data.MySqlClient
Imports System.data.OleDb
Partial Public Class F_PrimaNota
    Inherits System.Windows.Forms.Form

    Private Sub F_PrimaNota_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The description column gets whatever width is left beyond 1135 pixels, so a 1600-pixel
        ' form gives it 465.
        ColumnDescrizione.Width = Me.Width - 1135
    End Sub

    Private Sub F_PrimaNota_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Without the ini file the form keeps its designer size and position.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            ' "No" means use the saved width and height and centre the form, "Si" maximizes it,
            ' and any other value leaves it unchanged.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False))
                Me.Height = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False))
                ' Integer division centres the form. A 1080-high working area and a 600-high form
                ' give Top = 540 - 300 = 240.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each condition begins with " and ", and with no filters set the result is an empty string.
    ''' </summary>
    Public Function CompilaQuerySelezioneGenerale() As String
        Dim QuerySel As String
        QuerySel = ""
        ' A bound is added only when its box holds a valid date. Both dates give a range, one date
        ' gives an open-ended bound, and neither adds no date filter.
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then
            QuerySel = QuerySel & " and TabellaPrimaNota.data >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'  and TabellaPrimaNota.data <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) = False Then
            QuerySel = QuerySel & " and TabellaPrimaNota.data >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) Then
            QuerySel = QuerySel & " and TabellaPrimaNota.data <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If ContoRic.Text <> "" Then
            QuerySel = QuerySel & " and TabellaPrimaNota.Conto = '" & ConvertiInStringa(ContoRic.Text) & "'"
        End If
        If CodiceTipoPagamento.Text <> "" Then
            ' A payment code in the box matches rows with that exact code or a description
            ' containing the TipoPagamento text.
            QuerySel = QuerySel & " and (TabellaPrimaNota.CodicePagamento = '" & ConvertiInStringa(CodiceTipoPagamento.Text) & "' or TabellaPrimaNota.DescrizionePagamento Like '%" & ConvertiInStringa(TipoPagamento.Text) & "%')"
        End If
        If DescrizioneRic.Text <> "" Then
            QuerySel = QuerySel & " and TabellaPrimaNota.Descrizione like '%" & ConvertiInStringa(DescrizioneRic.Text) & "%' "
        End If
        If SoggettoRic.Text <> "" Then
            QuerySel = QuerySel & " and TabellaPrimaNota.Soggetto like '%" & ConvertiInStringa(SoggettoRic.Text) & "%' "
        End If
        If Tipo.Text = "Automatici" Then
            ' "Automatici" rows are linked to a due date or a document through a positive index.
            QuerySel = QuerySel & " and (TabellaPrimaNota.IndiceAssociatoScadenza > 0 or TabellaPrimaNota.IndiceAssociatoDocumento > 0) "
        End If
        If Tipo.Text = "Manuali" Then
            QuerySel = QuerySel & " and ((TabellaPrimaNota.IndiceAssociatoScadenza = 0 and TabellaPrimaNota.IndiceAssociatoDocumento = 0) or (TabellaPrimaNota.IndiceAssociatoScadenza IS NULL and TabellaPrimaNota.IndiceAssociatoDocumento IS NULL)) "
        End If
        CompilaQuerySelezioneGenerale = QuerySel
    End Function

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Public Sub PulisciCampi()

        Indice.Text = ""
        Data.Text = ""
        Conto.Text = ""
        Descrizione.Text = ""
        Soggetto.Text = ""
        Entrate.Text = ""
        Uscite.Text = ""
        CodicePagamento.Text = ""
        DescrizionePagamento.Text = ""
        ' Resets the marker image to the one used for manually entered rows.
        Immagine.Image = ImmagineManuale.Image
        Griglia.ClearSelection()
    End Sub

    Private Sub F_PrimaNota_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Any error from closing the preview form is ignored so that saving can still run.
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        On Error GoTo 0

        ' Boolean.GetHashCode returns 1 for True and 0 for False, so the checkbox is stored as an
        ' integer.
        ScriviVarInteger("F_PrimaNota_DisabilitaCreazioneAutomaticaMovimenti", DisabilitaCreazioneAutomaticaMovimenti.Checked.GetHashCode())
        ScriviVarString("F_PrimaNota_Ordinamento", Ordinamento.Text)
        ScriviVarString("F_PrimaNota_Tipo", Tipo.Text)
        If ModificatoStatoCheckDisabilitaCreazioneAutomaticaMovimenti = True Then
            If g_DisabilitaLogOperazioni = False Then
                If DisabilitaCreazioneAutomaticaMovimenti.Checked = True Then
                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica creazione automatica movimenti in prima nota (Stato: disabilitata)", False)
                Else
                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica creazione automatica movimenti in prima nota (Stato: abilitata)", False)
                End If
            End If
        End If
        g_DisabilitaCreazioneAutomaticaMovimenti = DisabilitaCreazioneAutomaticaMovimenti.Checked

        SalvaDataInizioPrimaNota()
        ' DateValue throws if the start-date box does not hold a valid date, and then the size is
        ' not saved.
        g_DataInizioPrimaNota = DateValue(DataInizioPrimaNota.Text)

        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    Sub SalvaDataInizioPrimaNota()

        Dim cmdMy As New MySqlCommand
        ' Checks that configuration row 1 exists. The UPDATE text is built only in that case.
        g_Comando = "Select Indice from TabellaConfigurazioni where indice = 1 "
        cmdMy.CommandText = g_Comando
        cmdMy.Connection = ConnessioneDB
        Dim rdMy As MySqlDataReader = cmdMy.ExecuteReader

        If rdMy.HasRows Then
            rdMy.Read()
            g_Comando = "UPDATE TabellaConfigurazioni SET "
            g_Comando = g_Comando & "DataInizioPrimaNota = '" & ConvertiInDataPerDBMySQL(DateValue(DataInizioPrimaNota.Text)) & "'"
        End If
        ' The reader is closed before the same connection runs the UPDATE, because a MySQL
        ' connection allows only one open reader.
        rdMy.Close()
        cmdMy.CommandText = g_Comando
        cmdMy.Connection = ConnessioneDB
        cmdMy.ExecuteNonQuery()
        cmdMy.Dispose()
    End Sub

End Class
