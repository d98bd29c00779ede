Partial Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceFornitori As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents CodiceABarre As System.Windows.Forms.ComboBox
    Friend WithEvents PrezzoFornitore As System.Windows.Forms.TextBox
    Friend WithEvents CodiceArticoloFornitore As System.Windows.Forms.TextBox
    Friend WithEvents ImmagineNoImage As System.Windows.Forms.PictureBox
    Friend WithEvents AggiornaSoloPrezzoFornitore As System.Windows.Forms.CheckBox
    Friend WithEvents InformazioniPrezziFornitori As System.Windows.Forms.PictureBox
    Friend WithEvents VisualizzaUltimiAcquisti As System.Windows.Forms.Label
    Friend WithEvents Sconto2Fornitore As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Fornitore As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaUltimiAcquisti As System.Windows.Forms.DataGridView
    Friend WithEvents LabelUltimiAcquisti As System.Windows.Forms.Label
    Friend WithEvents IndiceDocumentoFornitore As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxUltimiAcquisti As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCodiciFatturaPA As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceCodiceFatturaPA As System.Windows.Forms.TextBox
    Friend WithEvents CancellaTuttiCodiciFatturaPA As System.Windows.Forms.Button
    Friend WithEvents InserisciCodiceFatturaPA As System.Windows.Forms.Button
    Friend WithEvents GrigliaCodiciFatturaPA As System.Windows.Forms.DataGridView
    Friend WithEvents CodiceFatturaPA As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxCampiRinominabili As System.Windows.Forms.GroupBox

    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxMagazzini As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaMagazzini As System.Windows.Forms.DataGridView
    Friend WithEvents InTuttiIMagazzini As System.Windows.Forms.CheckBox
    Friend WithEvents PanelInTuttiIMagazzini As System.Windows.Forms.Panel
    Friend WithEvents LabelGiacenzaTotale As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents MagazzinoArrivo As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMagazzino As System.Windows.Forms.Label
    Friend WithEvents MagazzinoPartenza As System.Windows.Forms.ComboBox
    Friend WithEvents SpostaArticolo As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents QtaDaSpostare As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents DataSpostamento As System.Windows.Forms.TextBox
    Friend WithEvents LabelSpostaArticolo As System.Windows.Forms.Label
End Class
