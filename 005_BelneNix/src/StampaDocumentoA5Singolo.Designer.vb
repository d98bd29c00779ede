Partial Public Class StampaDocumentoA5Singolo
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaDocumentoA5Singolo))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource()
        Me.Intestazione1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione1_3 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione1_4 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione1_5 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione1_6 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione1_7 = New DataDynamics.ActiveReports.TextBox()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Shape3 = New DataDynamics.ActiveReports.Shape()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.TipoDocumento1 = New DataDynamics.ActiveReports.Label()
        Me.Cliente1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.Cliente1_3 = New DataDynamics.ActiveReports.TextBox()
        Me.Cliente1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.Cliente1_4 = New DataDynamics.ActiveReports.TextBox()
        Me.Cliente1_5 = New DataDynamics.ActiveReports.TextBox()
        Me.NumeroDocumento1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.DataDocumento1 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.Descrizione1 = New DataDynamics.ActiveReports.TextBox()
        Me.Qta1 = New DataDynamics.ActiveReports.TextBox()
        Me.PrezzoUnitario1 = New DataDynamics.ActiveReports.TextBox()
        Me.PrezzoTotale1 = New DataDynamics.ActiveReports.TextBox()
        Me.CodiceIva1 = New DataDynamics.ActiveReports.TextBox()
        Me.Sconto1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.Sconto2_1 = New DataDynamics.ActiveReports.TextBox()
        Me.Label5 = New DataDynamics.ActiveReports.Label()
        Me.Ritenuta1 = New DataDynamics.ActiveReports.CheckBox()
        Me.LabelRitenuta1 = New DataDynamics.ActiveReports.Label()
        Me.Sconto2_2 = New DataDynamics.ActiveReports.TextBox()
        Me.Sconto1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.Ritenuta2 = New DataDynamics.ActiveReports.CheckBox()
        Me.Logo1 = New DataDynamics.ActiveReports.Picture()
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.RigaAliquota1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.RigaImponibile1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.RigaImposta1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.RigaAliquota1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.RigaImponibile1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.RigaImposta1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.RigaAliquota1_3 = New DataDynamics.ActiveReports.TextBox()
        Me.RigaImponibile1_3 = New DataDynamics.ActiveReports.TextBox()
        Me.RigaImposta1_3 = New DataDynamics.ActiveReports.TextBox()
        Me.TextTotali1 = New DataDynamics.ActiveReports.TextBox()
        Me.Label11 = New DataDynamics.ActiveReports.Label()
        Me.Pagamento1 = New DataDynamics.ActiveReports.TextBox()
        Me.CodiceIva1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.CodiceIva1_3 = New DataDynamics.ActiveReports.TextBox()
        Me.CodiceIva1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.LabelTotale2 = New DataDynamics.ActiveReports.Label()
        Me.Totale2 = New DataDynamics.ActiveReports.TextBox()
        Me.LabelTotaleRitenuta = New DataDynamics.ActiveReports.Label()
        Me.TotaleRitenuta = New DataDynamics.ActiveReports.TextBox()
        Me.TotaleIva = New DataDynamics.ActiveReports.TextBox()
        Me.LabelTotaleIva = New DataDynamics.ActiveReports.Label()
        Me.TotaleImponibile = New DataDynamics.ActiveReports.TextBox()
        Me.LabelTotaleImponibile = New DataDynamics.ActiveReports.Label()
        Me.LabelTotaleAcconto = New DataDynamics.ActiveReports.Label()
        Me.TotaleAcconto = New DataDynamics.ActiveReports.TextBox()
        Me.LabelBollo = New DataDynamics.ActiveReports.Label()
        Me.Bollo = New DataDynamics.ActiveReports.TextBox()
        Me.ImportoSottraiAggiungi = New DataDynamics.ActiveReports.TextBox()
        Me.LabelSottraiAggiungi = New DataDynamics.ActiveReports.Label()
        Me.LabelTotaleImportiImponibili = New DataDynamics.ActiveReports.Label()
        Me.TotaleImportiImponibili = New DataDynamics.ActiveReports.TextBox()
        Me.LabelSpeseIncasso = New DataDynamics.ActiveReports.Label()
        Me.SpeseIncasso = New DataDynamics.ActiveReports.TextBox()
        Me.Spese = New DataDynamics.ActiveReports.TextBox()
        Me.LabelSpese = New DataDynamics.ActiveReports.Label()
        Me.SerialeBollo = New DataDynamics.ActiveReports.TextBox()
        Me.TextLabelTotali1 = New DataDynamics.ActiveReports.TextBox()
        Me.Totale1 = New DataDynamics.ActiveReports.TextBox()
        Me.LabelTotale1 = New DataDynamics.ActiveReports.Label()
        Me.Line3 = New DataDynamics.ActiveReports.Line()
        Me.Line5 = New DataDynamics.ActiveReports.Line()
        Me.MessaggioFineDocumento1 = New DataDynamics.ActiveReports.TextBox()
        Me.DataScadenza1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.ImportoScadenza1_1 = New DataDynamics.ActiveReports.TextBox()
        Me.DataScadenza1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.ImportoScadenza1_2 = New DataDynamics.ActiveReports.TextBox()
        Me.DataScadenza1_3 = New DataDynamics.ActiveReports.TextBox()
        Me.ImportoScadenza1_3 = New DataDynamics.ActiveReports.TextBox()
        Me.DataScadenza1_4 = New DataDynamics.ActiveReports.TextBox()
        Me.ImportoScadenza1_4 = New DataDynamics.ActiveReports.TextBox()
        Me.Line7 = New DataDynamics.ActiveReports.Line()
        Me.DataScadenza1_5 = New DataDynamics.ActiveReports.TextBox()
        Me.ImportoScadenza1_5 = New DataDynamics.ActiveReports.TextBox()
        Me.Pagine = New DataDynamics.ActiveReports.ReportInfo()
        Me.PagineTotali = New DataDynamics.ActiveReports.TextBox()
        Me.Label14 = New DataDynamics.ActiveReports.Label()
        Me.TextTotali3 = New DataDynamics.ActiveReports.TextBox()
        Me.TextLabelTotali3 = New DataDynamics.ActiveReports.TextBox()
        Me.Line12 = New DataDynamics.ActiveReports.Line()
        Me.LabelTotale3 = New DataDynamics.ActiveReports.Label()
        Me.MessaggioFineDocumento3 = New DataDynamics.ActiveReports.TextBox()
        Me.Totale3 = New DataDynamics.ActiveReports.TextBox()
        Me.Pagamento3 = New DataDynamics.ActiveReports.TextBox()
        Me.PrezzoUnitario1Ric = New DataDynamics.ActiveReports.TextBox()
        Me.PrezzoTotale1Ric = New DataDynamics.ActiveReports.TextBox()
        Me.Qta1Ric = New DataDynamics.ActiveReports.TextBox()
        Me.ImmagineFinePaginaDocumentiA5 = New DataDynamics.ActiveReports.Picture()
        Me.Logo1Full = New DataDynamics.ActiveReports.Picture()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
        Me.Field1 = New DataDynamics.ActiveReports.Field()
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader()
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        Me.CodiceAnagrafica = New DataDynamics.ActiveReports.Label()
        CType(Me.Intestazione1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoDocumento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroDocumento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataDocumento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qta1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoUnitario1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoTotale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ritenuta1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelRitenuta1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ritenuta2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaAliquota1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImponibile1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImposta1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaAliquota1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImponibile1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImposta1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaAliquota1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImponibile1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImposta1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextTotali1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagamento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleRitenuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleRitenuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleAcconto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleAcconto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelBollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoSottraiAggiungi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelSottraiAggiungi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleImportiImponibili, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImportiImponibili, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelSpeseIncasso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpeseIncasso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spese, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelSpese, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialeBollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLabelTotali1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessaggioFineDocumento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PagineTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextTotali3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLabelTotali3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessaggioFineDocumento3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagamento3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoUnitario1Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoTotale1Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qta1Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineFinePaginaDocumentiA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1Full, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceAnagrafica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Intestazione1_1
        '
        resources.ApplyResources(Me.Intestazione1_1, "Intestazione1_1")
        Me.Intestazione1_1.Name = "Intestazione1_1"
        '
        'Intestazione1_2
        '
        resources.ApplyResources(Me.Intestazione1_2, "Intestazione1_2")
        Me.Intestazione1_2.Name = "Intestazione1_2"
        '
        'Intestazione1_3
        '
        resources.ApplyResources(Me.Intestazione1_3, "Intestazione1_3")
        Me.Intestazione1_3.Name = "Intestazione1_3"
        '
        'Intestazione1_4
        '
        resources.ApplyResources(Me.Intestazione1_4, "Intestazione1_4")
        Me.Intestazione1_4.Name = "Intestazione1_4"
        '
        'Intestazione1_5
        '
        resources.ApplyResources(Me.Intestazione1_5, "Intestazione1_5")
        Me.Intestazione1_5.Name = "Intestazione1_5"
        '
        'Intestazione1_6
        '
        resources.ApplyResources(Me.Intestazione1_6, "Intestazione1_6")
        Me.Intestazione1_6.Name = "Intestazione1_6"
        '
        'Intestazione1_7
        '
        resources.ApplyResources(Me.Intestazione1_7, "Intestazione1_7")
        Me.Intestazione1_7.Name = "Intestazione1_7"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Shape3
        '
        resources.ApplyResources(Me.Shape3, "Shape3")
        Me.Shape3.LineColor = System.Drawing.Color.Gainsboro
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = 9.999999!
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.Gainsboro
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 3.384646!
        Me.Line1.X2 = 3.384646!
        Me.Line1.Y1 = 2.141732!
        Me.Line1.Y2 = 1.334531!
        '
        'TipoDocumento1
        '
        resources.ApplyResources(Me.TipoDocumento1, "TipoDocumento1")
        Me.TipoDocumento1.Name = "TipoDocumento1"
        '
        'Cliente1_1
        '
        resources.ApplyResources(Me.Cliente1_1, "Cliente1_1")
        Me.Cliente1_1.MultiLine = False
        Me.Cliente1_1.Name = "Cliente1_1"
        '
        'Cliente1_3
        '
        resources.ApplyResources(Me.Cliente1_3, "Cliente1_3")
        Me.Cliente1_3.Name = "Cliente1_3"
        '
        'Cliente1_2
        '
        resources.ApplyResources(Me.Cliente1_2, "Cliente1_2")
        Me.Cliente1_2.Name = "Cliente1_2"
        '
        'Cliente1_4
        '
        resources.ApplyResources(Me.Cliente1_4, "Cliente1_4")
        Me.Cliente1_4.Name = "Cliente1_4"
        '
        'Cliente1_5
        '
        resources.ApplyResources(Me.Cliente1_5, "Cliente1_5")
        Me.Cliente1_5.Name = "Cliente1_5"
        '
        'NumeroDocumento1
        '
        resources.ApplyResources(Me.NumeroDocumento1, "NumeroDocumento1")
        Me.NumeroDocumento1.Name = "NumeroDocumento1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'DataDocumento1
        '
        resources.ApplyResources(Me.DataDocumento1, "DataDocumento1")
        Me.DataDocumento1.Name = "DataDocumento1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Descrizione1
        '
        Me.Descrizione1.DataField = "Descrizione"
        resources.ApplyResources(Me.Descrizione1, "Descrizione1")
        Me.Descrizione1.Name = "Descrizione1"
        '
        'Qta1
        '
        Me.Qta1.DataField = "Qta"
        resources.ApplyResources(Me.Qta1, "Qta1")
        Me.Qta1.Name = "Qta1"
        '
        'PrezzoUnitario1
        '
        Me.PrezzoUnitario1.DataField = "PrezzoUnitario"
        resources.ApplyResources(Me.PrezzoUnitario1, "PrezzoUnitario1")
        Me.PrezzoUnitario1.Name = "PrezzoUnitario1"
        '
        'PrezzoTotale1
        '
        Me.PrezzoTotale1.DataField = "Totale"
        resources.ApplyResources(Me.PrezzoTotale1, "PrezzoTotale1")
        Me.PrezzoTotale1.Name = "PrezzoTotale1"
        '
        'CodiceIva1
        '
        Me.CodiceIva1.DataField = "CodiceIva"
        resources.ApplyResources(Me.CodiceIva1, "CodiceIva1")
        Me.CodiceIva1.Name = "CodiceIva1"
        '
        'Sconto1_1
        '
        Me.Sconto1_1.DataField = "Sconto1"
        resources.ApplyResources(Me.Sconto1_1, "Sconto1_1")
        Me.Sconto1_1.Name = "Sconto1_1"
        Me.Sconto1_1.Visible = False
        '
        'Sconto2_1
        '
        Me.Sconto2_1.DataField = "Sconto2"
        resources.ApplyResources(Me.Sconto2_1, "Sconto2_1")
        Me.Sconto2_1.Name = "Sconto2_1"
        Me.Sconto2_1.Visible = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Ritenuta1
        '
        Me.Ritenuta1.DataField = "Ritenuta"
        resources.ApplyResources(Me.Ritenuta1, "Ritenuta1")
        Me.Ritenuta1.Name = "Ritenuta1"
        Me.Ritenuta1.Visible = False
        '
        'LabelRitenuta1
        '
        resources.ApplyResources(Me.LabelRitenuta1, "LabelRitenuta1")
        Me.LabelRitenuta1.Name = "LabelRitenuta1"
        Me.LabelRitenuta1.Visible = False
        '
        'Sconto2_2
        '
        Me.Sconto2_2.DataField = "Sconto2"
        resources.ApplyResources(Me.Sconto2_2, "Sconto2_2")
        Me.Sconto2_2.Name = "Sconto2_2"
        Me.Sconto2_2.Visible = False
        '
        'Sconto1_2
        '
        Me.Sconto1_2.DataField = "Sconto1"
        resources.ApplyResources(Me.Sconto1_2, "Sconto1_2")
        Me.Sconto1_2.Name = "Sconto1_2"
        Me.Sconto1_2.Visible = False
        '
        'Ritenuta2
        '
        Me.Ritenuta2.DataField = "Ritenuta"
        resources.ApplyResources(Me.Ritenuta2, "Ritenuta2")
        Me.Ritenuta2.Name = "Ritenuta2"
        Me.Ritenuta2.Visible = False
        '
        'Logo1
        '
        resources.ApplyResources(Me.Logo1, "Logo1")
        Me.Logo1.ImageData = CType(resources.GetObject("Logo1.ImageData"), System.IO.Stream)
        Me.Logo1.Name = "Logo1"
        Me.Logo1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'RigaAliquota1_1
        '
        resources.ApplyResources(Me.RigaAliquota1_1, "RigaAliquota1_1")
        Me.RigaAliquota1_1.Name = "RigaAliquota1_1"
        '
        'RigaImponibile1_1
        '
        resources.ApplyResources(Me.RigaImponibile1_1, "RigaImponibile1_1")
        Me.RigaImponibile1_1.Name = "RigaImponibile1_1"
        '
        'RigaImposta1_1
        '
        resources.ApplyResources(Me.RigaImposta1_1, "RigaImposta1_1")
        Me.RigaImposta1_1.Name = "RigaImposta1_1"
        '
        'RigaAliquota1_2
        '
        resources.ApplyResources(Me.RigaAliquota1_2, "RigaAliquota1_2")
        Me.RigaAliquota1_2.Name = "RigaAliquota1_2"
        '
        'RigaImponibile1_2
        '
        resources.ApplyResources(Me.RigaImponibile1_2, "RigaImponibile1_2")
        Me.RigaImponibile1_2.Name = "RigaImponibile1_2"
        '
        'RigaImposta1_2
        '
        resources.ApplyResources(Me.RigaImposta1_2, "RigaImposta1_2")
        Me.RigaImposta1_2.Name = "RigaImposta1_2"
        '
        'RigaAliquota1_3
        '
        resources.ApplyResources(Me.RigaAliquota1_3, "RigaAliquota1_3")
        Me.RigaAliquota1_3.Name = "RigaAliquota1_3"
        '
        'RigaImponibile1_3
        '
        resources.ApplyResources(Me.RigaImponibile1_3, "RigaImponibile1_3")
        Me.RigaImponibile1_3.Name = "RigaImponibile1_3"
        '
        'RigaImposta1_3
        '
        resources.ApplyResources(Me.RigaImposta1_3, "RigaImposta1_3")
        Me.RigaImposta1_3.Name = "RigaImposta1_3"
        '
        'TextTotali1
        '
        resources.ApplyResources(Me.TextTotali1, "TextTotali1")
        Me.TextTotali1.LineSpacing = 3.0!
        Me.TextTotali1.Name = "TextTotali1"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Pagamento1
        '
        resources.ApplyResources(Me.Pagamento1, "Pagamento1")
        Me.Pagamento1.Name = "Pagamento1"
        '
        'CodiceIva1_1
        '
        resources.ApplyResources(Me.CodiceIva1_1, "CodiceIva1_1")
        Me.CodiceIva1_1.Name = "CodiceIva1_1"
        '
        'CodiceIva1_3
        '
        resources.ApplyResources(Me.CodiceIva1_3, "CodiceIva1_3")
        Me.CodiceIva1_3.Name = "CodiceIva1_3"
        '
        'CodiceIva1_2
        '
        resources.ApplyResources(Me.CodiceIva1_2, "CodiceIva1_2")
        Me.CodiceIva1_2.Name = "CodiceIva1_2"
        '
        'LabelTotale2
        '
        resources.ApplyResources(Me.LabelTotale2, "LabelTotale2")
        Me.LabelTotale2.Name = "LabelTotale2"
        '
        'Totale2
        '
        resources.ApplyResources(Me.Totale2, "Totale2")
        Me.Totale2.Name = "Totale2"
        '
        'LabelTotaleRitenuta
        '
        resources.ApplyResources(Me.LabelTotaleRitenuta, "LabelTotaleRitenuta")
        Me.LabelTotaleRitenuta.Name = "LabelTotaleRitenuta"
        Me.LabelTotaleRitenuta.Visible = False
        '
        'TotaleRitenuta
        '
        Me.TotaleRitenuta.DataField = "TotaleRitenuta"
        resources.ApplyResources(Me.TotaleRitenuta, "TotaleRitenuta")
        Me.TotaleRitenuta.Name = "TotaleRitenuta"
        Me.TotaleRitenuta.Visible = False
        '
        'TotaleIva
        '
        resources.ApplyResources(Me.TotaleIva, "TotaleIva")
        Me.TotaleIva.Name = "TotaleIva"
        '
        'LabelTotaleIva
        '
        resources.ApplyResources(Me.LabelTotaleIva, "LabelTotaleIva")
        Me.LabelTotaleIva.Name = "LabelTotaleIva"
        '
        'TotaleImponibile
        '
        resources.ApplyResources(Me.TotaleImponibile, "TotaleImponibile")
        Me.TotaleImponibile.Name = "TotaleImponibile"
        '
        'LabelTotaleImponibile
        '
        resources.ApplyResources(Me.LabelTotaleImponibile, "LabelTotaleImponibile")
        Me.LabelTotaleImponibile.Name = "LabelTotaleImponibile"
        '
        'LabelTotaleAcconto
        '
        resources.ApplyResources(Me.LabelTotaleAcconto, "LabelTotaleAcconto")
        Me.LabelTotaleAcconto.Name = "LabelTotaleAcconto"
        Me.LabelTotaleAcconto.Visible = False
        '
        'TotaleAcconto
        '
        Me.TotaleAcconto.DataField = "ImportoAcconto"
        resources.ApplyResources(Me.TotaleAcconto, "TotaleAcconto")
        Me.TotaleAcconto.Name = "TotaleAcconto"
        Me.TotaleAcconto.Visible = False
        '
        'LabelBollo
        '
        resources.ApplyResources(Me.LabelBollo, "LabelBollo")
        Me.LabelBollo.Name = "LabelBollo"
        '
        'Bollo
        '
        resources.ApplyResources(Me.Bollo, "Bollo")
        Me.Bollo.Name = "Bollo"
        '
        'ImportoSottraiAggiungi
        '
        resources.ApplyResources(Me.ImportoSottraiAggiungi, "ImportoSottraiAggiungi")
        Me.ImportoSottraiAggiungi.Name = "ImportoSottraiAggiungi"
        Me.ImportoSottraiAggiungi.Visible = False
        '
        'LabelSottraiAggiungi
        '
        resources.ApplyResources(Me.LabelSottraiAggiungi, "LabelSottraiAggiungi")
        Me.LabelSottraiAggiungi.Name = "LabelSottraiAggiungi"
        Me.LabelSottraiAggiungi.Visible = False
        '
        'LabelTotaleImportiImponibili
        '
        resources.ApplyResources(Me.LabelTotaleImportiImponibili, "LabelTotaleImportiImponibili")
        Me.LabelTotaleImportiImponibili.Name = "LabelTotaleImportiImponibili"
        '
        'TotaleImportiImponibili
        '
        resources.ApplyResources(Me.TotaleImportiImponibili, "TotaleImportiImponibili")
        Me.TotaleImportiImponibili.Name = "TotaleImportiImponibili"
        '
        'LabelSpeseIncasso
        '
        resources.ApplyResources(Me.LabelSpeseIncasso, "LabelSpeseIncasso")
        Me.LabelSpeseIncasso.Name = "LabelSpeseIncasso"
        '
        'SpeseIncasso
        '
        resources.ApplyResources(Me.SpeseIncasso, "SpeseIncasso")
        Me.SpeseIncasso.Name = "SpeseIncasso"
        '
        'Spese
        '
        resources.ApplyResources(Me.Spese, "Spese")
        Me.Spese.Name = "Spese"
        '
        'LabelSpese
        '
        resources.ApplyResources(Me.LabelSpese, "LabelSpese")
        Me.LabelSpese.Name = "LabelSpese"
        '
        'SerialeBollo
        '
        resources.ApplyResources(Me.SerialeBollo, "SerialeBollo")
        Me.SerialeBollo.Name = "SerialeBollo"
        '
        'TextLabelTotali1
        '
        resources.ApplyResources(Me.TextLabelTotali1, "TextLabelTotali1")
        Me.TextLabelTotali1.LineSpacing = 3.0!
        Me.TextLabelTotali1.Name = "TextLabelTotali1"
        '
        'Totale1
        '
        resources.ApplyResources(Me.Totale1, "Totale1")
        Me.Totale1.Name = "Totale1"
        '
        'LabelTotale1
        '
        resources.ApplyResources(Me.LabelTotale1, "LabelTotale1")
        Me.LabelTotale1.Name = "LabelTotale1"
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.Gainsboro
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 2.292126!
        Me.Line3.X2 = 2.292126!
        Me.Line3.Y1 = 2.077559!
        Me.Line3.Y2 = 0.1661417!
        '
        'Line5
        '
        resources.ApplyResources(Me.Line5, "Line5")
        Me.Line5.LineColor = System.Drawing.Color.Gainsboro
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 0.03110236!
        Me.Line5.X2 = 5.094291!
        Me.Line5.Y1 = 2.079528!
        Me.Line5.Y2 = 2.079675!
        '
        'MessaggioFineDocumento1
        '
        resources.ApplyResources(Me.MessaggioFineDocumento1, "MessaggioFineDocumento1")
        Me.MessaggioFineDocumento1.Name = "MessaggioFineDocumento1"
        '
        'DataScadenza1_1
        '
        resources.ApplyResources(Me.DataScadenza1_1, "DataScadenza1_1")
        Me.DataScadenza1_1.Name = "DataScadenza1_1"
        '
        'ImportoScadenza1_1
        '
        resources.ApplyResources(Me.ImportoScadenza1_1, "ImportoScadenza1_1")
        Me.ImportoScadenza1_1.Name = "ImportoScadenza1_1"
        '
        'DataScadenza1_2
        '
        resources.ApplyResources(Me.DataScadenza1_2, "DataScadenza1_2")
        Me.DataScadenza1_2.Name = "DataScadenza1_2"
        '
        'ImportoScadenza1_2
        '
        resources.ApplyResources(Me.ImportoScadenza1_2, "ImportoScadenza1_2")
        Me.ImportoScadenza1_2.Name = "ImportoScadenza1_2"
        '
        'DataScadenza1_3
        '
        resources.ApplyResources(Me.DataScadenza1_3, "DataScadenza1_3")
        Me.DataScadenza1_3.Name = "DataScadenza1_3"
        '
        'ImportoScadenza1_3
        '
        resources.ApplyResources(Me.ImportoScadenza1_3, "ImportoScadenza1_3")
        Me.ImportoScadenza1_3.Name = "ImportoScadenza1_3"
        '
        'DataScadenza1_4
        '
        resources.ApplyResources(Me.DataScadenza1_4, "DataScadenza1_4")
        Me.DataScadenza1_4.Name = "DataScadenza1_4"
        '
        'ImportoScadenza1_4
        '
        resources.ApplyResources(Me.ImportoScadenza1_4, "ImportoScadenza1_4")
        Me.ImportoScadenza1_4.Name = "ImportoScadenza1_4"
        '
        'Line7
        '
        resources.ApplyResources(Me.Line7, "Line7")
        Me.Line7.LineColor = System.Drawing.Color.Gainsboro
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.X1 = 0.03110236!
        Me.Line7.X2 = 2.281791!
        Me.Line7.Y1 = 1.198819!
        Me.Line7.Y2 = 1.199!
        '
        'DataScadenza1_5
        '
        resources.ApplyResources(Me.DataScadenza1_5, "DataScadenza1_5")
        Me.DataScadenza1_5.Name = "DataScadenza1_5"
        '
        'ImportoScadenza1_5
        '
        resources.ApplyResources(Me.ImportoScadenza1_5, "ImportoScadenza1_5")
        Me.ImportoScadenza1_5.Name = "ImportoScadenza1_5"
        '
        'Pagine
        '
        Me.Pagine.CanGrow = False
        Me.Pagine.FormatString = "Pagina {PageNumber} di {PageCount}"
        resources.ApplyResources(Me.Pagine, "Pagine")
        Me.Pagine.Name = "Pagine"
        '
        'PagineTotali
        '
        resources.ApplyResources(Me.PagineTotali, "PagineTotali")
        Me.PagineTotali.Name = "PagineTotali"
        Me.PagineTotali.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.PagineTotali.Visible = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'TextTotali3
        '
        resources.ApplyResources(Me.TextTotali3, "TextTotali3")
        Me.TextTotali3.LineSpacing = 3.0!
        Me.TextTotali3.Name = "TextTotali3"
        '
        'TextLabelTotali3
        '
        resources.ApplyResources(Me.TextLabelTotali3, "TextLabelTotali3")
        Me.TextLabelTotali3.LineSpacing = 3.0!
        Me.TextLabelTotali3.Name = "TextLabelTotali3"
        '
        'Line12
        '
        resources.ApplyResources(Me.Line12, "Line12")
        Me.Line12.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.X1 = 0.03188669!
        Me.Line12.X2 = 5.095076!
        Me.Line12.Y1 = 0.7293868!
        Me.Line12.Y2 = 0.7295341!
        '
        'LabelTotale3
        '
        resources.ApplyResources(Me.LabelTotale3, "LabelTotale3")
        Me.LabelTotale3.Name = "LabelTotale3"
        '
        'MessaggioFineDocumento3
        '
        resources.ApplyResources(Me.MessaggioFineDocumento3, "MessaggioFineDocumento3")
        Me.MessaggioFineDocumento3.Name = "MessaggioFineDocumento3"
        '
        'Totale3
        '
        resources.ApplyResources(Me.Totale3, "Totale3")
        Me.Totale3.Name = "Totale3"
        '
        'Pagamento3
        '
        resources.ApplyResources(Me.Pagamento3, "Pagamento3")
        Me.Pagamento3.Name = "Pagamento3"
        '
        'PrezzoUnitario1Ric
        '
        Me.PrezzoUnitario1Ric.DataField = "PrezzoUnitario"
        resources.ApplyResources(Me.PrezzoUnitario1Ric, "PrezzoUnitario1Ric")
        Me.PrezzoUnitario1Ric.Name = "PrezzoUnitario1Ric"
        '
        'PrezzoTotale1Ric
        '
        Me.PrezzoTotale1Ric.DataField = "Totale"
        resources.ApplyResources(Me.PrezzoTotale1Ric, "PrezzoTotale1Ric")
        Me.PrezzoTotale1Ric.Name = "PrezzoTotale1Ric"
        '
        'Qta1Ric
        '
        Me.Qta1Ric.DataField = "Qta"
        resources.ApplyResources(Me.Qta1Ric, "Qta1Ric")
        Me.Qta1Ric.Name = "Qta1Ric"
        '
        'ImmagineFinePaginaDocumentiA5
        '
        resources.ApplyResources(Me.ImmagineFinePaginaDocumentiA5, "ImmagineFinePaginaDocumentiA5")
        Me.ImmagineFinePaginaDocumentiA5.ImageData = CType(resources.GetObject("ImmagineFinePaginaDocumentiA5.ImageData"), System.IO.Stream)
        Me.ImmagineFinePaginaDocumentiA5.Name = "ImmagineFinePaginaDocumentiA5"
        Me.ImmagineFinePaginaDocumentiA5.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.ImmagineFinePaginaDocumentiA5.Visible = False
        '
        'Logo1Full
        '
        resources.ApplyResources(Me.Logo1Full, "Logo1Full")
        Me.Logo1Full.ImageData = CType(resources.GetObject("Logo1Full.ImageData"), System.IO.Stream)
        Me.Logo1Full.Name = "Logo1Full"
        Me.Logo1Full.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo1Full.Visible = False
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Intestazione1_1, Me.Intestazione1_2, Me.Intestazione1_3, Me.Intestazione1_4, Me.Intestazione1_5, Me.Intestazione1_6, Me.Intestazione1_7, Me.Label1, Me.Shape3, Me.Line1, Me.TipoDocumento1, Me.Cliente1_1, Me.Cliente1_3, Me.Cliente1_2, Me.Cliente1_4, Me.Cliente1_5, Me.NumeroDocumento1, Me.Label2, Me.DataDocumento1, Me.Label3, Me.Logo1, Me.Pagine, Me.PagineTotali, Me.Logo1Full, Me.CodiceAnagrafica})
        Me.PageHeader1.Height = 2.326805!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Descrizione1, Me.Qta1, Me.PrezzoUnitario1, Me.PrezzoTotale1, Me.CodiceIva1, Me.Sconto1_1, Me.Sconto2_1, Me.Ritenuta1, Me.LabelRitenuta1, Me.Sconto2_2, Me.Sconto1_2, Me.Ritenuta2, Me.PrezzoUnitario1Ric, Me.PrezzoTotale1Ric, Me.Qta1Ric})
        Me.Detail1.Height = 0.165!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.ImmagineFinePaginaDocumentiA5})
        Me.PageFooter1.Height = 0.8927326!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'Field1
        '
        Me.Field1.DefaultValue = Nothing
        Me.Field1.FieldType = DataDynamics.ActiveReports.FieldTypeEnum.None
        Me.Field1.Formula = Nothing
        Me.Field1.Name = "Field1"
        Me.Field1.Tag = Nothing
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.LabelTotale2, Me.Totale2, Me.LabelTotaleRitenuta, Me.TotaleRitenuta, Me.TotaleIva, Me.LabelTotaleIva, Me.TotaleImponibile, Me.LabelTotaleImponibile, Me.LabelTotaleAcconto, Me.TotaleAcconto, Me.LabelBollo, Me.Bollo, Me.ImportoSottraiAggiungi, Me.LabelSottraiAggiungi, Me.LabelTotaleImportiImponibili, Me.TotaleImportiImponibili, Me.LabelSpeseIncasso, Me.SpeseIncasso, Me.Spese, Me.LabelSpese, Me.SerialeBollo})
        Me.ReportHeader1.Height = 1.947917!
        Me.ReportHeader1.Name = "ReportHeader1"
        Me.ReportHeader1.Visible = False
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label5, Me.Label6, Me.RigaAliquota1_1, Me.RigaImponibile1_1, Me.RigaImposta1_1, Me.RigaAliquota1_2, Me.RigaImponibile1_2, Me.RigaImposta1_2, Me.RigaAliquota1_3, Me.RigaImponibile1_3, Me.RigaImposta1_3, Me.TextTotali1, Me.Label11, Me.Pagamento1, Me.CodiceIva1_1, Me.CodiceIva1_3, Me.CodiceIva1_2, Me.TextLabelTotali1, Me.Totale1, Me.LabelTotale1, Me.Line3, Me.Line5, Me.MessaggioFineDocumento1, Me.DataScadenza1_1, Me.ImportoScadenza1_1, Me.DataScadenza1_2, Me.ImportoScadenza1_2, Me.DataScadenza1_3, Me.ImportoScadenza1_3, Me.DataScadenza1_4, Me.ImportoScadenza1_4, Me.Line7, Me.DataScadenza1_5, Me.ImportoScadenza1_5})
        Me.ReportFooter1.Height = 2.21875!
        Me.ReportFooter1.KeepTogether = True
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.ReportFooter1.PrintAtBottom = True
        Me.ReportFooter1.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.25!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.Visible = False
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label14, Me.TextTotali3, Me.TextLabelTotali3, Me.Line12, Me.LabelTotale3, Me.MessaggioFineDocumento3, Me.Totale3, Me.Pagamento3})
        Me.GroupFooter1.Height = 0.802!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.PrintAtBottom = True
        Me.GroupFooter1.Visible = False
        '
        'CodiceAnagrafica
        '
        resources.ApplyResources(Me.CodiceAnagrafica, "CodiceAnagrafica")
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        '
        'StampaDocumentoA5Singolo
        '
        Me.MasterReport = False
        Me.CalculatedFields.Add(Me.Field1)
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\Bi" & _
            "n\Debug\Azienda1.ftt;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER"
        OleDBDataSource1.SQL = "Select * FROM TabellaStampa, TabellaConfigurazioni, TabellaLogoAzienda"
        Me.DataSource = OleDBDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Gutter = 0.1968504!
        Me.PageSettings.Margins.Bottom = 0.1968504!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.1968504!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.PaperHeight = 8.267716!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A5
        Me.PageSettings.PaperWidth = 5.826772!
        Me.PrintWidth = 5.203084!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: no" & _
                    "rmal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Intestazione1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione1_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione1_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoDocumento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroDocumento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataDocumento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qta1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoUnitario1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoTotale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ritenuta1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelRitenuta1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ritenuta2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaAliquota1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImponibile1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImposta1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaAliquota1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImponibile1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImposta1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaAliquota1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImponibile1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImposta1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextTotali1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagamento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleRitenuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleRitenuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleAcconto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleAcconto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelBollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoSottraiAggiungi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelSottraiAggiungi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleImportiImponibili, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleImportiImponibili, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelSpeseIncasso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpeseIncasso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelSpese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialeBollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLabelTotali1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessaggioFineDocumento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PagineTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextTotali3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLabelTotali3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessaggioFineDocumento3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagamento3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoUnitario1Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoTotale1Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qta1Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineFinePaginaDocumentiA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1Full, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceAnagrafica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
