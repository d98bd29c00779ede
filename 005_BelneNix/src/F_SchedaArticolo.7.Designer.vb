Partial Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrezzoVendita5IvaInclusa As System.Windows.Forms.TextBox
    Friend WithEvents PrezzoVendita4IvaInclusa As System.Windows.Forms.TextBox
    Friend WithEvents PrezzoVendita3IvaInclusa As System.Windows.Forms.TextBox
    Friend WithEvents PrezzoVendita2IvaInclusa As System.Windows.Forms.TextBox
    Friend WithEvents PrezzoVendita1IvaInclusa As System.Windows.Forms.TextBox
    Friend WithEvents PrezzoAcquistoIvaInclusa As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents QuantitaRiordino As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ScortaMinima As System.Windows.Forms.TextBox
    Friend WithEvents ArticoloComposto As System.Windows.Forms.RadioButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Articolo As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxTipologiaArticolo As System.Windows.Forms.GroupBox
    Friend WithEvents PanelKitProduzione As System.Windows.Forms.Panel
    Friend WithEvents ArticoloCompostoProduzione As System.Windows.Forms.RadioButton
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ArticoloCompostoKit As System.Windows.Forms.RadioButton
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents DistintaBase As System.Windows.Forms.Button
    Friend WithEvents Produci As System.Windows.Forms.Button
    Friend WithEvents PanelTipologiaArticolo As System.Windows.Forms.Panel
    Friend WithEvents LabelTipologiaArticolo As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LabelKITProduzione As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSeriali As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaSerialiDisponibili As System.Windows.Forms.DataGridView
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PredefinitoAcquisto As System.Windows.Forms.RadioButton
    Friend WithEvents PredefinitoAcquistoIvato As System.Windows.Forms.RadioButton
    Friend WithEvents ImmagineImponibileAcquisto As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineIvatoAcquisto As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineNoPredefinito As System.Windows.Forms.PictureBox
    Friend WithEvents ImmaginePredefinito As System.Windows.Forms.PictureBox
End Class
