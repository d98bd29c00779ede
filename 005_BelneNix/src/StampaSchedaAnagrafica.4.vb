' Builds the printed sheet for the record currently open in form F_SchedaAnagrafica, using three
' ActiveReports Format handlers. The report header handler reads one row of TabellaConfigurazioni
' through the shared ConnessioneDB connection and the global g_Comando. From that row it decides
' whether the logo or the company text block is shown, and sets that block's position, fonts and
' colors. The page header and contacts group header do not query the database. They copy values
' straight from the controls of F_SchedaAnagrafica, so that form must be loaded and filled before
' the report runs. The global g_PIvaConIT also changes how the VAT line is written.
Partial Public Class StampaSchedaAnagrafica
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Runs when ActiveReports formats the report header, and works from a single configuration
    ''' row. The reader is closed at the end because a MySql connection allows only one open data
    ''' reader at a time, so any other command on ConnessioneDB fails while this one stays open.
    ''' Every setting after the logo and text checks reads the same current row, so the order is:
    ''' execute, Read once, apply all settings, then close.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

        'In questa routine va obbligatoriamente messo il codice per Visualizzare/Non Visualizzare LogoGrande/(Logo+Intestazione)
        Dim StampaSql As New MySql.Data.MySqlClient.MySqlCommand

        ' g_Comando is a shared global, so after this handler runs it holds this query text for
        ' any other code that reads it.
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0 "
        StampaSql.CommandText = g_Comando
        StampaSql.Connection = ConnessioneDB

        Dim ReadStampaSql As MySql.Data.MySqlClient.MySqlDataReader

        ReadStampaSql = StampaSql.ExecuteReader

        If ReadStampaSql.HasRows = True Then
            ' Only the first row returned is read. The query has no ORDER BY, so if several rows
            ' have indice > 0, the server decides which one is used.
            ReadStampaSql.Read()

            'Gestione del logo grande
            If ReadStampaSql.Item("VisualizzaLogoInStampa") = 0 Then
                ' With the logo flag at 0, the logo is hidden and the company name, the line and
                ' the five text rows are moved to left 0.1, into the space the logo would have
                ' used.
                Logo.Visible = False
                'Porto le righe intestazione all'inizio
                Intestazione_RagioneSociale.Left = 0.1
                LineaIntestazione.Left = 0.1
                Intestazione_Riga1.Left = 0.1
                Intestazione_Riga2.Left = 0.1
                Intestazione_Riga3.Left = 0.1
                Intestazione_Riga4.Left = 0.1
                Intestazione_Riga5.Left = 0.1
            Else
                ' Any other flag value shows the logo at left 0.1, and the text controls keep
                ' their designed positions.
                Logo.Left = 0.1
                Logo.Visible = True
            End If

            'Gestione del Testo Intestazione
            If ReadStampaSql.Item("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = ReadStampaSql.Item("RagioneSociale")
                ' Builds a single address line in the form "Indirizzo - Cap Comune (Provincia) -
                ' Nazione" from the configuration columns.
                Intestazione_Riga1.Text = ReadStampaSql.Item("Indirizzo") & " - " & ReadStampaSql.Item("Cap") & " " & ReadStampaSql.Item("Comune") & " (" & ReadStampaSql.Item("Provincia") & ") - " & ReadStampaSql.Item("Nazione")
                ' With g_PIvaConIT set, "IT" goes directly before the number with no space. PIva
                ' "123" and CodiceFiscale "456" give "P.Iva IT123 - C.F. 456". Otherwise the
                ' result is "P.Iva 123 - C.F. 456".
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & ReadStampaSql.Item("PIva") & " - C.F. " & ReadStampaSql.Item("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & ReadStampaSql.Item("PIva") & " - C.F. " & ReadStampaSql.Item("CodiceFiscale")
                End If
                Intestazione_Riga3.Text = ReadStampaSql.Item("Riga1")
                Intestazione_Riga4.Text = ReadStampaSql.Item("Riga2")
                Intestazione_Riga5.Text = ReadStampaSql.Item("Riga3")
            Else
                ' Any value other than 1 hides the whole text block, including the separator line.
                Intestazione_RagioneSociale.Visible = False
                LineaIntestazione.Visible = False
                Intestazione_Riga1.Visible = False
                Intestazione_Riga2.Visible = False
                Intestazione_Riga3.Visible = False
                Intestazione_Riga4.Visible = False
                Intestazione_Riga5.Visible = False
            End If

        End If

        'Se non c'è niente da mostrare tolgo anche la Section
        If ReadStampaSql.Item("VisualizzaLogoInStampa") = 0 And ReadStampaSql.Item("LogoFull") = 0 And ReadStampaSql.Item("VisualizzaIntestazioneInStampa") = 0 Then
            'Devo Togliere l'intera sezione
            ReportHeader1.Visible = False
        End If

        ' Only the R column is tested for DBNull. When it is null the line becomes the fixed color
        ' (0, 0, 192). Color.FromArgb with three arguments gives an opaque color and throws if a
        ' component is outside 0–255.
        If IsDBNull(ReadStampaSql.Item("ColoreLineaIntestazioneR")) = False Then
            LineaIntestazione.LineColor = Color.FromArgb(ReadStampaSql.Item("ColoreLineaIntestazioneR"), ReadStampaSql.Item("ColoreLineaIntestazioneG"), ReadStampaSql.Item("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If


        'Gestione delle varie impostazioni di LINEA INTESTAZIONE
        If ReadStampaSql.Item("VisualizzaIntestazioneInStampa") = 1 Then
            ' The line's visibility is set from VisualizzaLineaInStampa through Converti10 only
            ' when the text block is shown. When the block is hidden, the line stays hidden from
            ' the earlier branch instead of being turned back on here.
            LineaIntestazione.Visible = Converti10(ReadStampaSql.Item("VisualizzaLineaInStampa"))
        End If

        'Gestione delle varie impostazioni di RAGIONE SOCIALE
        Intestazione_RagioneSociale.Font = New Font(ReadStampaSql.Item("FontRagioneSociale").ToString, ReadStampaSql.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        ' The font set just above defaults to Bold. These four checks cover each 0/1 mix of the
        ' italic and bold flags and replace it with the matching style. A flag value other than 0
        ' or 1 matches none of them, so the name stays Bold. The size column is taken in points,
        ' the Font constructor's default unit.
        If ReadStampaSql.Item("RagioneSocialeInCorsivo") = 0 And ReadStampaSql.Item("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReadStampaSql.Item("FontRagioneSociale").ToString, ReadStampaSql.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If ReadStampaSql.Item("RagioneSocialeInCorsivo") = 1 And ReadStampaSql.Item("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReadStampaSql.Item("FontRagioneSociale").ToString, ReadStampaSql.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If ReadStampaSql.Item("RagioneSocialeInCorsivo") = 0 And ReadStampaSql.Item("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReadStampaSql.Item("FontRagioneSociale").ToString, ReadStampaSql.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If ReadStampaSql.Item("RagioneSocialeInCorsivo") = 1 And ReadStampaSql.Item("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReadStampaSql.Item("FontRagioneSociale").ToString, ReadStampaSql.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' The company name color comes straight from the three RGB columns, with no fallback for
        ' null values.
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(ReadStampaSql.Item("ColoreRagioneSocialeR"), ReadStampaSql.Item("ColoreRagioneSocialeG"), ReadStampaSql.Item("ColoreRagioneSocialeB"))

        'Gestione delle varie impostazioni delle RIGHE DELL'INTESTAZIONE
        '-----------------------------------------------------------------------
        Intestazione_Riga1.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        ' All five rows first get Regular in the configured font and size, so they have a font
        ' even if no flag case below matches.
        Intestazione_Riga2.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        ' Same four-way choice as for the company name, but the default here is Regular. With
        ' flags outside 0/1, the rows print Regular while the name prints Bold.
        If ReadStampaSql.Item("RigheInCorsivo") = 0 And ReadStampaSql.Item("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If ReadStampaSql.Item("RigheInCorsivo") = 1 And ReadStampaSql.Item("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If ReadStampaSql.Item("RigheInCorsivo") = 0 And ReadStampaSql.Item("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If ReadStampaSql.Item("RigheInCorsivo") = 1 And ReadStampaSql.Item("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReadStampaSql.Item("FontRighe").ToString, ReadStampaSql.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' All five rows share one color taken from the ColoreRighe RGB columns.
        Intestazione_Riga1.ForeColor = Color.FromArgb(ReadStampaSql.Item("ColoreRigheR"), ReadStampaSql.Item("ColoreRigheG"), ReadStampaSql.Item("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(ReadStampaSql.Item("ColoreRigheR"), ReadStampaSql.Item("ColoreRigheG"), ReadStampaSql.Item("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(ReadStampaSql.Item("ColoreRigheR"), ReadStampaSql.Item("ColoreRigheG"), ReadStampaSql.Item("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(ReadStampaSql.Item("ColoreRigheR"), ReadStampaSql.Item("ColoreRigheG"), ReadStampaSql.Item("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(ReadStampaSql.Item("ColoreRigheR"), ReadStampaSql.Item("ColoreRigheG"), ReadStampaSql.Item("ColoreRigheB"))
        '-----------------------------------------------------------------------

        ReadStampaSql.Close()

    End Sub


    ''' <summary>
    ''' Runs each time a page header is formatted and copies the record's identity data from the
    ''' open form's controls, so the printout matches what is on screen, including unsaved edits.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

        'Gestione RagioneSociale CognomeENome e dati estremi
        Codice.Text = F_SchedaAnagrafica.Codice.Text
        ' Rows 0, 1 and 2 of the grid's column 1 are read as the Cliente, Fornitore and Vettore
        ' flags. The grid must hold at least three rows in that order, or indexing fails.
        Cliente.Checked = ConvertiTrueFalse(F_SchedaAnagrafica.GrigliaTipologiaAnagrafica.Rows(0).Cells(1).Value)
        Fornitore.Checked = ConvertiTrueFalse(F_SchedaAnagrafica.GrigliaTipologiaAnagrafica.Rows(1).Cells(1).Value)
        Vettore.Checked = ConvertiTrueFalse(F_SchedaAnagrafica.GrigliaTipologiaAnagrafica.Rows(2).Cells(1).Value)
        ' The sex marker stays empty when neither option is checked. If both were checked, "(F)"
        ' would win because it is tested second.
        Dim Lettera As String = ""
        If F_SchedaAnagrafica.Maschio.Checked = True Then
            Lettera = "(M)"
        End If
        If F_SchedaAnagrafica.Femmina.Checked = True Then
            Lettera = "(F)"
        End If
        RagioneSociale.Text = F_SchedaAnagrafica.RagioneSociale.Text
        CognomeENome.Text = F_SchedaAnagrafica.Cognome.Text & "  " & F_SchedaAnagrafica.Nome.Text
        Indirizzo.Text = F_SchedaAnagrafica.Indirizzo.Text
        CapComuneProvincia.Text = F_SchedaAnagrafica.Cap.Text & "  " & F_SchedaAnagrafica.Comune.Text & "  " & F_SchedaAnagrafica.Provincia.Text
        Stato.Text = F_SchedaAnagrafica.Stato.Text
        ' VAT number and fiscal code are joined with " / " when both are present. "111" and "222"
        ' give "111 / 222", and if only one is filled, that one is printed alone.
        If F_SchedaAnagrafica.PartitaIva.Text <> "" Then
            PartitaIvaCodiceFiscale.Text = F_SchedaAnagrafica.PartitaIva.Text
        End If
        If F_SchedaAnagrafica.CodiceFiscale.Text <> "" Then
            If PartitaIvaCodiceFiscale.Text <> "" Then
                PartitaIvaCodiceFiscale.Text = PartitaIvaCodiceFiscale.Text & " / " & F_SchedaAnagrafica.CodiceFiscale.Text
            Else
                PartitaIvaCodiceFiscale.Text = F_SchedaAnagrafica.CodiceFiscale.Text
            End If
        End If
        ' Register number and REA number are combined the same way: "A1" and "R9" give "A1 / R9",
        ' otherwise whichever one is present.
        If F_SchedaAnagrafica.NumeroIscrizioneAlbo.Text <> "" Then
            AlboRea.Text = F_SchedaAnagrafica.NumeroIscrizioneAlbo.Text
        End If
        If F_SchedaAnagrafica.NumeroRea.Text <> "" Then
            If AlboRea.Text <> "" Then
                AlboRea.Text = AlboRea.Text & " / " & F_SchedaAnagrafica.NumeroRea.Text
            Else
                AlboRea.Text = F_SchedaAnagrafica.NumeroRea.Text
            End If
        End If
        ' Joins birth date, place and state with two spaces between the first parts, then adds the
        ' sex marker, for example "01/01/1990  Rome  Italy (M)". When fields are blank, the spaces
        ' remain.
        Nascita.Text = F_SchedaAnagrafica.DataNascita.Text & "  " & F_SchedaAnagrafica.LuogoNascita.Text & "  " & F_SchedaAnagrafica.StatoNascita.Text & " " & Lettera

    End Sub

    ''' <summary>
    ''' Handles GroupHeaderContatti even though its name says GroupHeader1. A label is relabeled as
    ''' preferred only when the matching form checkbox is checked, and otherwise keeps its designed
    ''' text.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeaderContatti.Format

        If F_SchedaAnagrafica.PredefinitoEmail1.Checked = True Then LabelEmail1.Text = "EMAIL (pred.):"
        If F_SchedaAnagrafica.PredefinitoEmail2.Checked = True Then LabelEmail2.Text = "EMAIL (pred.):"
        If F_SchedaAnagrafica.PredefinitoSitoWeb1.Checked = True Then LabelWeb1.Text = "SITO WEB (pred.):"
        If F_SchedaAnagrafica.PredefinitoSitoWeb2.Checked = True Then LabelWeb2.Text = "SITO WEB (pred.):"

        'Gestione Contatti
        RiferimentoPersona.Text = F_SchedaAnagrafica.RiferimentoPersona.Text
        ' The contact values are copied from the form as they are, with no formatting. The
        ' report's CellularePersonale takes its value from the form control CellularePrivato, so
        ' the names do not match across the two.
        TelefonoCasa.Text = F_SchedaAnagrafica.TelefonoCasa.Text
        TelefonoUfficio.Text = F_SchedaAnagrafica.TelefonoUfficio.Text
        CellularePersonale.Text = F_SchedaAnagrafica.CellularePrivato.Text
        CellulareUfficio.Text = F_SchedaAnagrafica.CellulareUfficio.Text
        Fax.Text = F_SchedaAnagrafica.Fax.Text
        Email1.Text = F_SchedaAnagrafica.Email1.Text
        Email2.Text = F_SchedaAnagrafica.Email2.Text
        SitoWeb1.Text = F_SchedaAnagrafica.SitoWeb1.Text
        SitoWeb2.Text = F_SchedaAnagrafica.SitoWeb2.Text
        PEC.Text = F_SchedaAnagrafica.PEC.Text
        CodiceUfficio.Text = F_SchedaAnagrafica.CodiceUfficio.Text

    End Sub



End Class
