' Fills in and lays out the information panel and the payment-schedule controls of the document
' form from the state of other controls on the same form. AggiornaGrigliaInfo turns visible status
' labels into rows of GrigliaInfo. BloccaSbloccaCampiScadenzeInBaseAlloStatoPagamento locks or
' unlocks the schedule-editing controls from the credit/debit flags and the payment-status label
' text. LabelStatoPagamento_TextChanged reruns that check whenever the status text changes. The
' remaining handlers keep GroupBox12's width and visibility in step with its neighbouring group
' boxes, toggle the job-code field, and open the account statement for the selected party.
Imports MySql.Data
Imports System
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports VB = Microsoft.VisualBasic
Imports System.Data.Odbc
Imports ActiveReports

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each visible, non-empty status adds two rows to GrigliaInfo after DimensionaGrigliaInfo
    ''' runs: a grey caption in the regular font, then its value in bold. Every row is addressed as
    ''' RowCount - 1 right after Rows.Add, so each style is set on the row just appended. The two
    ''' Font objects are created once per call and shared by all cells set here.
    ''' </summary>
    Public Sub AggiornaGrigliaInfo()

        Dim FontDescrizione As Font = New Font("Arial", 9.0!, FontStyle.Regular)
        Dim FontValore As Font = New Font("Arial", 9.0!, FontStyle.Bold)

        DimensionaGrigliaInfo()

        If Me.LabelEsigibilitaIva.Visible = True Then
            GrigliaInfo.Rows.Add()
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Value = "» Esigibilità IVA:"
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.ForeColor = Color.DimGray
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.Font = FontDescrizione
            GrigliaInfo.Rows.Add()
            ' Double quotes are stripped from the label text, so a label showing "Differita" with
            ' its quotes appears in the grid as Differita.
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Value = LabelEsigibilitaIva.Text.Replace("""", "")
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.ForeColor = Color.DimGray
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.Font = FontValore
        End If

        If Me.LabelModalitaPrezzi.Visible = True Then
            GrigliaInfo.Rows.Add()
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Value = "» Modalità Prezzi:"
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.ForeColor = Color.DimGray
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.Font = FontDescrizione
            GrigliaInfo.Rows.Add()
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Value = LabelModalitaPrezzi.Text.Replace("""", "")
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.ForeColor = Color.DimGray
            GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.Font = FontValore
        End If

        If Me.InviaFatturaElettronica.Visible = True Then
            ' The SDI row is added only when the send control is visible and a status text exists.
            If Me.LabelStatoFE.Text <> "" Then
                GrigliaInfo.Rows.Add()
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Value = "» Stato Invio Sdi:"
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.ForeColor = Color.DimGray
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.Font = FontDescrizione
                GrigliaInfo.Rows.Add()
                ' The value joins status and progressive number, for example "Consegnata" and "12"
                ' become "Consegnata (12)". Its colour is copied from the status label, so the
                ' grid repeats that label's colour coding.
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Value = LabelStatoFE.Text & " (" & LabelProgressivoFE.Text & ")"
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.ForeColor = LabelStatoFE.ForeColor
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.Font = FontValore
            End If
        End If

        If LabelStatoPagamento.Visible = True Then
            If LabelStatoPagamento.Text <> "" Then
                GrigliaInfo.Rows.Add()
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Value = "» Stato Pagamento:"
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.ForeColor = Color.DimGray
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.Font = FontDescrizione
                GrigliaInfo.Rows.Add()
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Value = LabelStatoPagamento.Text
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.ForeColor = LabelStatoPagamento.ForeColor
                GrigliaInfo.Rows(GrigliaInfo.RowCount - 1).Cells(0).Style.Font = FontValore
            End If
        End If

    End Sub

    Private Sub GroupBox12_Resize(sender As Object, e As EventArgs) Handles GroupBox12.Resize
        ' Widths below 3 are left alone. Any other width is forced to the space GroupBox30 leaves
        ' beside GroupBoxAgente, less 1 pixel, for example 600 - 200 - 1 = 399. Setting Width here
        ' raises Resize again, but then the width already equals the target, so the value does not
        ' change again.
        If GroupBox12.Width < 3 Then
        Else
            GroupBox12.Width = GroupBox30.Width - GroupBoxAgente.Width - 1
        End If
    End Sub

    Private Sub GroupBoxVuotoPagamenti_VisibleChanged(sender As Object, e As EventArgs) Handles GroupBoxVuotoPagamenti.VisibleChanged
        ' GroupBox12 copies the visibility of whichever of GroupBoxVuotoPagamenti or
        ' GroupBoxAgente changed last.
        GroupBox12.Visible = GroupBoxVuotoPagamenti.Visible
    End Sub

    Private Sub GroupBoxAgente_VisibleChanged(sender As Object, e As EventArgs) Handles GroupBoxAgente.VisibleChanged
        GroupBox12.Visible = GroupBoxAgente.Visible
    End Sub

    Public Sub BloccaSbloccaCampiScadenzeInBaseAlloStatoPagamento()

        ' And binds tighter than Or, so this reads as (neither CreaCredito nor CreaDebito checked)
        ' Or Indice equal to 0. In either case the schedule stays editable whatever the payment
        ' status.
        If CreaCredito.Checked = False And CreaDebito.Checked = False Or Val(Me.Indice.Text) = 0 Then

            UtilizzaScadenzeManuali.Enabled = True
            GroupBoxTipoPagamentoScadenzeAutomatiche.Enabled = True
            CancellaScadenzeVisualizzate.Enabled = True
            InserisciScadenza.Enabled = True
            DescrizionePagamentoScadenza.Enabled = True
            ImportoScadenza.Enabled = True
            DataScadenza.Enabled = True
        Else

            ' Only the exact texts "Documento Pagato" and "Pagato Parzialmente" lock the schedule
            ' controls. "Documento non Pagato" and any other text, including an empty one, leave
            ' them all enabled.
            Select Case LabelStatoPagamento.Text

                Case "Documento Pagato"

                    UtilizzaScadenzeManuali.Enabled = False
                    GroupBoxTipoPagamentoScadenzeAutomatiche.Enabled = False
                    CancellaScadenzeVisualizzate.Enabled = False
                    InserisciScadenza.Enabled = False
                    DescrizionePagamentoScadenza.Enabled = False
                    ImportoScadenza.Enabled = False
                    DataScadenza.Enabled = False


                Case "Pagato Parzialmente"

                    UtilizzaScadenzeManuali.Enabled = False
                    GroupBoxTipoPagamentoScadenzeAutomatiche.Enabled = False
                    CancellaScadenzeVisualizzate.Enabled = False
                    InserisciScadenza.Enabled = False
                    DescrizionePagamentoScadenza.Enabled = False
                    ImportoScadenza.Enabled = False
                    DataScadenza.Enabled = False

                Case "Documento non Pagato"

                    UtilizzaScadenzeManuali.Enabled = True
                    GroupBoxTipoPagamentoScadenzeAutomatiche.Enabled = True
                    CancellaScadenzeVisualizzate.Enabled = True
                    InserisciScadenza.Enabled = True
                    DescrizionePagamentoScadenza.Enabled = True
                    ImportoScadenza.Enabled = True
                    DataScadenza.Enabled = True
                Case Else

                    UtilizzaScadenzeManuali.Enabled = True
                    GroupBoxTipoPagamentoScadenzeAutomatiche.Enabled = True
                    CancellaScadenzeVisualizzate.Enabled = True
                    InserisciScadenza.Enabled = True
                    DescrizionePagamentoScadenza.Enabled = True
                    ImportoScadenza.Enabled = True
                    DataScadenza.Enabled = True
            End Select

        End If

    End Sub

    Private Sub LabelStatoPagamento_TextChanged(sender As Object, e As EventArgs) Handles LabelStatoPagamento.TextChanged
        ' With no rows in GrigliaScadenze the status is ignored and every schedule control is
        ' enabled, so there is always a way to enter the first due date.
        If GrigliaScadenze.RowCount > 0 Then
            BloccaSbloccaCampiScadenzeInBaseAlloStatoPagamento()
        Else
            UtilizzaScadenzeManuali.Enabled = True
            GroupBoxTipoPagamentoScadenzeAutomatiche.Enabled = True
            CancellaScadenzeVisualizzate.Enabled = True
            InserisciScadenza.Enabled = True
            DescrizionePagamentoScadenza.Enabled = True
            ImportoScadenza.Enabled = True
            DataScadenza.Enabled = True
        End If
    End Sub

    Private Sub IndiceCommessa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IndiceCommessa.SelectedIndexChanged
        ' Val returns 0 for empty or non-numeric text, so CodiceCommessa is only disabled when a
        ' positive job index is selected.
        If Val(IndiceCommessa.Text) > 0 Then
            CodiceCommessa.Enabled = False
        Else
            CodiceCommessa.Enabled = True
        End If
    End Sub

    Private Sub VisualizzaEstrattoContoCliente_Click(sender As Object, e As EventArgs) Handles VisualizzaEstrattoContoCliente.Click
        ' Val returns 0 when no party index is set, which blocks opening the statement. Style 48
        ' shows the message with the exclamation icon.
        If Val(IndiceAnagrafica.Text) = 0 Then
            MsgBox("Sezionare l'anagrafica prima di aprire la visualizzazione dell'estratto conto!", 48)
            If RagioneSociale.Visible Then RagioneSociale.Focus()
        Else
            ' The default instance of the statement form is disposed first, so the following
            ' accesses work on a fresh instance. The party code and name must be written before
            ' VisualizzaEstratti_Click is called, because that call runs right after Show.
            F_SituazioneCompletaPagamentiAnagrafiche.Dispose()
            F_SituazioneCompletaPagamentiAnagrafiche.CodiceRagioneSociale.Text = CodiceAnagrafica.Text
            F_SituazioneCompletaPagamentiAnagrafiche.RagioneSociale.Text = RagioneSociale.Text
            F_SituazioneCompletaPagamentiAnagrafiche.Show()
            F_SituazioneCompletaPagamentiAnagrafiche.VisualizzaEstratti_Click("", Me.AcceptButton)
        End If
    End Sub

End Class
