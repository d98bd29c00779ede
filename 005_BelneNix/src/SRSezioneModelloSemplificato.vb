' Builds a price-list section of an ActiveReports report, bound to TabellaStampa rows read in
' Indice order. ReportStart scans slots 1 to 100 of VRigaOFT once to count rows with a positive
' column 3 and to total column 2. Detail1_Format reads those totals for each row to decide whether
' the price controls show. It also sets the label text from the IvaInclusa checkbox.
Imports DataDynamics.ActiveReports.Document
Imports System

Partial Public Class SRSezioneModelloSemplificato
    Dim sqlString As String
    Dim reader As OleDb.OleDbDataReader
    ''' <summary>
    ''' These totals are set only in ReportStart, and Detail1_Format reads them for every row, so
    ''' they must be computed before formatting starts.
    ''' </summary>
    Dim NumeroRigheConPrezzoValorizzato As Integer
    Dim QuantitaTotaliRighe As Integer

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        sqlString = "Select * FROM TabellaStampa ORDER BY Indice"
        Dim comm As OleDb.OleDbCommand = New OleDb.OleDbCommand(sqlString, ConnessioneDBL)
        reader = comm.ExecuteReader
        Me.DataSource = reader

        NumeroRigheConPrezzoValorizzato = 0
        QuantitaTotaliRighe = 0
        For i = 1 To 100
            ' Val turns text that is not numeric into 0. For example, column 3 values 5, 0, 0…
            ' with column 2 summing to 1 give a count of 1 and a quantity of 1, so the price
            ' controls are hidden.
            If Val(VRigaOFT(i, 3)) > 0 Then
                NumeroRigheConPrezzoValorizzato = NumeroRigheConPrezzoValorizzato + 1
            End If
            QuantitaTotaliRighe = QuantitaTotaliRighe + Val(VRigaOFT(i, 2))
        Next

        ' Detail1_Format repeats this test, so the two conditions must change together.
        If NumeroRigheConPrezzoValorizzato = 1 And QuantitaTotaliRighe <= 1 Then
            NascondiCampiPrezzo()
            Detail1.Height = 0.5
        End If

        If F_Documenti.IvaInclusa.Checked = False Then
            Label2.Text = "Prezzo"
            Label4.Text = "Totale"
        Else
            Label2.Text = "Prezzo i.i."
            Label4.Text = "Totale i.i."
        End If

    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

        Qta.Text = FormatNumber(ConvertiInNumero(Qta.Text), g_DecimaliQta)
        PrezzoUnitario.Text = FormatNumber(ConvertiInNumero(PrezzoUnitario.Text), g_DecimaliPrezzo)
        Totale.Text = FormatNumber(ConvertiInNumero(Totale.Text), g_DecimaliValuta)

        ' Control visibility carries over from row to row, so outside this case each row must set
        ' it explicitly in one branch or the other.
        If NumeroRigheConPrezzoValorizzato = 1 And QuantitaTotaliRighe <= 1 Then
        Else
            If ConvertiInNumero(Qta.Text) > 0 Then
                VisualizzaCampiPrezzo()
                Me.Detail1.Height = 0.9
            Else
                NascondiCampiPrezzo()
                Me.Detail1.Height = 0.5
            End If
        End If

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' VisualizzaCampiPrezzo turns the same eleven controls back on.
    ''' </summary>
    Public Sub NascondiCampiPrezzo()
        Qta.Visible = False
        PrezzoUnitario.Visible = False
        Totale.Visible = False
        CodiceIva.Visible = False
        Line1.Visible = False
        Line2.Visible = False
        Line3.Visible = False
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
    End Sub
    Public Sub VisualizzaCampiPrezzo()
        Qta.Visible = True
        PrezzoUnitario.Visible = True
        Totale.Visible = True
        CodiceIva.Visible = True
        Line1.Visible = True
        Line2.Visible = True
        Line3.Visible = True
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
    End Sub
End Class
