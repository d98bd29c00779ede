Partial Public Class StampaDocumentoA5Doppio
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaDocumentoA5Doppio))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.Intestazione1_1 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione1_2 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione1_3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione1_4 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione1_5 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione1_6 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione2_1 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione2_2 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione2_3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione2_4 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione2_5 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione2_6 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione1_7 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione2_7 = New DataDynamics.ActiveReports.TextBox
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Shape3 = New DataDynamics.ActiveReports.Shape
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.TipoDocumento1 = New DataDynamics.ActiveReports.Label
        Me.Cliente1_1 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente1_3 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente1_2 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente1_4 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente1_5 = New DataDynamics.ActiveReports.TextBox
        Me.NumeroDocumento1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.DataDocumento1 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Shape4 = New DataDynamics.ActiveReports.Shape
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.TipoDocumento2 = New DataDynamics.ActiveReports.Label
        Me.Cliente2_1 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente2_3 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente2_2 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente2_4 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente2_5 = New DataDynamics.ActiveReports.TextBox
        Me.NumeroDocumento2 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.DataDocumento2 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Descrizione1 = New DataDynamics.ActiveReports.TextBox
        Me.Qta1 = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoUnitario1 = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoTotale1 = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva1 = New DataDynamics.ActiveReports.TextBox
        Me.Sconto1_1 = New DataDynamics.ActiveReports.TextBox
        Me.Sconto2_1 = New DataDynamics.ActiveReports.TextBox
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Ritenuta1 = New DataDynamics.ActiveReports.CheckBox
        Me.LabelRitenuta1 = New DataDynamics.ActiveReports.Label
        Me.Descrizione2 = New DataDynamics.ActiveReports.TextBox
        Me.Qta2 = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoUnitario2 = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoTotale2 = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva2 = New DataDynamics.ActiveReports.TextBox
        Me.LabelRitenuta2 = New DataDynamics.ActiveReports.Label
        Me.Sconto2_2 = New DataDynamics.ActiveReports.TextBox
        Me.Sconto1_2 = New DataDynamics.ActiveReports.TextBox
        Me.Ritenuta2 = New DataDynamics.ActiveReports.CheckBox
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Logo1 = New DataDynamics.ActiveReports.Picture
        Me.Logo2 = New DataDynamics.ActiveReports.Picture
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.RigaAliquota1_1 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImponibile1_1 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImposta1_1 = New DataDynamics.ActiveReports.TextBox
        Me.RigaAliquota1_2 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImponibile1_2 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImposta1_2 = New DataDynamics.ActiveReports.TextBox
        Me.RigaAliquota1_3 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImponibile1_3 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImposta1_3 = New DataDynamics.ActiveReports.TextBox
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.RigaAliquota2_1 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImponibile2_1 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImposta2_1 = New DataDynamics.ActiveReports.TextBox
        Me.RigaAliquota2_2 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImponibile2_2 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImposta2_2 = New DataDynamics.ActiveReports.TextBox
        Me.RigaAliquota2_3 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImponibile2_3 = New DataDynamics.ActiveReports.TextBox
        Me.RigaImposta2_3 = New DataDynamics.ActiveReports.TextBox
        Me.TextTotali1 = New DataDynamics.ActiveReports.TextBox
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Pagamento1 = New DataDynamics.ActiveReports.TextBox
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Pagamento2 = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva2_1 = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva2_2 = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva2_3 = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva1_1 = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva1_3 = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva1_2 = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotale2 = New DataDynamics.ActiveReports.Label
        Me.Totale2 = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleRitenuta = New DataDynamics.ActiveReports.Label
        Me.TotaleRitenuta = New DataDynamics.ActiveReports.TextBox
        Me.TotaleIva = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleIva = New DataDynamics.ActiveReports.Label
        Me.TotaleImponibile = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleImponibile = New DataDynamics.ActiveReports.Label
        Me.LabelTotaleAcconto = New DataDynamics.ActiveReports.Label
        Me.TotaleAcconto = New DataDynamics.ActiveReports.TextBox
        Me.LabelBollo = New DataDynamics.ActiveReports.Label
        Me.Bollo = New DataDynamics.ActiveReports.TextBox
        Me.ImportoSottraiAggiungi = New DataDynamics.ActiveReports.TextBox
        Me.LabelSottraiAggiungi = New DataDynamics.ActiveReports.Label
        Me.LabelTotaleImportiImponibili = New DataDynamics.ActiveReports.Label
        Me.TotaleImportiImponibili = New DataDynamics.ActiveReports.TextBox
        Me.LabelSpeseIncasso = New DataDynamics.ActiveReports.Label
        Me.SpeseIncasso = New DataDynamics.ActiveReports.TextBox
        Me.Spese = New DataDynamics.ActiveReports.TextBox
        Me.LabelSpese = New DataDynamics.ActiveReports.Label
        Me.SerialeBollo = New DataDynamics.ActiveReports.TextBox
        Me.TextLabelTotali1 = New DataDynamics.ActiveReports.TextBox
        Me.Totale1 = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotale1 = New DataDynamics.ActiveReports.Label
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.TextTotali2 = New DataDynamics.ActiveReports.TextBox
        Me.TextLabelTotali2 = New DataDynamics.ActiveReports.TextBox
        Me.Totale2_2 = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotale2_2 = New DataDynamics.ActiveReports.Label
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.MessaggioFineDocumento1 = New DataDynamics.ActiveReports.TextBox
        Me.MessaggioFineDocumento2 = New DataDynamics.ActiveReports.TextBox
        Me.DataScadenza1_1 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza1_1 = New DataDynamics.ActiveReports.TextBox
        Me.DataScadenza1_2 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza1_2 = New DataDynamics.ActiveReports.TextBox
        Me.DataScadenza1_3 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza1_3 = New DataDynamics.ActiveReports.TextBox
        Me.DataScadenza1_4 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza1_4 = New DataDynamics.ActiveReports.TextBox
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.DataScadenza2_1 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza2_1 = New DataDynamics.ActiveReports.TextBox
        Me.DataScadenza2_2 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza2_2 = New DataDynamics.ActiveReports.TextBox
        Me.DataScadenza2_3 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza2_3 = New DataDynamics.ActiveReports.TextBox
        Me.DataScadenza2_4 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza2_4 = New DataDynamics.ActiveReports.TextBox
        Me.Line9 = New DataDynamics.ActiveReports.Line
        Me.Line10 = New DataDynamics.ActiveReports.Line
        Me.DataScadenza1_5 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza1_5 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza2_5 = New DataDynamics.ActiveReports.TextBox
        Me.DataScadenza2_5 = New DataDynamics.ActiveReports.TextBox
        Me.Pagine2 = New DataDynamics.ActiveReports.ReportInfo
        Me.Pagine1 = New DataDynamics.ActiveReports.ReportInfo
        Me.PagineTotali = New DataDynamics.ActiveReports.TextBox
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.TextTotali4 = New DataDynamics.ActiveReports.TextBox
        Me.TextLabelTotali4 = New DataDynamics.ActiveReports.TextBox
        Me.Line11 = New DataDynamics.ActiveReports.Line
        Me.LabelTotale4 = New DataDynamics.ActiveReports.Label
        Me.MessaggioFineDocumento4 = New DataDynamics.ActiveReports.TextBox
        Me.Totale4 = New DataDynamics.ActiveReports.TextBox
        Me.Pagamento4 = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoUnitario2Ric = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoTotale2Ric = New DataDynamics.ActiveReports.TextBox
        Me.Qta2Ric = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoUnitario1Ric = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoTotale1Ric = New DataDynamics.ActiveReports.TextBox
        Me.Qta1Ric = New DataDynamics.ActiveReports.TextBox
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.TextTotali3 = New DataDynamics.ActiveReports.TextBox
        Me.TextLabelTotali3 = New DataDynamics.ActiveReports.TextBox
        Me.Line12 = New DataDynamics.ActiveReports.Line
        Me.LabelTotale3 = New DataDynamics.ActiveReports.Label
        Me.MessaggioFineDocumento3 = New DataDynamics.ActiveReports.TextBox
        Me.Totale3 = New DataDynamics.ActiveReports.TextBox
        Me.Pagamento3 = New DataDynamics.ActiveReports.TextBox
        Me.ImmagineFinePaginaDocumentiA5_1 = New DataDynamics.ActiveReports.Picture
        Me.ImmagineFinePaginaDocumentiA5_2 = New DataDynamics.ActiveReports.Picture
        Me.Logo1Full = New DataDynamics.ActiveReports.Picture
        Me.Logo2Full = New DataDynamics.ActiveReports.Picture
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Field1 = New DataDynamics.ActiveReports.Field
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.CodiceAnagrafica = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        CType(Me.Intestazione1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione2_7, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoDocumento2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroDocumento2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataDocumento2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Descrizione2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qta2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoUnitario2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoTotale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelRitenuta2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ritenuta2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaAliquota2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImponibile2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImposta2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaAliquota2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImponibile2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImposta2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaAliquota2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImponibile2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigaImposta2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextTotali1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagamento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagamento2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva2_3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.TextTotali2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLabelTotali2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessaggioFineDocumento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessaggioFineDocumento2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataScadenza2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PagineTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextTotali4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLabelTotali4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessaggioFineDocumento4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagamento4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoUnitario2Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoTotale2Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qta2Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoUnitario1Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoTotale1Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qta1Ric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextTotali3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLabelTotali3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessaggioFineDocumento3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagamento3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineFinePaginaDocumentiA5_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineFinePaginaDocumentiA5_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1Full, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo2Full, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceAnagrafica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Intestazione2_1
        '
        resources.ApplyResources(Me.Intestazione2_1, "Intestazione2_1")
        Me.Intestazione2_1.Name = "Intestazione2_1"
        '
        'Intestazione2_2
        '
        resources.ApplyResources(Me.Intestazione2_2, "Intestazione2_2")
        Me.Intestazione2_2.Name = "Intestazione2_2"
        '
        'Intestazione2_3
        '
        resources.ApplyResources(Me.Intestazione2_3, "Intestazione2_3")
        Me.Intestazione2_3.Name = "Intestazione2_3"
        '
        'Intestazione2_4
        '
        resources.ApplyResources(Me.Intestazione2_4, "Intestazione2_4")
        Me.Intestazione2_4.Name = "Intestazione2_4"
        '
        'Intestazione2_5
        '
        resources.ApplyResources(Me.Intestazione2_5, "Intestazione2_5")
        Me.Intestazione2_5.Name = "Intestazione2_5"
        '
        'Intestazione2_6
        '
        resources.ApplyResources(Me.Intestazione2_6, "Intestazione2_6")
        Me.Intestazione2_6.Name = "Intestazione2_6"
        '
        'Intestazione1_7
        '
        resources.ApplyResources(Me.Intestazione1_7, "Intestazione1_7")
        Me.Intestazione1_7.Name = "Intestazione1_7"
        '
        'Intestazione2_7
        '
        resources.ApplyResources(Me.Intestazione2_7, "Intestazione2_7")
        Me.Intestazione2_7.Name = "Intestazione2_7"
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
        Me.Line1.X1 = 3.415354!
        Me.Line1.X2 = 3.415354!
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Shape4
        '
        resources.ApplyResources(Me.Shape4, "Shape4")
        Me.Shape4.LineColor = System.Drawing.Color.Gainsboro
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = 9.999999!
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.Gainsboro
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 9.136221!
        Me.Line2.X2 = 9.136221!
        Me.Line2.Y1 = 2.141732!
        Me.Line2.Y2 = 1.333744!
        '
        'TipoDocumento2
        '
        resources.ApplyResources(Me.TipoDocumento2, "TipoDocumento2")
        Me.TipoDocumento2.Name = "TipoDocumento2"
        '
        'Cliente2_1
        '
        resources.ApplyResources(Me.Cliente2_1, "Cliente2_1")
        Me.Cliente2_1.MultiLine = False
        Me.Cliente2_1.Name = "Cliente2_1"
        '
        'Cliente2_3
        '
        resources.ApplyResources(Me.Cliente2_3, "Cliente2_3")
        Me.Cliente2_3.Name = "Cliente2_3"
        '
        'Cliente2_2
        '
        resources.ApplyResources(Me.Cliente2_2, "Cliente2_2")
        Me.Cliente2_2.Name = "Cliente2_2"
        '
        'Cliente2_4
        '
        resources.ApplyResources(Me.Cliente2_4, "Cliente2_4")
        Me.Cliente2_4.Name = "Cliente2_4"
        '
        'Cliente2_5
        '
        resources.ApplyResources(Me.Cliente2_5, "Cliente2_5")
        Me.Cliente2_5.Name = "Cliente2_5"
        '
        'NumeroDocumento2
        '
        resources.ApplyResources(Me.NumeroDocumento2, "NumeroDocumento2")
        Me.NumeroDocumento2.Name = "NumeroDocumento2"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'DataDocumento2
        '
        resources.ApplyResources(Me.DataDocumento2, "DataDocumento2")
        Me.DataDocumento2.Name = "DataDocumento2"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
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
        'Descrizione2
        '
        Me.Descrizione2.DataField = "Descrizione"
        resources.ApplyResources(Me.Descrizione2, "Descrizione2")
        Me.Descrizione2.Name = "Descrizione2"
        '
        'Qta2
        '
        Me.Qta2.DataField = "Qta"
        resources.ApplyResources(Me.Qta2, "Qta2")
        Me.Qta2.Name = "Qta2"
        '
        'PrezzoUnitario2
        '
        Me.PrezzoUnitario2.DataField = "PrezzoUnitario"
        resources.ApplyResources(Me.PrezzoUnitario2, "PrezzoUnitario2")
        Me.PrezzoUnitario2.Name = "PrezzoUnitario2"
        '
        'PrezzoTotale2
        '
        Me.PrezzoTotale2.DataField = "Totale"
        resources.ApplyResources(Me.PrezzoTotale2, "PrezzoTotale2")
        Me.PrezzoTotale2.Name = "PrezzoTotale2"
        '
        'CodiceIva2
        '
        Me.CodiceIva2.DataField = "CodiceIva"
        resources.ApplyResources(Me.CodiceIva2, "CodiceIva2")
        Me.CodiceIva2.Name = "CodiceIva2"
        '
        'LabelRitenuta2
        '
        resources.ApplyResources(Me.LabelRitenuta2, "LabelRitenuta2")
        Me.LabelRitenuta2.Name = "LabelRitenuta2"
        Me.LabelRitenuta2.Visible = False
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
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Logo1
        '
        resources.ApplyResources(Me.Logo1, "Logo1")
        Me.Logo1.ImageData = CType(CType(resources.GetObject("Logo1.ImageData"), System.IO.Stream), System.IO.Stream)
        Me.Logo1.Name = "Logo1"
        Me.Logo1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'Logo2
        '
        resources.ApplyResources(Me.Logo2, "Logo2")
        Me.Logo2.ImageData = CType(CType(resources.GetObject("Logo2.ImageData"), System.IO.Stream), System.IO.Stream)
        Me.Logo2.Name = "Logo2"
        Me.Logo2.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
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
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'RigaAliquota2_1
        '
        resources.ApplyResources(Me.RigaAliquota2_1, "RigaAliquota2_1")
        Me.RigaAliquota2_1.Name = "RigaAliquota2_1"
        '
        'RigaImponibile2_1
        '
        resources.ApplyResources(Me.RigaImponibile2_1, "RigaImponibile2_1")
        Me.RigaImponibile2_1.Name = "RigaImponibile2_1"
        '
        'RigaImposta2_1
        '
        resources.ApplyResources(Me.RigaImposta2_1, "RigaImposta2_1")
        Me.RigaImposta2_1.Name = "RigaImposta2_1"
        '
        'RigaAliquota2_2
        '
        resources.ApplyResources(Me.RigaAliquota2_2, "RigaAliquota2_2")
        Me.RigaAliquota2_2.Name = "RigaAliquota2_2"
        '
        'RigaImponibile2_2
        '
        resources.ApplyResources(Me.RigaImponibile2_2, "RigaImponibile2_2")
        Me.RigaImponibile2_2.Name = "RigaImponibile2_2"
        '
        'RigaImposta2_2
        '
        resources.ApplyResources(Me.RigaImposta2_2, "RigaImposta2_2")
        Me.RigaImposta2_2.Name = "RigaImposta2_2"
        '
        'RigaAliquota2_3
        '
        resources.ApplyResources(Me.RigaAliquota2_3, "RigaAliquota2_3")
        Me.RigaAliquota2_3.Name = "RigaAliquota2_3"
        '
        'RigaImponibile2_3
        '
        resources.ApplyResources(Me.RigaImponibile2_3, "RigaImponibile2_3")
        Me.RigaImponibile2_3.Name = "RigaImponibile2_3"
        '
        'RigaImposta2_3
        '
        resources.ApplyResources(Me.RigaImposta2_3, "RigaImposta2_3")
        Me.RigaImposta2_3.Name = "RigaImposta2_3"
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
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Pagamento2
        '
        resources.ApplyResources(Me.Pagamento2, "Pagamento2")
        Me.Pagamento2.Name = "Pagamento2"
        '
        'CodiceIva2_1
        '
        resources.ApplyResources(Me.CodiceIva2_1, "CodiceIva2_1")
        Me.CodiceIva2_1.Name = "CodiceIva2_1"
        '
        'CodiceIva2_2
        '
        resources.ApplyResources(Me.CodiceIva2_2, "CodiceIva2_2")
        Me.CodiceIva2_2.Name = "CodiceIva2_2"
        '
        'CodiceIva2_3
        '
        resources.ApplyResources(Me.CodiceIva2_3, "CodiceIva2_3")
        Me.CodiceIva2_3.Name = "CodiceIva2_3"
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
        Me.Line3.X1 = 2.322835!
        Me.Line3.X2 = 2.322835!
        Me.Line3.Y1 = 2.077559!
        Me.Line3.Y2 = 0.1661417!
        '
        'Line4
        '
        resources.ApplyResources(Me.Line4, "Line4")
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 8.052756!
        Me.Line4.X2 = 8.052755!
        Me.Line4.Y1 = 2.077559!
        Me.Line4.Y2 = 0.1661415!
        '
        'TextTotali2
        '
        resources.ApplyResources(Me.TextTotali2, "TextTotali2")
        Me.TextTotali2.LineSpacing = 3.0!
        Me.TextTotali2.Name = "TextTotali2"
        '
        'TextLabelTotali2
        '
        resources.ApplyResources(Me.TextLabelTotali2, "TextLabelTotali2")
        Me.TextLabelTotali2.LineSpacing = 3.0!
        Me.TextLabelTotali2.Name = "TextLabelTotali2"
        '
        'Totale2_2
        '
        resources.ApplyResources(Me.Totale2_2, "Totale2_2")
        Me.Totale2_2.Name = "Totale2_2"
        '
        'LabelTotale2_2
        '
        resources.ApplyResources(Me.LabelTotale2_2, "LabelTotale2_2")
        Me.LabelTotale2_2.Name = "LabelTotale2_2"
        '
        'Line5
        '
        resources.ApplyResources(Me.Line5, "Line5")
        Me.Line5.LineColor = System.Drawing.Color.Gainsboro
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 0.06181103!
        Me.Line5.X2 = 5.125!
        Me.Line5.Y1 = 2.079528!
        Me.Line5.Y2 = 2.079675!
        '
        'Line6
        '
        resources.ApplyResources(Me.Line6, "Line6")
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 5.781103!
        Me.Line6.X2 = 10.84429!
        Me.Line6.Y1 = 2.079528!
        Me.Line6.Y2 = 2.079675!
        '
        'MessaggioFineDocumento1
        '
        resources.ApplyResources(Me.MessaggioFineDocumento1, "MessaggioFineDocumento1")
        Me.MessaggioFineDocumento1.Name = "MessaggioFineDocumento1"
        '
        'MessaggioFineDocumento2
        '
        resources.ApplyResources(Me.MessaggioFineDocumento2, "MessaggioFineDocumento2")
        Me.MessaggioFineDocumento2.Name = "MessaggioFineDocumento2"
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
        Me.Line7.X1 = 0.06181103!
        Me.Line7.X2 = 2.3125!
        Me.Line7.Y1 = 1.198819!
        Me.Line7.Y2 = 1.199!
        '
        'Line8
        '
        resources.ApplyResources(Me.Line8, "Line8")
        Me.Line8.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.X1 = 5.780709!
        Me.Line8.X2 = 8.031399!
        Me.Line8.Y1 = 1.198819!
        Me.Line8.Y2 = 1.199!
        '
        'DataScadenza2_1
        '
        resources.ApplyResources(Me.DataScadenza2_1, "DataScadenza2_1")
        Me.DataScadenza2_1.Name = "DataScadenza2_1"
        '
        'ImportoScadenza2_1
        '
        resources.ApplyResources(Me.ImportoScadenza2_1, "ImportoScadenza2_1")
        Me.ImportoScadenza2_1.Name = "ImportoScadenza2_1"
        '
        'DataScadenza2_2
        '
        resources.ApplyResources(Me.DataScadenza2_2, "DataScadenza2_2")
        Me.DataScadenza2_2.Name = "DataScadenza2_2"
        '
        'ImportoScadenza2_2
        '
        resources.ApplyResources(Me.ImportoScadenza2_2, "ImportoScadenza2_2")
        Me.ImportoScadenza2_2.Name = "ImportoScadenza2_2"
        '
        'DataScadenza2_3
        '
        resources.ApplyResources(Me.DataScadenza2_3, "DataScadenza2_3")
        Me.DataScadenza2_3.Name = "DataScadenza2_3"
        '
        'ImportoScadenza2_3
        '
        resources.ApplyResources(Me.ImportoScadenza2_3, "ImportoScadenza2_3")
        Me.ImportoScadenza2_3.Name = "ImportoScadenza2_3"
        '
        'DataScadenza2_4
        '
        resources.ApplyResources(Me.DataScadenza2_4, "DataScadenza2_4")
        Me.DataScadenza2_4.Name = "DataScadenza2_4"
        '
        'ImportoScadenza2_4
        '
        resources.ApplyResources(Me.ImportoScadenza2_4, "ImportoScadenza2_4")
        Me.ImportoScadenza2_4.Name = "ImportoScadenza2_4"
        '
        'Line9
        '
        resources.ApplyResources(Me.Line9, "Line9")
        Me.Line9.LineColor = System.Drawing.Color.Gainsboro
        Me.Line9.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Visible = False
        Me.Line9.X1 = 5.475197!
        Me.Line9.X2 = 5.475197!
        Me.Line9.Y1 = 0.0!
        Me.Line9.Y2 = 2.077559!
        '
        'Line10
        '
        resources.ApplyResources(Me.Line10, "Line10")
        Me.Line10.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line10.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Visible = False
        Me.Line10.X1 = 5.475197!
        Me.Line10.X2 = 5.475197!
        Me.Line10.Y1 = 0.0!
        Me.Line10.Y2 = 2.326772!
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
        'ImportoScadenza2_5
        '
        resources.ApplyResources(Me.ImportoScadenza2_5, "ImportoScadenza2_5")
        Me.ImportoScadenza2_5.Name = "ImportoScadenza2_5"
        '
        'DataScadenza2_5
        '
        resources.ApplyResources(Me.DataScadenza2_5, "DataScadenza2_5")
        Me.DataScadenza2_5.Name = "DataScadenza2_5"
        '
        'Pagine2
        '
        Me.Pagine2.CanGrow = False
        Me.Pagine2.FormatString = "Pagina {PageNumber} di {PageCount}"
        resources.ApplyResources(Me.Pagine2, "Pagine2")
        Me.Pagine2.Name = "Pagine2"
        '
        'Pagine1
        '
        Me.Pagine1.CanGrow = False
        Me.Pagine1.FormatString = "Pagina {PageNumber} di {PageCount}"
        resources.ApplyResources(Me.Pagine1, "Pagine1")
        Me.Pagine1.Name = "Pagine1"
        '
        'PagineTotali
        '
        resources.ApplyResources(Me.PagineTotali, "PagineTotali")
        Me.PagineTotali.Name = "PagineTotali"
        Me.PagineTotali.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.PagineTotali.Visible = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'TextTotali4
        '
        resources.ApplyResources(Me.TextTotali4, "TextTotali4")
        Me.TextTotali4.LineSpacing = 3.0!
        Me.TextTotali4.Name = "TextTotali4"
        '
        'TextLabelTotali4
        '
        resources.ApplyResources(Me.TextLabelTotali4, "TextLabelTotali4")
        Me.TextLabelTotali4.LineSpacing = 3.0!
        Me.TextLabelTotali4.Name = "TextLabelTotali4"
        '
        'Line11
        '
        resources.ApplyResources(Me.Line11, "Line11")
        Me.Line11.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.X1 = 5.771887!
        Me.Line11.X2 = 10.83508!
        Me.Line11.Y1 = 0.7293868!
        Me.Line11.Y2 = 0.7295339!
        '
        'LabelTotale4
        '
        resources.ApplyResources(Me.LabelTotale4, "LabelTotale4")
        Me.LabelTotale4.Name = "LabelTotale4"
        '
        'MessaggioFineDocumento4
        '
        resources.ApplyResources(Me.MessaggioFineDocumento4, "MessaggioFineDocumento4")
        Me.MessaggioFineDocumento4.Name = "MessaggioFineDocumento4"
        '
        'Totale4
        '
        resources.ApplyResources(Me.Totale4, "Totale4")
        Me.Totale4.Name = "Totale4"
        '
        'Pagamento4
        '
        resources.ApplyResources(Me.Pagamento4, "Pagamento4")
        Me.Pagamento4.Name = "Pagamento4"
        '
        'PrezzoUnitario2Ric
        '
        Me.PrezzoUnitario2Ric.DataField = "PrezzoUnitario"
        resources.ApplyResources(Me.PrezzoUnitario2Ric, "PrezzoUnitario2Ric")
        Me.PrezzoUnitario2Ric.Name = "PrezzoUnitario2Ric"
        '
        'PrezzoTotale2Ric
        '
        Me.PrezzoTotale2Ric.DataField = "Totale"
        resources.ApplyResources(Me.PrezzoTotale2Ric, "PrezzoTotale2Ric")
        Me.PrezzoTotale2Ric.Name = "PrezzoTotale2Ric"
        '
        'Qta2Ric
        '
        Me.Qta2Ric.DataField = "Qta"
        resources.ApplyResources(Me.Qta2Ric, "Qta2Ric")
        Me.Qta2Ric.Name = "Qta2Ric"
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
        Me.Line12.X1 = 0.05288669!
        Me.Line12.X2 = 5.116076!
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
        'ImmagineFinePaginaDocumentiA5_1
        '
        resources.ApplyResources(Me.ImmagineFinePaginaDocumentiA5_1, "ImmagineFinePaginaDocumentiA5_1")
        Me.ImmagineFinePaginaDocumentiA5_1.ImageData = CType(CType(resources.GetObject("ImmagineFinePaginaDocumentiA5_1.ImageData"), System.IO.Stream), System.IO.Stream)
        Me.ImmagineFinePaginaDocumentiA5_1.Name = "ImmagineFinePaginaDocumentiA5_1"
        Me.ImmagineFinePaginaDocumentiA5_1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.ImmagineFinePaginaDocumentiA5_1.Visible = False
        '
        'ImmagineFinePaginaDocumentiA5_2
        '
        resources.ApplyResources(Me.ImmagineFinePaginaDocumentiA5_2, "ImmagineFinePaginaDocumentiA5_2")
        Me.ImmagineFinePaginaDocumentiA5_2.ImageData = CType(CType(resources.GetObject("ImmagineFinePaginaDocumentiA5_2.ImageData"), System.IO.Stream), System.IO.Stream)
        Me.ImmagineFinePaginaDocumentiA5_2.Name = "ImmagineFinePaginaDocumentiA5_2"
        Me.ImmagineFinePaginaDocumentiA5_2.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.ImmagineFinePaginaDocumentiA5_2.Visible = False
        '
        'Logo1Full
        '
        resources.ApplyResources(Me.Logo1Full, "Logo1Full")
        Me.Logo1Full.ImageData = CType(CType(resources.GetObject("Logo1Full.ImageData"), System.IO.Stream), System.IO.Stream)
        Me.Logo1Full.Name = "Logo1Full"
        Me.Logo1Full.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo1Full.Visible = False
        '
        'Logo2Full
        '
        resources.ApplyResources(Me.Logo2Full, "Logo2Full")
        Me.Logo2Full.ImageData = CType(CType(resources.GetObject("Logo2Full.ImageData"), System.IO.Stream), System.IO.Stream)
        Me.Logo2Full.Name = "Logo2Full"
        Me.Logo2Full.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo2Full.Visible = False
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Intestazione1_1, Me.Intestazione1_2, Me.Intestazione1_3, Me.Intestazione1_4, Me.Intestazione1_5, Me.Intestazione1_6, Me.Intestazione2_1, Me.Intestazione2_2, Me.Intestazione2_3, Me.Intestazione2_4, Me.Intestazione2_5, Me.Intestazione2_6, Me.Intestazione1_7, Me.Intestazione2_7, Me.Label1, Me.Shape3, Me.Line1, Me.TipoDocumento1, Me.Cliente1_1, Me.Cliente1_3, Me.Cliente1_2, Me.Cliente1_4, Me.Cliente1_5, Me.NumeroDocumento1, Me.Label2, Me.DataDocumento1, Me.Label3, Me.Label4, Me.Shape4, Me.Line2, Me.TipoDocumento2, Me.Cliente2_1, Me.Cliente2_3, Me.Cliente2_2, Me.Cliente2_4, Me.Cliente2_5, Me.NumeroDocumento2, Me.Label7, Me.DataDocumento2, Me.Label9, Me.Logo1, Me.Logo2, Me.Line10, Me.Pagine2, Me.Pagine1, Me.PagineTotali, Me.Logo1Full, Me.Logo2Full, Me.CodiceAnagrafica, Me.Label15})
        Me.PageHeader1.Height = 2.333716!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Descrizione1, Me.Qta1, Me.PrezzoUnitario1, Me.PrezzoTotale1, Me.CodiceIva1, Me.Sconto1_1, Me.Sconto2_1, Me.Ritenuta1, Me.LabelRitenuta1, Me.Descrizione2, Me.Qta2, Me.PrezzoUnitario2, Me.PrezzoTotale2, Me.CodiceIva2, Me.LabelRitenuta2, Me.Sconto2_2, Me.Sconto1_2, Me.Ritenuta2, Me.PrezzoUnitario2Ric, Me.PrezzoTotale2Ric, Me.Qta2Ric, Me.PrezzoUnitario1Ric, Me.PrezzoTotale1Ric, Me.Qta1Ric})
        Me.Detail1.Height = 0.165!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.ImmagineFinePaginaDocumentiA5_2, Me.ImmagineFinePaginaDocumentiA5_1})
        Me.PageFooter1.Height = 0.876909!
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
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label5, Me.Label6, Me.RigaAliquota1_1, Me.RigaImponibile1_1, Me.RigaImposta1_1, Me.RigaAliquota1_2, Me.RigaImponibile1_2, Me.RigaImposta1_2, Me.RigaAliquota1_3, Me.RigaImponibile1_3, Me.RigaImposta1_3, Me.Label8, Me.Label10, Me.RigaAliquota2_1, Me.RigaImponibile2_1, Me.RigaImposta2_1, Me.RigaAliquota2_2, Me.RigaImponibile2_2, Me.RigaImposta2_2, Me.RigaAliquota2_3, Me.RigaImponibile2_3, Me.RigaImposta2_3, Me.TextTotali1, Me.Label11, Me.Pagamento1, Me.Label12, Me.Pagamento2, Me.CodiceIva2_1, Me.CodiceIva2_2, Me.CodiceIva2_3, Me.CodiceIva1_1, Me.CodiceIva1_3, Me.CodiceIva1_2, Me.TextLabelTotali1, Me.Totale1, Me.LabelTotale1, Me.Line3, Me.Line4, Me.TextTotali2, Me.TextLabelTotali2, Me.Totale2_2, Me.LabelTotale2_2, Me.Line5, Me.Line6, Me.MessaggioFineDocumento1, Me.MessaggioFineDocumento2, Me.DataScadenza1_1, Me.ImportoScadenza1_1, Me.DataScadenza1_2, Me.ImportoScadenza1_2, Me.DataScadenza1_3, Me.ImportoScadenza1_3, Me.DataScadenza1_4, Me.ImportoScadenza1_4, Me.Line7, Me.Line8, Me.DataScadenza2_1, Me.ImportoScadenza2_1, Me.DataScadenza2_2, Me.ImportoScadenza2_2, Me.DataScadenza2_3, Me.ImportoScadenza2_3, Me.DataScadenza2_4, Me.ImportoScadenza2_4, Me.Line9, Me.DataScadenza1_5, Me.ImportoScadenza1_5, Me.ImportoScadenza2_5, Me.DataScadenza2_5})
        Me.ReportFooter1.Height = 2.166667!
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
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label13, Me.TextTotali4, Me.TextLabelTotali4, Me.Line11, Me.LabelTotale4, Me.MessaggioFineDocumento4, Me.Totale4, Me.Pagamento4, Me.Label14, Me.TextTotali3, Me.TextLabelTotali3, Me.Line12, Me.LabelTotale3, Me.MessaggioFineDocumento3, Me.Totale3, Me.Pagamento3})
        Me.GroupFooter1.Height = 0.8124999!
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
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'StampaDocumentoA5Doppio
        '
        Me.MasterReport = False
        Me.CalculatedFields.Add(Me.Field1)
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\Bi" & _
            "n\Debug\Azienda1.ftt;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        OleDBDataSource1.SQL = "Select * FROM TabellaStampa, TabellaConfigurazioni, TabellaLogoAzienda"
        Me.DataSource = OleDBDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Gutter = 0.1968504!
        Me.PageSettings.Margins.Bottom = 0.1968504!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.1968504!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 11.026!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" & _
                    "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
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
        CType(Me.Intestazione2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione2_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione1_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione2_7, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoDocumento2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroDocumento2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataDocumento2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Descrizione2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qta2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoUnitario2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoTotale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelRitenuta2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ritenuta2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaAliquota2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImponibile2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImposta2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaAliquota2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImponibile2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImposta2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaAliquota2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImponibile2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigaImposta2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextTotali1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagamento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagamento2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva2_3, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.TextTotali2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLabelTotali2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessaggioFineDocumento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessaggioFineDocumento2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataScadenza2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PagineTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextTotali4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLabelTotali4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessaggioFineDocumento4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagamento4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoUnitario2Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoTotale2Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qta2Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoUnitario1Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoTotale1Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qta1Ric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextTotali3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLabelTotali3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessaggioFineDocumento3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagamento3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineFinePaginaDocumentiA5_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineFinePaginaDocumentiA5_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1Full, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo2Full, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceAnagrafica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
