' Loads incoming document types into a pair of combo boxes from MySQL, reacts to the user's
' choices, and refreshes the outgoing and incoming grids and totals for the view chosen in
' TipoVisualizzazione. Aggiorna is the central step: the handlers reload combos and then call it,
' and it picks the grid and total routines by whether the view text contains "Documenti", "Iva" or
' "Articoli". It then calls AggiornaCampiTotali to restyle the total boxes. The shared flags
' NonEseguireAggiorna and NonEseguireAggiornaPerLoad make Aggiorna return at once, and the
' NonFareSelectChange flags are raised while combos are refilled.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing


Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form



    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Carica Combo Documenti Di Ingresso


    Sub CaricaDocumentiIngresso()

        ' Any error from here on, such as a failed query or a reader left open, is skipped and
        ' execution continues with the next statement. So the method can finish with combos that
        ' are partly filled or empty, and it raises nothing to the caller.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Registro As MySqlDataReader
        Dim Filtro As String
        Dim CodiceDocumento As String

        Dim SelezionePrecedente As String


        ' The typed or selected code is kept before the items are cleared, because clearing the
        ' item list can also wipe the text shown in the box.
        SelezionePrecedente = CodiceDocumentoIngresso.Text

        CodiceDocumentoIngresso.Text = ""
        CodiceDocumentoIngresso.Items.Clear()


        ' The code text is put back before the list is refilled, so the user's previous choice
        ' stays visible even if that code is no longer in the list.
        CodiceDocumentoIngresso.Text = SelezionePrecedente

        DocIngresso.Text = ""
        DocIngresso.Items.Clear()


        ' Both combos get a first entry, a blank code paired with "Tutti i Documenti ...". Each
        ' row read below is then added to both lists, so index N in one list always matches index
        ' N in the other.
        CodiceDocumentoIngresso.Items.Add("")
        DocIngresso.Items.Add("Tutti i Documenti ...")


        ' Filtro selects every active document type that comes from third parties, joined to its
        ' parameters and sorted by the type's Ordinamento column.
        Filtro = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice " &
                 "WHERE DocumentoDaTerzi = 1 and attivo = 1 order by TabellaTipiDiDocumenti.Ordinamento "

        ' Unlike Filtro, this query also requires the parameters to create a credit or a debit.
        CodiceDocumento = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice " &
                 "WHERE (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and DocumentoDaTerzi = 1 and attivo = 1 order by TabellaTipiDiDocumenti.Ordinamento "

        ' The two "tutti" cases and both "Articoli" cases use the full list; the two credit/debit
        ' cases use the narrower one. If the view text matches none of these labels, g_Comando
        ' keeps whatever value it already held.
        Select Case TipoVisualizzazione.Text

            Case "Documenti (tutti)"
                g_Comando = Filtro

            Case "Documenti (che creano credito/debito)"
                g_Comando = CodiceDocumento

            Case "Iva (tutti)"
                g_Comando = Filtro

            Case "Iva (documenti che creano credito/debito)"
                g_Comando = CodiceDocumento

            Case "Articoli (tutti)"
                g_Comando = Filtro

            Case "Articoli (solo movimentati)"
                g_Comando = Filtro

        End Select

        ' The query runs on the shared connection ConnessioneDB, which must already be open; if it
        ' is not, the error is skipped and the lists hold only the first entry.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Registro = Comando.ExecuteReader()

        If Registro.HasRows Then

            Do While Registro.Read

                ' The code list gets the bare Codice, and the description list gets "Documento
                ' (Codice)". For example, a row with Documento "Fattura" and Codice "FT" adds "FT"
                ' and "Fattura  (FT)".
                CodiceDocumentoIngresso.Items.Add(Registro("Codice"))
                DocIngresso.Items.Add(Registro("Documento") & "  (" & Registro("Codice") & ")")

            Loop

        End If

        ' The reader is closed before the method ends, because the shared connection cannot run
        ' another command while a reader is open on it.
        Registro.Close()

        ' The description combo always goes back to the "all documents" entry after a reload,
        ' while the code combo keeps the text restored earlier.
        DocIngresso.Text = "Tutti i Documenti ..."

        ' Turns off the Resume Next handling, so errors after this point are raised normally
        ' again.
        On Error GoTo 0

    End Sub


    Private Sub Agente_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Agente.SelectedIndexChanged

        ' The agent name and code combos are filled in the same order, so copying the index moves
        ' the code combo to the matching agent. The statistics are then recomputed for that agent.
        CodiceAgente.SelectedIndex = Agente.SelectedIndex

        Aggiorna()

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Tab Control


    Private Sub TabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Abilita Disabilita Grafica


    Private Sub VistaTabellare_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles VistaTabellare.CheckedChanged

        ' Both radio buttons share one routine, so the styling always reflects whichever of the
        ' two is checked.
        AbilitaDisabilitaVista()

    End Sub


    Private Sub VistaGrafica_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles VistaGrafica.CheckedChanged

        AbilitaDisabilitaVista()

    End Sub


    Sub AbilitaDisabilitaVista()

        Dim ColoreGrigio As Color

        ' The checked view gets bold italic maroon text and the other gets plain italic gray. A
        ' new Font is built each time because Font objects cannot be changed after they are
        ' created.
        If VistaTabellare.Checked = True Then
            VistaTabellare.Font = New Drawing.Font(VistaTabellare.Font.Name, VistaTabellare.Font.Size, FontStyle.Bold Or FontStyle.Italic)
            VistaGrafica.Font = New Drawing.Font(VistaGrafica.Font.Name, VistaGrafica.Font.Size, FontStyle.Italic)
            VistaTabellare.ForeColor = Color.Maroon
            VistaGrafica.ForeColor = Color.Gray
        Else
            VistaTabellare.Font = New Drawing.Font(VistaTabellare.Font.Name, VistaTabellare.Font.Size, FontStyle.Italic)
            VistaGrafica.Font = New Drawing.Font(VistaGrafica.Font.Name, VistaGrafica.Font.Size, FontStyle.Bold Or FontStyle.Italic)
            VistaTabellare.ForeColor = Color.Gray
            VistaGrafica.ForeColor = Color.Maroon
        End If

    End Sub


    Private Sub SoloDocumentiCheCreanoCreditoDocumenti_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        ' The flag is raised only while the outgoing combo is refilled and is lowered right after.
        ' This lets code that checks it tell a reload apart from a pick by the user. The incoming
        ' combo is handled the same way, then the statistics are rebuilt.
        NonFareSelectChangeCodiceDocumentoUscita = True
        CaricaDocumentiUscita()
        NonFareSelectChangeCodiceDocumentoUscita = False

        NonFareSelectChangeCodiceDocumentoIngresso = True
        CaricaDocumentiIngresso()
        NonFareSelectChangeCodiceDocumentoIngresso = False

        Aggiorna()

    End Sub


    Private Sub TuttiDocumenti_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        ' Here only the outgoing flag is raised, and it stays raised across both reloads. The
        ' incoming flag is not touched during CaricaDocumentiIngresso.
        NonFareSelectChangeCodiceDocumentoUscita = True
        CaricaDocumentiUscita()
        CaricaDocumentiIngresso()
        NonFareSelectChangeCodiceDocumentoUscita = False

        Aggiorna()

    End Sub


    Private Sub SoloDocumentiCheCreanoCreditoIva_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        NonFareSelectChangeCodiceDocumentoUscita = True
        CaricaDocumentiUscita()
        NonFareSelectChangeCodiceDocumentoUscita = False

        NonFareSelectChangeCodiceDocumentoIngresso = True
        CaricaDocumentiIngresso()
        NonFareSelectChangeCodiceDocumentoIngresso = False

        Aggiorna()

    End Sub


    Private Sub TuttiIva_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        NonFareSelectChangeCodiceDocumentoUscita = True
        CaricaDocumentiUscita()
        NonFareSelectChangeCodiceDocumentoUscita = False

        NonFareSelectChangeCodiceDocumentoIngresso = True
        CaricaDocumentiIngresso()
        NonFareSelectChangeCodiceDocumentoIngresso = False

        Aggiorna()

    End Sub


    ''' <summary>
    ''' Switching between all articles and only moved articles needs no combo reload, so only the
    ''' statistics are rebuilt.
    ''' </summary>
    Private Sub SoloMovimentati_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        Aggiorna()

    End Sub

    Private Sub TuttiArticoli_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        Aggiorna()

    End Sub


    Sub Aggiorna()

        ' Either guard flag stops the whole refresh. This is used both during form loading and
        ' while Aggiorna itself is changing fields whose change handlers would call it again.
        If NonEseguireAggiorna = True Or NonEseguireAggiornaPerLoad = True Then
            Exit Sub
        End If

        ' The wait cursor stays on through every grid query and is put back only on the last line.
        Me.Cursor = Cursors.WaitCursor

        If Not TipoVisualizzazione.Text.Contains("Articoli") Then

            ' NonEseguireAggiorna is raised while Campo1 to Campo5 are cleared. If a change
            ' handler on those fields calls Aggiorna, it returns at once instead of starting a
            ' nested refresh. The fields are cleared only outside the Articoli view.
            NonEseguireAggiorna = True
            Campo1.Text = ""
            Campo2.Text = ""
            Campo3.Text = ""
            Campo4.Text = ""
            Campo5.Text = ""
            NonEseguireAggiorna = False

        End If

        ' The three view blocks are separate If statements tested with a case-sensitive Contains.
        ' "Iva (documenti che creano credito/debito)" has a lowercase "documenti", so it does not
        ' match "Documenti" and runs only the Iva block. Each listed label enters exactly one
        ' block.
        If TipoVisualizzazione.Text.Contains("Documenti") Then

            TabControl1.TabPages(0).Text = "Documenti in uscita"
            TabControl1.TabPages(1).Text = "Documenti in ingresso"

            ' In each view the outgoing grid is refreshed before its totals, and then the incoming
            ' grid before its totals. The totals routines presumably read the freshly loaded
            ' grids, so this order should be kept.
            AggiornaGrigliaDocumentiUscita()
            CalcolaTotaliDocumentiUscita()

            AggiornaGrigliaDocumentiIngresso()
            CalcolaTotaliDocumentiIngresso()

            ' The agent filter can be used only when agents exist, as reported by
            ' g_EsistenzaAgenti.
            If g_EsistenzaAgenti = True Then
                GroupBoxAgente.Enabled = True
            Else
                GroupBoxAgente.Enabled = False
            End If

            GroupBoxComboRiferimentoDocumento.Enabled = True
            GroupBoxOrdinamentoArticoli.Enabled = False
            GroupBoxCampiRinominabili.Enabled = False

        End If

        If TipoVisualizzazione.Text.Contains("Iva") Then

            TabControl1.TabPages(0).Text = "Iva in uscita"
            TabControl1.TabPages(1).Text = "Iva in ingresso"

            ' The IVA view does not filter by agent, so both agent combos are cleared before the
            ' grids are reloaded. Because the box is disabled afterwards, the filter cannot be set
            ' again in this view.
            CodiceAgente.Text = ""
            Agente.Text = ""
            GroupBoxAgente.Enabled = False

            AggiornaGrigliaIvaUscita()
            CalcolaTotaliIvaUscita()

            AggiornaGrigliaIvaIngresso()
            CalcolaTotaliIvaIngresso()

            ' Record counters are hidden in the IVA and article views and are shown only in the
            ' documents view.
            TotaleRecordUscita.Visible = False
            TotaleRecordIngresso.Visible = False

            ComboRiferimentoDocumento.Text = ""
            GroupBoxComboRiferimentoDocumento.Enabled = False

            GroupBoxOrdinamentoArticoli.Enabled = False
            GroupBoxCampiRinominabili.Enabled = False

        End If

        ' In the article view the agent filter stays available, and the article ordering and
        ' renamable fields become editable.
        If TipoVisualizzazione.Text.Contains("Articoli") Then

            TabControl1.TabPages(0).Text = "Articoli in uscita"
            TabControl1.TabPages(1).Text = "Articoli in ingresso"

            AggiornaGrigliaArticoliUscita()
            CalcolaTotaliArticoliUscita()

            AggiornaGrigliaArticoliIngresso()
            CalcolaTotaliArticoliIngresso()

            TotaleRecordUscita.Visible = False
            TotaleRecordIngresso.Visible = False

            ComboRiferimentoDocumento.Text = ""
            GroupBoxComboRiferimentoDocumento.Enabled = False

            If g_EsistenzaAgenti = True Then
                GroupBoxAgente.Enabled = True
            Else
                GroupBoxAgente.Enabled = False
            End If

            GroupBoxOrdinamentoArticoli.Enabled = True
            GroupBoxCampiRinominabili.Enabled = True

        End If

        ' Totals are restyled after every view block has run, so their look matches the final view
        ' and the row counts of the grids. PosizionaTotali then places them.
        AggiornaCampiTotali()

        PosizionaTotali()

        Me.Cursor = Cursors.Default

    End Sub


    Sub AggiornaCampiTotali()

        ' Formatta Totali

        Dim ColoreGrigio As Color


        ' In the documents view the overall totals, TotaleUscita and TotaleIngresso, are
        ' highlighted in bold with the background of TipoDocumentoUscita, and the other totals get
        ' a WhiteSmoke background. Quantity totals are hidden and cleared because they only apply
        ' to articles.
        If TipoVisualizzazione.Text.Contains("Documenti") Then

            TotaleImponibileUscita.BackColor = Color.WhiteSmoke
            TotaleImponibileUscita.Font = New Drawing.Font(TotaleImponibileUscita.Font.Name, TotaleImponibileUscita.Font.Size, FontStyle.Regular)

            TotaleIvaUscita.BackColor = Color.WhiteSmoke
            TotaleIvaUscita.Font = New Drawing.Font(TotaleIvaUscita.Font.Name, TotaleIvaUscita.Font.Size, FontStyle.Regular)

            TotaleUscita.BackColor = TipoDocumentoUscita.BackColor
            TotaleUscita.Font = New Drawing.Font(TotaleUscita.Font.Name, TotaleUscita.Font.Size, FontStyle.Bold)

            TotaleRitenutaUscita.BackColor = Color.WhiteSmoke
            TotaleRitenutaUscita.Font = New Drawing.Font(TotaleRitenutaUscita.Font.Name, TotaleRitenutaUscita.Font.Size, FontStyle.Regular)

            ' The outgoing withholding total is shown only when EsistenzaDocumentiConRitenutaTMP
            ' is set, and its text is blanked otherwise. The incoming one below is enabled or
            ' disabled instead of being hidden.
            If EsistenzaDocumentiConRitenutaTMP = True Then

                TotaleRitenutaUscita.Visible = True

            Else

                TotaleRitenutaUscita.Visible = False
                TotaleRitenutaUscita.Text = ""

            End If


            ' ***********************************************************


            TotaleImponibileIngresso.BackColor = Color.WhiteSmoke
            TotaleImponibileIngresso.Font = New Drawing.Font(TotaleImponibileIngresso.Font.Name, TotaleImponibileIngresso.Font.Size, FontStyle.Regular)

            TotaleIvaIngresso.BackColor = Color.WhiteSmoke
            TotaleIvaIngresso.Font = New Drawing.Font(TotaleIvaIngresso.Font.Name, TotaleIvaIngresso.Font.Size, FontStyle.Regular)

            ' The incoming total also takes its highlight colour from TipoDocumentoUscita, so both
            ' sides share one accent colour.
            TotaleIngresso.BackColor = TipoDocumentoUscita.BackColor
            TotaleIngresso.Font = New Drawing.Font(TotaleIngresso.Font.Name, TotaleIngresso.Font.Size, FontStyle.Bold)

            TotaleRitenutaIngresso.BackColor = Color.WhiteSmoke
            TotaleRitenutaIngresso.Font = New Drawing.Font(TotaleRitenutaIngresso.Font.Name, TotaleRitenutaIngresso.Font.Size, FontStyle.Regular)

            If EsistenzaDocumentiConRitenutaTMP = True Then

                TotaleRitenutaIngresso.Enabled = True

            Else

                TotaleRitenutaIngresso.Enabled = False
                TotaleRitenutaIngresso.Text = ""

            End If

            TotaleQuantitaArticoliUscita.Visible = False
            TotaleQuantitaArticoliUscita.Text = ""

            TotaleQuantitaArticoliIngresso.Visible = False
            TotaleQuantitaArticoliIngresso.Text = ""

            ' ************************************************

            TotaleQuantitaArticoliUscita.BackColor = Color.WhiteSmoke
            TotaleQuantitaArticoliUscita.Font = New Drawing.Font(TotaleQuantitaArticoliUscita.Font.Name, TotaleQuantitaArticoliUscita.Font.Size, FontStyle.Regular)

            TotaleQuantitaArticoliIngresso.BackColor = Color.WhiteSmoke
            TotaleQuantitaArticoliIngresso.Font = New Drawing.Font(TotaleQuantitaArticoliIngresso.Font.Name, TotaleQuantitaArticoliIngresso.Font.Size, FontStyle.Regular)

        End If


        ' In the IVA view the VAT totals are the highlighted ones, and the withholding totals are
        ' always turned off and blanked.
        If TipoVisualizzazione.Text.Contains("Iva") Then

            TotaleImponibileUscita.BackColor = Color.WhiteSmoke
            TotaleImponibileUscita.Font = New Drawing.Font(TotaleImponibileUscita.Font.Name, TotaleImponibileUscita.Font.Size, FontStyle.Regular)

            TotaleIvaUscita.BackColor = TipoDocumentoUscita.BackColor
            TotaleIvaUscita.Font = New Drawing.Font(TotaleIvaUscita.Font.Name, TotaleIvaUscita.Font.Size, FontStyle.Bold)

            TotaleUscita.BackColor = Color.WhiteSmoke
            TotaleUscita.Font = New Drawing.Font(TotaleUscita.Font.Name, TotaleUscita.Font.Size, FontStyle.Regular)

            TotaleRitenutaUscita.BackColor = Color.WhiteSmoke
            TotaleRitenutaUscita.Font = New Drawing.Font(TotaleRitenutaUscita.Font.Name, TotaleRitenutaUscita.Font.Size, FontStyle.Regular)
            TotaleRitenutaUscita.Visible = False

            TotaleRitenutaUscita.Text = ""


            ' ***********************************************************


            TotaleImponibileIngresso.BackColor = Color.WhiteSmoke
            TotaleImponibileIngresso.Font = New Drawing.Font(TotaleImponibileIngresso.Font.Name, TotaleImponibileIngresso.Font.Size, FontStyle.Regular)

            TotaleIvaIngresso.BackColor = TipoDocumentoUscita.BackColor
            TotaleIvaIngresso.Font = New Drawing.Font(TotaleIvaIngresso.Font.Name, TotaleIvaIngresso.Font.Size, FontStyle.Bold)

            TotaleIngresso.BackColor = Color.WhiteSmoke
            TotaleIngresso.Font = New Drawing.Font(TotaleIngresso.Font.Name, TotaleIngresso.Font.Size, FontStyle.Regular)

            TotaleRitenutaIngresso.BackColor = Color.WhiteSmoke
            TotaleRitenutaIngresso.Font = New Drawing.Font(TotaleRitenutaIngresso.Font.Name, TotaleRitenutaIngresso.Font.Size, FontStyle.Regular)

            TotaleRitenutaIngresso.Enabled = False
            TotaleRitenutaIngresso.Text = ""

            ' ************************************************

            TotaleQuantitaArticoliUscita.Visible = False
            TotaleQuantitaArticoliUscita.Text = ""

            TotaleQuantitaArticoliIngresso.Visible = False
            TotaleQuantitaArticoliIngresso.Text = ""

            TotaleQuantitaArticoliUscita.BackColor = Color.WhiteSmoke
            TotaleQuantitaArticoliUscita.Font = New Drawing.Font(TotaleQuantitaArticoliUscita.Font.Name, TotaleQuantitaArticoliUscita.Font.Size, FontStyle.Regular)

            TotaleQuantitaArticoliIngresso.BackColor = Color.WhiteSmoke
            TotaleQuantitaArticoliIngresso.Font = New Drawing.Font(TotaleQuantitaArticoliIngresso.Font.Name, TotaleQuantitaArticoliIngresso.Font.Size, FontStyle.Regular)

        End If


        ' In the article view the taxable totals and the quantity totals are highlighted, and the
        ' VAT, grand-total and withholding texts are cleared. Those values do not apply to article
        ' rows.
        If TipoVisualizzazione.Text.Contains("Articoli") Then

            TotaleImponibileUscita.BackColor = TipoDocumentoUscita.BackColor
            TotaleImponibileUscita.Font = New Drawing.Font(TotaleImponibileUscita.Font.Name, TotaleImponibileUscita.Font.Size, FontStyle.Bold)

            TotaleIvaUscita.BackColor = Color.WhiteSmoke
            TotaleIvaUscita.Font = New Drawing.Font(TotaleIvaUscita.Font.Name, TotaleIvaUscita.Font.Size, FontStyle.Regular)

            TotaleUscita.BackColor = Color.WhiteSmoke
            TotaleUscita.Font = New Drawing.Font(TotaleUscita.Font.Name, TotaleUscita.Font.Size, FontStyle.Regular)

            TotaleRitenutaUscita.BackColor = Color.WhiteSmoke
            TotaleRitenutaUscita.Font = New Drawing.Font(TotaleRitenutaUscita.Font.Name, TotaleRitenutaUscita.Font.Size, FontStyle.Regular)
            TotaleRitenutaUscita.Visible = False

            TotaleRitenutaUscita.Text = ""
            TotaleUscita.Text = ""
            TotaleIvaUscita.Text = ""


            ' *********************************************************************


            TotaleImponibileIngresso.BackColor = TipoDocumentoUscita.BackColor
            TotaleImponibileIngresso.Font = New Drawing.Font(TotaleImponibileIngresso.Font.Name, TotaleImponibileIngresso.Font.Size, FontStyle.Bold)

            TotaleIvaIngresso.BackColor = Color.WhiteSmoke
            TotaleIvaIngresso.Font = New Drawing.Font(TotaleIvaIngresso.Font.Name, TotaleIvaIngresso.Font.Size, FontStyle.Regular)

            TotaleIngresso.BackColor = Color.WhiteSmoke
            TotaleIngresso.Font = New Drawing.Font(TotaleIngresso.Font.Name, TotaleIngresso.Font.Size, FontStyle.Regular)

            TotaleRitenutaIngresso.BackColor = Color.WhiteSmoke
            TotaleRitenutaIngresso.Font = New Drawing.Font(TotaleRitenutaIngresso.Font.Name, TotaleRitenutaIngresso.Font.Size, FontStyle.Regular)
            TotaleRitenutaIngresso.Enabled = False

            TotaleRitenutaIngresso.Text = ""
            TotaleIngresso.Text = ""
            TotaleIvaIngresso.Text = ""

            ' ********************************************************************************

            TotaleQuantitaArticoliUscita.BackColor = TipoDocumentoUscita.BackColor
            TotaleQuantitaArticoliIngresso.BackColor = TipoDocumentoUscita.BackColor
            TotaleQuantitaArticoliUscita.Visible = True
            TotaleQuantitaArticoliIngresso.Visible = True

        End If

        ' *************************************************************************************

        If GrigliaUscita.RowCount = 0 Then

            TotaleImponibileUscita.Text = ""
            TotaleImponibileUscita.BackColor = Color.WhiteSmoke
            TotaleImponibileUscita.Font = New Drawing.Font(TotaleImponibileUscita.Font.Name, TotaleImponibileUscita.Font.Size, FontStyle.Regular)

            TotaleUscita.Text = ""
            TotaleUscita.BackColor = Color.WhiteSmoke
            TotaleUscita.Font = New Drawing.Font(TotaleUscita.Font.Name, TotaleUscita.Font.Size, FontStyle.Regular)

            TotaleRitenutaUscita.Text = ""
            TotaleRitenutaUscita.Visible = False
            TotaleRitenutaUscita.BackColor = Color.WhiteSmoke
            TotaleRitenutaUscita.Font = New Drawing.Font(TotaleRitenutaUscita.Font.Name, TotaleRitenutaUscita.Font.Size, FontStyle.Regular)

            TotaleIvaUscita.Text = ""
            TotaleIvaUscita.BackColor = Color.WhiteSmoke
            TotaleIvaUscita.Font = New Drawing.Font(TotaleIvaUscita.Font.Name, TotaleIvaUscita.Font.Size, FontStyle.Regular)

            ' ***********************************************

            TotaleQuantitaArticoliUscita.Text = ""
            TotaleQuantitaArticoliUscita.BackColor = Color.WhiteSmoke
            TotaleQuantitaArticoliUscita.Font = New Drawing.Font(TotaleQuantitaArticoliUscita.Font.Name, TotaleQuantitaArticoliUscita.Font.Size, FontStyle.Regular)

        End If

        ' This is the same reset for an empty incoming grid. Here the withholding box is disabled
        ' instead of hidden, following the pattern used for the incoming side throughout.
        If GrigliaIngresso.RowCount = 0 Then

            TotaleImponibileIngresso.Text = ""
            TotaleImponibileIngresso.BackColor = Color.WhiteSmoke
            TotaleImponibileIngresso.Font = New Drawing.Font(TotaleImponibileIngresso.Font.Name, TotaleImponibileIngresso.Font.Size, FontStyle.Regular)

            TotaleIngresso.Text = ""
            TotaleIngresso.BackColor = Color.WhiteSmoke
            TotaleIngresso.Font = New Drawing.Font(TotaleIngresso.Font.Name, TotaleIngresso.Font.Size, FontStyle.Regular)

            TotaleRitenutaIngresso.Text = ""
            TotaleRitenutaIngresso.Enabled = False
            TotaleRitenutaIngresso.BackColor = Color.WhiteSmoke
            TotaleRitenutaIngresso.Font = New Drawing.Font(TotaleRitenutaIngresso.Font.Name, TotaleRitenutaIngresso.Font.Size, FontStyle.Regular)

            TotaleIvaIngresso.Text = ""
            TotaleIvaIngresso.BackColor = Color.WhiteSmoke
            TotaleIvaIngresso.Font = New Drawing.Font(TotaleIvaIngresso.Font.Name, TotaleIvaIngresso.Font.Size, FontStyle.Regular)

            TotaleQuantitaArticoliIngresso.Text = ""
            TotaleQuantitaArticoliIngresso.BackColor = Color.WhiteSmoke
            TotaleQuantitaArticoliIngresso.Font = New Drawing.Font(TotaleQuantitaArticoliIngresso.Font.Name, TotaleQuantitaArticoliIngresso.Font.Size, FontStyle.Regular)

        End If

        ' A visible outgoing withholding total that converts to zero is blanked. For example, if
        ' ConvertiInNumero returns 0 for the text, the box shows nothing instead of a zero amount.
        ' This check applies only to the outgoing box, because the incoming one is never hidden.
        If TotaleRitenutaUscita.Visible = True Then

            If ConvertiInNumero(TotaleRitenutaUscita.Text) = 0 Then
                TotaleRitenutaUscita.Text = ""
            End If

        End If

    End Sub
End Class
