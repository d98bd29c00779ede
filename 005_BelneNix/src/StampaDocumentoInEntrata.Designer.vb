<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaDocumentoInEntrata
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

	'ActiveReports Designer required
	Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaDocumentoInEntrata))
		Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
		Me.TipoDocumento = New DataDynamics.ActiveReports.TextBox
		Me.Riferimento = New DataDynamics.ActiveReports.TextBox
		Me.DestinatarioRiga1 = New DataDynamics.ActiveReports.TextBox
		Me.DestinatarioRiga2 = New DataDynamics.ActiveReports.TextBox
		Me.DestinatarioRiga3 = New DataDynamics.ActiveReports.TextBox
		Me.DestinatarioRiga4 = New DataDynamics.ActiveReports.TextBox
		Me.DestinatarioRiga5 = New DataDynamics.ActiveReports.TextBox
		Me.DestinatarioRiga6 = New DataDynamics.ActiveReports.TextBox
		Me.ShapeDestinatario = New DataDynamics.ActiveReports.Shape
		Me.Destinatario = New DataDynamics.ActiveReports.Label
		Me.Line2 = New DataDynamics.ActiveReports.Line
		Me.LabelCodice = New DataDynamics.ActiveReports.Label
		Me.LabelDescrizione = New DataDynamics.ActiveReports.Label
		Me.LabelUM = New DataDynamics.ActiveReports.Label
		Me.LabelQta = New DataDynamics.ActiveReports.Label
		Me.LabelPrezzo = New DataDynamics.ActiveReports.Label
		Me.LabelScontoRiga = New DataDynamics.ActiveReports.Label
		Me.LabelTotaleRiga = New DataDynamics.ActiveReports.Label
		Me.LabelIva = New DataDynamics.ActiveReports.Label
		Me.Codice = New DataDynamics.ActiveReports.TextBox
		Me.Descrizione = New DataDynamics.ActiveReports.TextBox
		Me.UM = New DataDynamics.ActiveReports.TextBox
		Me.Qta = New DataDynamics.ActiveReports.TextBox
		Me.PrezzoUnitario = New DataDynamics.ActiveReports.TextBox
		Me.CodiceIva = New DataDynamics.ActiveReports.TextBox
		Me.Ritenuta = New DataDynamics.ActiveReports.TextBox
		Me.TotaleRiga = New DataDynamics.ActiveReports.TextBox
		Me.ScontoRiga = New DataDynamics.ActiveReports.TextBox
		Me.Sconto1 = New DataDynamics.ActiveReports.TextBox
		Me.Sconto2 = New DataDynamics.ActiveReports.TextBox
		Me.Pagine = New DataDynamics.ActiveReports.ReportInfo
		Me.Line4 = New DataDynamics.ActiveReports.Line
		Me.MessaggioFineDocumento = New DataDynamics.ActiveReports.TextBox
		Me.SubReportDatiAccompagnatori = New DataDynamics.ActiveReports.SubReport
		Me.SubReportTotali = New DataDynamics.ActiveReports.SubReport
		Me.PagineTotali = New DataDynamics.ActiveReports.TextBox
		Me.Seriale = New DataDynamics.ActiveReports.TextBox
		Me.Riferimenti = New DataDynamics.ActiveReports.TextBox
		Me.LabelOggetto = New DataDynamics.ActiveReports.Label
		Me.Oggetto = New DataDynamics.ActiveReports.Label
		Me.SubReportModelloSemplificato = New DataDynamics.ActiveReports.SubReport
		Me.SubReportTotaliSemplificato = New DataDynamics.ActiveReports.SubReport
		Me.AnnotazioniOFT = New DataDynamics.ActiveReports.TextBox
		Me.Line1 = New DataDynamics.ActiveReports.Line
		Me.Label1 = New DataDynamics.ActiveReports.Label
		Me.Lotto = New DataDynamics.ActiveReports.TextBox
		Me.ScadenzaLotto = New DataDynamics.ActiveReports.TextBox
		Me.LabelDimensionePrezzoSenzaSconto = New DataDynamics.ActiveReports.Label
		Me.LabelDimesioneTotaleSenzaSconto = New DataDynamics.ActiveReports.Label
		Me.DestinatarioRiga7 = New DataDynamics.ActiveReports.TextBox
		Me.Enasarco = New DataDynamics.ActiveReports.TextBox
		Me.LabelRitenutaEnasarco = New DataDynamics.ActiveReports.TextBox
		Me.Line5 = New DataDynamics.ActiveReports.Line
		Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
		Me.Detail1 = New DataDynamics.ActiveReports.Detail
		Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
		Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
		Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
		Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
		Me.ModelloSemplificato = New DataDynamics.ActiveReports.GroupHeader
		Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter
		Me.GroupHeaderAnnotazioniOFT = New DataDynamics.ActiveReports.GroupHeader
		Me.Groupvuoto = New DataDynamics.ActiveReports.GroupFooter
		Me.OggettoModelloSemplificato = New DataDynamics.ActiveReports.GroupHeader
		Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
		CType(Me.TipoDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Riferimento, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DestinatarioRiga1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DestinatarioRiga2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DestinatarioRiga3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DestinatarioRiga4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DestinatarioRiga5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DestinatarioRiga6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Destinatario, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelCodice, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelDescrizione, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelUM, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelQta, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelPrezzo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelScontoRiga, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelTotaleRiga, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelIva, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Codice, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.UM, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Qta, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PrezzoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CodiceIva, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ritenuta, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TotaleRiga, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScontoRiga, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Sconto1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Sconto2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Pagine, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.MessaggioFineDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PagineTotali, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Seriale, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Riferimenti, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Oggetto, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AnnotazioniOFT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lotto, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ScadenzaLotto, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelDimensionePrezzoSenzaSconto, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelDimesioneTotaleSenzaSconto, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DestinatarioRiga7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Enasarco, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabelRitenutaEnasarco, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'TipoDocumento
		'
		resources.ApplyResources(Me.TipoDocumento, "TipoDocumento")
		Me.TipoDocumento.Name = "TipoDocumento"
		'
		'Riferimento
		'
		resources.ApplyResources(Me.Riferimento, "Riferimento")
		Me.Riferimento.Name = "Riferimento"
		'
		'DestinatarioRiga1
		'
		resources.ApplyResources(Me.DestinatarioRiga1, "DestinatarioRiga1")
		Me.DestinatarioRiga1.Name = "DestinatarioRiga1"
		'
		'DestinatarioRiga2
		'
		resources.ApplyResources(Me.DestinatarioRiga2, "DestinatarioRiga2")
		Me.DestinatarioRiga2.Name = "DestinatarioRiga2"
		'
		'DestinatarioRiga3
		'
		resources.ApplyResources(Me.DestinatarioRiga3, "DestinatarioRiga3")
		Me.DestinatarioRiga3.Name = "DestinatarioRiga3"
		'
		'DestinatarioRiga4
		'
		resources.ApplyResources(Me.DestinatarioRiga4, "DestinatarioRiga4")
		Me.DestinatarioRiga4.Name = "DestinatarioRiga4"
		'
		'DestinatarioRiga5
		'
		resources.ApplyResources(Me.DestinatarioRiga5, "DestinatarioRiga5")
		Me.DestinatarioRiga5.Name = "DestinatarioRiga5"
		'
		'DestinatarioRiga6
		'
		resources.ApplyResources(Me.DestinatarioRiga6, "DestinatarioRiga6")
		Me.DestinatarioRiga6.Name = "DestinatarioRiga6"
		'
		'ShapeDestinatario
		'
		resources.ApplyResources(Me.ShapeDestinatario, "ShapeDestinatario")
		Me.ShapeDestinatario.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
		Me.ShapeDestinatario.Name = "ShapeDestinatario"
		Me.ShapeDestinatario.RoundingRadius = 9.999999!
		Me.ShapeDestinatario.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
		'
		'Destinatario
		'
		resources.ApplyResources(Me.Destinatario, "Destinatario")
		Me.Destinatario.Name = "Destinatario"
		Me.Destinatario.Visible = False
		'
		'Line2
		'
		resources.ApplyResources(Me.Line2, "Line2")
		Me.Line2.LineColor = System.Drawing.Color.Gainsboro
		Me.Line2.LineWeight = 10.0!
		Me.Line2.Name = "Line2"
		Me.Line2.X1 = 0.06574804!
		Me.Line2.X2 = 7.334251!
		Me.Line2.Y1 = 0.05708661!
		Me.Line2.Y2 = 0.05708652!
		'
		'LabelCodice
		'
		resources.ApplyResources(Me.LabelCodice, "LabelCodice")
		Me.LabelCodice.Name = "LabelCodice"
		'
		'LabelDescrizione
		'
		resources.ApplyResources(Me.LabelDescrizione, "LabelDescrizione")
		Me.LabelDescrizione.Name = "LabelDescrizione"
		'
		'LabelUM
		'
		resources.ApplyResources(Me.LabelUM, "LabelUM")
		Me.LabelUM.Name = "LabelUM"
		'
		'LabelQta
		'
		resources.ApplyResources(Me.LabelQta, "LabelQta")
		Me.LabelQta.Name = "LabelQta"
		'
		'LabelPrezzo
		'
		resources.ApplyResources(Me.LabelPrezzo, "LabelPrezzo")
		Me.LabelPrezzo.Name = "LabelPrezzo"
		'
		'LabelScontoRiga
		'
		resources.ApplyResources(Me.LabelScontoRiga, "LabelScontoRiga")
		Me.LabelScontoRiga.Name = "LabelScontoRiga"
		'
		'LabelTotaleRiga
		'
		resources.ApplyResources(Me.LabelTotaleRiga, "LabelTotaleRiga")
		Me.LabelTotaleRiga.Name = "LabelTotaleRiga"
		'
		'LabelIva
		'
		resources.ApplyResources(Me.LabelIva, "LabelIva")
		Me.LabelIva.Name = "LabelIva"
		'
		'Codice
		'
		Me.Codice.DataField = "Codice"
		resources.ApplyResources(Me.Codice, "Codice")
		Me.Codice.Name = "Codice"
		'
		'Descrizione
		'
		Me.Descrizione.DataField = "Descrizione"
		resources.ApplyResources(Me.Descrizione, "Descrizione")
		Me.Descrizione.Name = "Descrizione"
		'
		'UM
		'
		Me.UM.DataField = "UM"
		resources.ApplyResources(Me.UM, "UM")
		Me.UM.Name = "UM"
		'
		'Qta
		'
		Me.Qta.DataField = "Qta"
		resources.ApplyResources(Me.Qta, "Qta")
		Me.Qta.Name = "Qta"
		'
		'PrezzoUnitario
		'
		Me.PrezzoUnitario.DataField = "PrezzoUnitario"
		resources.ApplyResources(Me.PrezzoUnitario, "PrezzoUnitario")
		Me.PrezzoUnitario.Name = "PrezzoUnitario"
		'
		'CodiceIva
		'
		Me.CodiceIva.DataField = "CodiceIva"
		resources.ApplyResources(Me.CodiceIva, "CodiceIva")
		Me.CodiceIva.Name = "CodiceIva"
		'
		'Ritenuta
		'
		Me.Ritenuta.DataField = "Ritenuta"
		resources.ApplyResources(Me.Ritenuta, "Ritenuta")
		Me.Ritenuta.Name = "Ritenuta"
		'
		'TotaleRiga
		'
		Me.TotaleRiga.DataField = "Totale"
		resources.ApplyResources(Me.TotaleRiga, "TotaleRiga")
		Me.TotaleRiga.Name = "TotaleRiga"
		'
		'ScontoRiga
		'
		Me.ScontoRiga.DataField = "ScontoTEXT"
		resources.ApplyResources(Me.ScontoRiga, "ScontoRiga")
		Me.ScontoRiga.Name = "ScontoRiga"
		'
		'Sconto1
		'
		Me.Sconto1.DataField = "Sconto1"
		resources.ApplyResources(Me.Sconto1, "Sconto1")
		Me.Sconto1.Name = "Sconto1"
		'
		'Sconto2
		'
		Me.Sconto2.DataField = "Sconto2"
		resources.ApplyResources(Me.Sconto2, "Sconto2")
		Me.Sconto2.Name = "Sconto2"
		'
		'Pagine
		'
		Me.Pagine.CanGrow = False
		Me.Pagine.FormatString = "Pagina {PageNumber} di {PageCount}"
		resources.ApplyResources(Me.Pagine, "Pagine")
		Me.Pagine.Name = "Pagine"
		'
		'Line4
		'
		resources.ApplyResources(Me.Line4, "Line4")
		Me.Line4.LineColor = System.Drawing.Color.LightGray
		Me.Line4.LineWeight = 1.0!
		Me.Line4.Name = "Line4"
		Me.Line4.X1 = 0.06574804!
		Me.Line4.X2 = 7.334646!
		Me.Line4.Y1 = 0.007874017!
		Me.Line4.Y2 = 0.007874016!
		'
		'MessaggioFineDocumento
		'
		resources.ApplyResources(Me.MessaggioFineDocumento, "MessaggioFineDocumento")
		Me.MessaggioFineDocumento.Name = "MessaggioFineDocumento"
		'
		'SubReportDatiAccompagnatori
		'
		Me.SubReportDatiAccompagnatori.CanShrink = False
		Me.SubReportDatiAccompagnatori.CloseBorder = False
		resources.ApplyResources(Me.SubReportDatiAccompagnatori, "SubReportDatiAccompagnatori")
		Me.SubReportDatiAccompagnatori.Name = "SubReportDatiAccompagnatori"
		Me.SubReportDatiAccompagnatori.Report = Nothing
		'
		'SubReportTotali
		'
		Me.SubReportTotali.CloseBorder = False
		resources.ApplyResources(Me.SubReportTotali, "SubReportTotali")
		Me.SubReportTotali.Name = "SubReportTotali"
		Me.SubReportTotali.Report = Nothing
		'
		'PagineTotali
		'
		resources.ApplyResources(Me.PagineTotali, "PagineTotali")
		Me.PagineTotali.Name = "PagineTotali"
		Me.PagineTotali.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
		Me.PagineTotali.Visible = False
		'
		'Seriale
		'
		Me.Seriale.DataField = "Seriale"
		resources.ApplyResources(Me.Seriale, "Seriale")
		Me.Seriale.Name = "Seriale"
		'
		'Riferimenti
		'
		resources.ApplyResources(Me.Riferimenti, "Riferimenti")
		Me.Riferimenti.Name = "Riferimenti"
		'
		'LabelOggetto
		'
		resources.ApplyResources(Me.LabelOggetto, "LabelOggetto")
		Me.LabelOggetto.Name = "LabelOggetto"
		'
		'Oggetto
		'
		resources.ApplyResources(Me.Oggetto, "Oggetto")
		Me.Oggetto.Name = "Oggetto"
		'
		'SubReportModelloSemplificato
		'
		Me.SubReportModelloSemplificato.CloseBorder = False
		resources.ApplyResources(Me.SubReportModelloSemplificato, "SubReportModelloSemplificato")
		Me.SubReportModelloSemplificato.Name = "SubReportModelloSemplificato"
		Me.SubReportModelloSemplificato.Report = Nothing
		'
		'SubReportTotaliSemplificato
		'
		Me.SubReportTotaliSemplificato.CloseBorder = False
		resources.ApplyResources(Me.SubReportTotaliSemplificato, "SubReportTotaliSemplificato")
		Me.SubReportTotaliSemplificato.Name = "SubReportTotaliSemplificato"
		Me.SubReportTotaliSemplificato.Report = Nothing
		Me.SubReportTotaliSemplificato.Visible = False
		'
		'AnnotazioniOFT
		'
		Me.AnnotazioniOFT.DataField = "AnnotazioniOFT"
		resources.ApplyResources(Me.AnnotazioniOFT, "AnnotazioniOFT")
		Me.AnnotazioniOFT.Name = "AnnotazioniOFT"
		'
		'Line1
		'
		resources.ApplyResources(Me.Line1, "Line1")
		Me.Line1.LineColor = System.Drawing.Color.Gainsboro
		Me.Line1.LineWeight = 1.0!
		Me.Line1.Name = "Line1"
		Me.Line1.X1 = 0.06574804!
		Me.Line1.X2 = 7.333333!
		Me.Line1.Y1 = 0.1559055!
		Me.Line1.Y2 = 0.1560696!
		'
		'Label1
		'
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.Name = "Label1"
		'
		'Lotto
		'
		Me.Lotto.DataField = "NumeroLotto"
		resources.ApplyResources(Me.Lotto, "Lotto")
		Me.Lotto.Name = "Lotto"
		'
		'ScadenzaLotto
		'
		Me.ScadenzaLotto.DataField = "ScadenzaLotto"
		resources.ApplyResources(Me.ScadenzaLotto, "ScadenzaLotto")
		Me.ScadenzaLotto.Name = "ScadenzaLotto"
		'
		'LabelDimensionePrezzoSenzaSconto
		'
		resources.ApplyResources(Me.LabelDimensionePrezzoSenzaSconto, "LabelDimensionePrezzoSenzaSconto")
		Me.LabelDimensionePrezzoSenzaSconto.Name = "LabelDimensionePrezzoSenzaSconto"
		Me.LabelDimensionePrezzoSenzaSconto.Visible = False
		'
		'LabelDimesioneTotaleSenzaSconto
		'
		resources.ApplyResources(Me.LabelDimesioneTotaleSenzaSconto, "LabelDimesioneTotaleSenzaSconto")
		Me.LabelDimesioneTotaleSenzaSconto.Name = "LabelDimesioneTotaleSenzaSconto"
		Me.LabelDimesioneTotaleSenzaSconto.Visible = False
		'
		'DestinatarioRiga7
		'
		resources.ApplyResources(Me.DestinatarioRiga7, "DestinatarioRiga7")
		Me.DestinatarioRiga7.Name = "DestinatarioRiga7"
		'
		'Enasarco
		'
		Me.Enasarco.DataField = "Enasarco"
		resources.ApplyResources(Me.Enasarco, "Enasarco")
		Me.Enasarco.Name = "Enasarco"
		'
		'LabelRitenutaEnasarco
		'
		resources.ApplyResources(Me.LabelRitenutaEnasarco, "LabelRitenutaEnasarco")
		Me.LabelRitenutaEnasarco.Name = "LabelRitenutaEnasarco"
		'
		'Line5
		'
		resources.ApplyResources(Me.Line5, "Line5")
		Me.Line5.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
		Me.Line5.LineWeight = 10.0!
		Me.Line5.Name = "Line5"
		Me.Line5.X1 = 0.06023622!
		Me.Line5.X2 = 7.328738!
		Me.Line5.Y1 = 0.7716536!
		Me.Line5.Y2 = 0.7716535!
		'
		'TextBox1
		'
		resources.ApplyResources(Me.TextBox1, "TextBox1")
		Me.TextBox1.Name = "TextBox1"
		'
		'Detail1
		'
		Me.Detail1.ColumnSpacing = 0.0!
		Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Codice, Me.Descrizione, Me.UM, Me.Qta, Me.PrezzoUnitario, Me.CodiceIva, Me.Ritenuta, Me.TotaleRiga, Me.ScontoRiga, Me.Sconto1, Me.Sconto2, Me.Line4, Me.Seriale, Me.Lotto, Me.ScadenzaLotto, Me.Enasarco, Me.LabelRitenutaEnasarco})
		Me.Detail1.Height = 0.2011811!
		Me.Detail1.Name = "Detail1"
		'
		'ReportHeader1
		'
		Me.ReportHeader1.Height = 0.156496!
		Me.ReportHeader1.Name = "ReportHeader1"
		Me.ReportHeader1.Visible = False
		'
		'ReportFooter1
		'
		Me.ReportFooter1.CanShrink = True
		Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.SubReportDatiAccompagnatori, Me.MessaggioFineDocumento, Me.SubReportTotali, Me.SubReportTotaliSemplificato})
		Me.ReportFooter1.Height = 0.2256071!
		Me.ReportFooter1.KeepTogether = True
		Me.ReportFooter1.Name = "ReportFooter1"
		Me.ReportFooter1.PrintAtBottom = True
		'
		'PageHeader1
		'
		Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.DestinatarioRiga1, Me.ShapeDestinatario, Me.TipoDocumento, Me.Riferimento, Me.DestinatarioRiga2, Me.DestinatarioRiga3, Me.DestinatarioRiga4, Me.DestinatarioRiga5, Me.DestinatarioRiga6, Me.Destinatario, Me.Line2, Me.LabelCodice, Me.LabelDescrizione, Me.LabelUM, Me.LabelQta, Me.LabelPrezzo, Me.LabelScontoRiga, Me.LabelTotaleRiga, Me.LabelIva, Me.Pagine, Me.PagineTotali, Me.LabelDimensionePrezzoSenzaSconto, Me.LabelDimesioneTotaleSenzaSconto, Me.DestinatarioRiga7, Me.Line5, Me.TextBox1})
		Me.PageHeader1.Height = 2.552083!
		Me.PageHeader1.Name = "PageHeader1"
		'
		'PageFooter1
		'
		Me.PageFooter1.Height = 0.1971786!
		Me.PageFooter1.Name = "PageFooter1"
		Me.PageFooter1.Visible = False
		'
		'ModelloSemplificato
		'
		Me.ModelloSemplificato.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.SubReportModelloSemplificato})
		Me.ModelloSemplificato.Height = 0.2291668!
		Me.ModelloSemplificato.Name = "ModelloSemplificato"
		Me.ModelloSemplificato.Visible = False
		'
		'GroupFooter2
		'
		Me.GroupFooter2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Riferimenti})
		Me.GroupFooter2.Height = 0.2284285!
		Me.GroupFooter2.Name = "GroupFooter2"
		Me.GroupFooter2.Visible = False
		'
		'GroupHeaderAnnotazioniOFT
		'
		Me.GroupHeaderAnnotazioniOFT.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.AnnotazioniOFT, Me.Line1, Me.Label1})
		Me.GroupHeaderAnnotazioniOFT.Height = 0.5416666!
		Me.GroupHeaderAnnotazioniOFT.Name = "GroupHeaderAnnotazioniOFT"
		Me.GroupHeaderAnnotazioniOFT.Visible = False
		'
		'Groupvuoto
		'
		Me.Groupvuoto.Height = 0.15625!
		Me.Groupvuoto.KeepTogether = True
		Me.Groupvuoto.Name = "Groupvuoto"
		Me.Groupvuoto.Visible = False
		'
		'OggettoModelloSemplificato
		'
		Me.OggettoModelloSemplificato.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.LabelOggetto, Me.Oggetto})
		Me.OggettoModelloSemplificato.Height = 0.3333333!
		Me.OggettoModelloSemplificato.Name = "OggettoModelloSemplificato"
		Me.OggettoModelloSemplificato.Visible = False
		'
		'GroupFooter1
		'
		Me.GroupFooter1.Height = 0.1770834!
		Me.GroupFooter1.KeepTogether = True
		Me.GroupFooter1.Name = "GroupFooter1"
		Me.GroupFooter1.Visible = False
		'
		'StampaDocumentoInEntrata
		'
		Me.MasterReport = False
		OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\Bi" & _
			"n\Debug\Azienda1.ftt;Jet OLEDB:Database Password=<password>"
		OleDBDataSource1.SQL = "Select * FROM TabellaImmagineFinePaginaDocumenti, TabellaLogoAzienda, TabellaDocume" & _
			"nti,  TabellaRighe"
		Me.DataSource = OleDBDataSource1
		Me.PageSettings.DefaultPaperSize = False
		Me.PageSettings.Margins.Bottom = 0.472441!
		Me.PageSettings.Margins.Left = 0.3937007!
		Me.PageSettings.Margins.Right = 0.3937007!
		Me.PageSettings.Margins.Top = 0.3937007!
		Me.PageSettings.PaperHeight = 11.69291!
		Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
		Me.PageSettings.PaperWidth = 8.267716!
		Me.PrintWidth = 7.480315!
		Me.ScriptLanguage = "VB.NET"
		Me.Sections.Add(Me.ReportHeader1)
		Me.Sections.Add(Me.PageHeader1)
		Me.Sections.Add(Me.OggettoModelloSemplificato)
		Me.Sections.Add(Me.ModelloSemplificato)
		Me.Sections.Add(Me.GroupHeaderAnnotazioniOFT)
		Me.Sections.Add(Me.Detail1)
		Me.Sections.Add(Me.Groupvuoto)
		Me.Sections.Add(Me.GroupFooter2)
		Me.Sections.Add(Me.GroupFooter1)
		Me.Sections.Add(Me.PageFooter1)
		Me.Sections.Add(Me.ReportFooter1)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" & _
						"-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
						"lic", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.TipoDocumento, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Riferimento, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DestinatarioRiga1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DestinatarioRiga2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DestinatarioRiga3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DestinatarioRiga4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DestinatarioRiga5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DestinatarioRiga6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Destinatario, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelCodice, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelDescrizione, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelUM, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelQta, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelPrezzo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelScontoRiga, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelTotaleRiga, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelIva, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Codice, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.UM, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Qta, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PrezzoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CodiceIva, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ritenuta, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TotaleRiga, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScontoRiga, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Sconto1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Sconto2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Pagine, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.MessaggioFineDocumento, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PagineTotali, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Seriale, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Riferimenti, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelOggetto, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Oggetto, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AnnotazioniOFT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lotto, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ScadenzaLotto, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelDimensionePrezzoSenzaSconto, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelDimesioneTotaleSenzaSconto, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DestinatarioRiga7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Enasarco, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabelRitenutaEnasarco, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
	Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
	Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
	Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
	Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
	Private WithEvents TipoDocumento As DataDynamics.ActiveReports.TextBox
	Private WithEvents Riferimento As DataDynamics.ActiveReports.TextBox
	Private WithEvents DestinatarioRiga1 As DataDynamics.ActiveReports.TextBox
	Private WithEvents DestinatarioRiga2 As DataDynamics.ActiveReports.TextBox
	Private WithEvents DestinatarioRiga3 As DataDynamics.ActiveReports.TextBox
	Private WithEvents DestinatarioRiga4 As DataDynamics.ActiveReports.TextBox
	Private WithEvents DestinatarioRiga5 As DataDynamics.ActiveReports.TextBox
	Private WithEvents DestinatarioRiga6 As DataDynamics.ActiveReports.TextBox
	Private WithEvents ShapeDestinatario As DataDynamics.ActiveReports.Shape
	Private WithEvents Destinatario As DataDynamics.ActiveReports.Label
	Private WithEvents Line2 As DataDynamics.ActiveReports.Line
	Private WithEvents LabelCodice As DataDynamics.ActiveReports.Label
	Private WithEvents LabelDescrizione As DataDynamics.ActiveReports.Label
	Private WithEvents LabelUM As DataDynamics.ActiveReports.Label
	Private WithEvents LabelQta As DataDynamics.ActiveReports.Label
	Private WithEvents LabelPrezzo As DataDynamics.ActiveReports.Label
	Private WithEvents LabelScontoRiga As DataDynamics.ActiveReports.Label
	Private WithEvents LabelTotaleRiga As DataDynamics.ActiveReports.Label
	Private WithEvents LabelIva As DataDynamics.ActiveReports.Label
	Private WithEvents Codice As DataDynamics.ActiveReports.TextBox
	Private WithEvents Descrizione As DataDynamics.ActiveReports.TextBox
	Private WithEvents UM As DataDynamics.ActiveReports.TextBox
	Private WithEvents Qta As DataDynamics.ActiveReports.TextBox
	Private WithEvents PrezzoUnitario As DataDynamics.ActiveReports.TextBox
	Private WithEvents CodiceIva As DataDynamics.ActiveReports.TextBox
	Private WithEvents Ritenuta As DataDynamics.ActiveReports.TextBox
	Private WithEvents TotaleRiga As DataDynamics.ActiveReports.TextBox
	Private WithEvents ScontoRiga As DataDynamics.ActiveReports.TextBox
	Private WithEvents Sconto1 As DataDynamics.ActiveReports.TextBox
	Private WithEvents Sconto2 As DataDynamics.ActiveReports.TextBox
	Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
	Private WithEvents Line4 As DataDynamics.ActiveReports.Line
	Private WithEvents ModelloSemplificato As DataDynamics.ActiveReports.GroupHeader
	Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
	Private WithEvents MessaggioFineDocumento As DataDynamics.ActiveReports.TextBox
	Private WithEvents SubReportDatiAccompagnatori As DataDynamics.ActiveReports.SubReport
	Private WithEvents SubReportTotali As DataDynamics.ActiveReports.SubReport
	Private WithEvents PagineTotali As DataDynamics.ActiveReports.TextBox
	Private WithEvents Seriale As DataDynamics.ActiveReports.TextBox
	Private WithEvents Riferimenti As DataDynamics.ActiveReports.TextBox
	Private WithEvents LabelOggetto As DataDynamics.ActiveReports.Label
	Private WithEvents Oggetto As DataDynamics.ActiveReports.Label
	Private WithEvents SubReportModelloSemplificato As DataDynamics.ActiveReports.SubReport
	Private WithEvents SubReportTotaliSemplificato As DataDynamics.ActiveReports.SubReport
	Private WithEvents AnnotazioniOFT As DataDynamics.ActiveReports.TextBox
	Private WithEvents GroupHeaderAnnotazioniOFT As DataDynamics.ActiveReports.GroupHeader
	Private WithEvents Groupvuoto As DataDynamics.ActiveReports.GroupFooter
	Private WithEvents Line1 As DataDynamics.ActiveReports.Line
	Private WithEvents Label1 As DataDynamics.ActiveReports.Label
	Private WithEvents Lotto As DataDynamics.ActiveReports.TextBox
	Private WithEvents ScadenzaLotto As DataDynamics.ActiveReports.TextBox
	Private WithEvents OggettoModelloSemplificato As DataDynamics.ActiveReports.GroupHeader
	Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
	Private WithEvents LabelDimensionePrezzoSenzaSconto As DataDynamics.ActiveReports.Label
	Private WithEvents LabelDimesioneTotaleSenzaSconto As DataDynamics.ActiveReports.Label
	Private WithEvents DestinatarioRiga7 As DataDynamics.ActiveReports.TextBox
	Private WithEvents Enasarco As DataDynamics.ActiveReports.TextBox
	Private WithEvents LabelRitenutaEnasarco As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
	Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
End Class
