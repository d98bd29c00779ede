' Builds a SQL filter fragment for the due-dates grid from the form's filter controls, and handles
' the window's size, first display and activation. CompilaQuerySelezioneGenerale rebuilds
' QuerySelezioneGenerale as a chain of conditions, each starting with "and", so it must be
' appended after a WHERE clause that already holds a condition. The query it joins must also
' expose TabellaAnagrafiche and TabellaPagamenti, because some conditions use them. Shown restores
' the saved window size from a shared ini file, Resize moves the two selection buttons, and
' Activated restores a saved grid scroll row.
Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni Generali."
    Sub CompilaQuerySelezioneGenerale()

        ' Reset first so that calling this again after the filters change does not pile new
        ' conditions onto old ones.
        QuerySelezioneGenerale = ""
        ' The status checkboxes are joined with AND, so ticking both Aperte and Saldate keeps only
        ' rows where both flags are 1.
        If Aperte.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.aperta = 1 "
        End If
        If Insolute.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Insoluta = 1 "
        End If
        If Saldate.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Saldata = 1 "
        End If
        If Visibili.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Visibile = 1 "
        End If
        If Nascoste.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Nascosta = 1 "
        End If

        ' The three branches cover each pair of valid dates; if neither date is valid, no date
        ' condition is added. Example: Dal valid and Al empty gives only "data >= 'Dal'", with no
        ' upper bound.
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.data >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'  and TabellaScadenze.data <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = False Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.data >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.data <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        ' The numeric index wins over the free-text name, which is matched only as a substring.
        ' Val turns non-numeric text into 0, so "abc" becomes "IndiceAnagrafica = 0".
        If IndiceAnagrafica.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " "
        ElseIf Anagrafica.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Anagrafica LIKE '%" & ConvertiInStringa(Anagrafica.Text) & "%' "
        End If

        If CodiceBanca.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.CodiceBanca = '" & ConvertiInStringa(CodiceBanca.Text) & "' "
        End If

        ' The payment code wins over the description, which, unlike Anagrafica, must match
        ' exactly.
        If CodicePagamento.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.CodicePagamento = '" & ConvertiInStringa(CodicePagamento.Text) & "' "
        ElseIf Pagamento.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Pagamento = '" & ConvertiInStringa(Pagamento.Text) & "' "
        End If

        ' If both SoloAvere and SoloDare are ticked, a row needs both Avere and Dare to be
        ' non-null.
        If SoloAvere.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Avere IS NOT NULL"
        End If

        If SoloDare.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Dare IS NOT NULL"
        End If

        If CodiceAgente.Text <> "" Then
            ' This fragment ends with no space, but each following fragment starts with one, so
            ' the SQL still splits correctly.
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.CodiceAgente = '" & ConvertiInStringa(CodiceAgente.Text) & "'"
        End If

        If SoloClienti.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Cliente = 1 "
        End If

        If SoloFornitori.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Fornitore = 1 "
        End If

        ' A row counts as RiBa either through its payment type or through the manual RiBa flag on
        ' the due date itself.
        If PagamentoRiba.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and (TabellaPagamenti.TipoRiba = 1 or TabellaScadenze.RiBaPagamentoManuale = 1) "
        End If
        If PagamentoBonifico.Checked = True Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and (TabellaPagamenti.TipoBonificoBancario = 1 or TabellaScadenze.BonificoPagamentoManuale = 1) "
        End If
        If PagamentoAltro.Checked = True Then
            ' "Other" means either no payment code with neither manual flag set (NULL counts as
            ' not set), or a payment code whose type is neither RiBa nor bank transfer.
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and ((TabellaScadenze.CodicePagamento = '' and (TabellaScadenze.RiBaPagamentoManuale <> 1 or TabellaScadenze.RiBaPagamentoManuale IS NULL) and (TabellaScadenze.BonificoPagamentoManuale <> 1 or TabellaScadenze.BonificoPagamentoManuale IS NULL)) or (TabellaScadenze.CodicePagamento <> '' and TabellaPagamenti.TipoBonificoBancario <> 1 and  TabellaPagamenti.TipoRiba <> 1)) "
        End If
        If Campo1Anagrafiche.Text <> "" Then
            ' The non-empty test is made before Trim, so text that is only spaces still adds
            ' "Campo1 = ''". Backslashes and single quotes are doubled so the value stays inside
            ' the MySQL string literal. Campo2 to Campo9 follow the same pattern.
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo1 = '" & Replace(Replace(Trim(Campo1Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        If Campo2Anagrafiche.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo2 = '" & Replace(Replace(Trim(Campo2Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        If Campo3Anagrafiche.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo3 = '" & Replace(Replace(Trim(Campo3Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        If Campo4Anagrafiche.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo4 = '" & Replace(Replace(Trim(Campo4Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        If Campo5Anagrafiche.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo5 = '" & Replace(Replace(Trim(Campo5Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        If Campo6Anagrafiche.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo6 = '" & Replace(Replace(Trim(Campo6Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        If Campo7Anagrafiche.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo7 = '" & Replace(Replace(Trim(Campo7Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        If Campo8Anagrafiche.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo8 = '" & Replace(Replace(Trim(Campo8Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        If Campo9Anagrafiche.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaAnagrafiche.Campo9 = '" & Replace(Replace(Trim(Campo9Anagrafiche.Text), "\", "\\"), "'", "''") & "' "
        End If
        ' The ID search is ANDed with every other active filter, not used in place of them.
        If IDRicerca.Text <> "" Then
            QuerySelezioneGenerale = QuerySelezioneGenerale & " and TabellaScadenze.Indice = " & Val(IDRicerca.Text) & " "
        End If

    End Sub
#End Region

    ''' <summary>
    ''' The button X positions follow the form's right edge, using 901 and 921 as the reference
    ''' values at a width of 1280. When the visible columns are narrower than the grid minus 5, both
    ''' shift 17 left. Example: at width 1400 they sit at 1021 and 1041, or at 1004 and 1024 after
    ''' the shift.
    ''' </summary>
    Private Sub F_Scadenzario_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        If Griglia.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) < (Griglia.Width - 5) Then
            SelezionaTutte.Location = New Point(Me.Width - 1280 + 901 - 17, 9)
            DeselezionaTutte.Location = New Point(Me.Width - 1280 + 921 - 17, 9)
        Else
            SelezionaTutte.Location = New Point(Me.Width - 1280 + 901, 9)
            DeselezionaTutte.Location = New Point(Me.Width - 1280 + 921, 9)
        End If
    End Sub

    Private Sub F_Scadenzario_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' With no ini file, or a Full value other than "No" or "Si", the designer size is kept.
        ' With "No", the saved Width and Height are applied and the form is centred in the
        ' screen's working area using integer division.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub F_Scadenzario_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Zero means there is nothing to restore. The value is cleared after use, so the scroll
        ' position is restored only on the next activation and not on later ones.
        If g_PrimaRigaVisualizzata <> 0 Then
            Me.Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = 0
        End If
    End Sub

End Class
