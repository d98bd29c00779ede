''' <summary>
''' Editor of the prima nota accounts (TabellaContiPrimaNota). The fields, the grid and their code
''' are F_PrimaNota's hidden panel GroupBox1 (AggiornaGrigliaConti, InserisciConto_Click,
''' CancellaConto, ContoUtilizzato in F_PrimaNota.5.vb): this window only shows that panel while it
''' is open and gives it back to F_PrimaNota, hidden as before, when it closes.
''' </summary>
Public Class F_ContiPrimaNota

    Private PosizionePannello As Point
    Private DimensioniPannello As Size
    Private DimensioniGriglia As Size
    Private AncoraggioGriglia As AnchorStyles

    Private Sub F_ContiPrimaNota_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Conti di prima nota"

        PosizionePannello = F_PrimaNota.GroupBox1.Location
        DimensioniPannello = F_PrimaNota.GroupBox1.Size
        DimensioniGriglia = F_PrimaNota.GrigliaConti.Size
        AncoraggioGriglia = F_PrimaNota.GrigliaConti.Anchor

        ' The grid grows with the window; the rest of the panel keeps its layout.
        F_PrimaNota.GrigliaConti.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(F_PrimaNota.GroupBox1)
        F_PrimaNota.GroupBox1.Dock = DockStyle.Fill
        F_PrimaNota.GroupBox1.Visible = True

        F_PrimaNota.PulisciCampiConti()
        F_PrimaNota.NomeConto.Focus()
    End Sub

    Private Sub F_ContiPrimaNota_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Given back before the caller disposes this window, which would dispose its children.
        F_PrimaNota.GroupBox1.Visible = False
        F_PrimaNota.GroupBox1.Dock = DockStyle.None
        F_PrimaNota.Controls.Add(F_PrimaNota.GroupBox1)
        F_PrimaNota.GroupBox1.Location = PosizionePannello
        F_PrimaNota.GroupBox1.Size = DimensioniPannello
        F_PrimaNota.GrigliaConti.Anchor = AncoraggioGriglia
        F_PrimaNota.GrigliaConti.Size = DimensioniGriglia
    End Sub

End Class
