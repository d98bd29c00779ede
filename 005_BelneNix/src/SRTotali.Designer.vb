<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SRTotali
    Inherits DataDynamics.ActiveReports.ActiveReport

    'Report overrides Dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRTotali))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.SubReportIva = New DataDynamics.ActiveReports.SubReport
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.SubReportScadenze = New DataDynamics.ActiveReports.SubReport
        Me.LabelScadenze = New DataDynamics.ActiveReports.Label
        Me.Pagamento = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotale2 = New DataDynamics.ActiveReports.Label
        Me.Totale2 = New DataDynamics.ActiveReports.TextBox
        Me.Totale1 = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleRitenuta = New DataDynamics.ActiveReports.Label
        Me.TotaleRitenuta = New DataDynamics.ActiveReports.TextBox
        Me.TotaleIva = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleIva = New DataDynamics.ActiveReports.Label
        Me.TotaleImponibile = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleImponibile = New DataDynamics.ActiveReports.Label
        Me.LabelTotaleAcconto = New DataDynamics.ActiveReports.Label
        Me.TotaleAcconto = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Line12 = New DataDynamics.ActiveReports.Line
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.LabelFirma = New DataDynamics.ActiveReports.Label
        Me.LabelBollo = New DataDynamics.ActiveReports.Label
        Me.Bollo = New DataDynamics.ActiveReports.TextBox
        Me.BancaRiga1 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoSottraiAggiungi = New DataDynamics.ActiveReports.TextBox
        Me.LabelSottraiAggiungi = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.BancaRiga2 = New DataDynamics.ActiveReports.TextBox
        Me.TextTotali = New DataDynamics.ActiveReports.TextBox
        Me.TextLabelTotali = New DataDynamics.ActiveReports.TextBox
        Me.Scadenza1 = New DataDynamics.ActiveReports.TextBox
        Me.Scadenza5 = New DataDynamics.ActiveReports.TextBox
        Me.Scadenza2 = New DataDynamics.ActiveReports.TextBox
        Me.Scadenza6 = New DataDynamics.ActiveReports.TextBox
        Me.Scadenza3 = New DataDynamics.ActiveReports.TextBox
        Me.Scadenza7 = New DataDynamics.ActiveReports.TextBox
        Me.Scadenza4 = New DataDynamics.ActiveReports.TextBox
        Me.Scadenza8 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza1 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza2 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza3 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza4 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza5 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza6 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza7 = New DataDynamics.ActiveReports.TextBox
        Me.ImportoScadenza8 = New DataDynamics.ActiveReports.TextBox
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.LabelTotaleImportiImponibili = New DataDynamics.ActiveReports.Label
        Me.TotaleImportiImponibili = New DataDynamics.ActiveReports.TextBox
        Me.LabelSpeseIncasso = New DataDynamics.ActiveReports.Label
        Me.SpeseIncasso = New DataDynamics.ActiveReports.TextBox
        Me.Spese = New DataDynamics.ActiveReports.TextBox
        Me.LabelSpese = New DataDynamics.ActiveReports.Label
        Me.Line9 = New DataDynamics.ActiveReports.Line
        Me.TextLabelTotaliQuantita = New DataDynamics.ActiveReports.TextBox
        Me.TextQuantita = New DataDynamics.ActiveReports.TextBox
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.LabelTotale1 = New DataDynamics.ActiveReports.Label
        Me.RigheBanca = New DataDynamics.ActiveReports.TextBox
        Me.SerialeBollo = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleImponibile2 = New DataDynamics.ActiveReports.Label
        Me.TotaleImponibile2 = New DataDynamics.ActiveReports.TextBox
        Me.Line10 = New DataDynamics.ActiveReports.Line
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Agente = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleEnasarco = New DataDynamics.ActiveReports.Label
        Me.TotaleEnasarco = New DataDynamics.ActiveReports.TextBox
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelScadenze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagamento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleRitenuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleRitenuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleAcconto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleAcconto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelFirma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelBollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BancaRiga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoSottraiAggiungi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelSottraiAggiungi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BancaRiga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLabelTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scadenza1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scadenza5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scadenza2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scadenza6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scadenza3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scadenza7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scadenza4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scadenza8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoScadenza8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleImportiImponibili, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImportiImponibili, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelSpeseIncasso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpeseIncasso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Spese, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelSpese, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLabelTotaliQuantita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextQuantita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigheBanca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialeBollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleImponibile2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImponibile2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Agente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleEnasarco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleEnasarco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'SubReportIva
        '
        Me.SubReportIva.CloseBorder = False
        resources.ApplyResources(Me.SubReportIva, "SubReportIva")
        Me.SubReportIva.Name = "SubReportIva"
        Me.SubReportIva.Report = Nothing
        '
        'Line5
        '
        resources.ApplyResources(Me.Line5, "Line5")
        Me.Line5.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 0.06574804!
        Me.Line5.X2 = 3.917323!
        Me.Line5.Y1 = 0.06039371!
        Me.Line5.Y2 = 0.06062994!
        '
        'Line8
        '
        resources.ApplyResources(Me.Line8, "Line8")
        Me.Line8.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.X1 = 0.06102363!
        Me.Line8.X2 = 3.917323!
        Me.Line8.Y1 = 0.814961!
        Me.Line8.Y2 = 0.8141733!
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'SubReportScadenze
        '
        Me.SubReportScadenze.CanShrink = False
        Me.SubReportScadenze.CloseBorder = False
        resources.ApplyResources(Me.SubReportScadenze, "SubReportScadenze")
        Me.SubReportScadenze.Name = "SubReportScadenze"
        Me.SubReportScadenze.Report = Nothing
        Me.SubReportScadenze.Tag = ""
        '
        'LabelScadenze
        '
        Me.LabelScadenze.Angle = 900
        resources.ApplyResources(Me.LabelScadenze, "LabelScadenze")
        Me.LabelScadenze.Name = "LabelScadenze"
        '
        'Pagamento
        '
        Me.Pagamento.CanGrow = False
        resources.ApplyResources(Me.Pagamento, "Pagamento")
        Me.Pagamento.Name = "Pagamento"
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
        'Totale1
        '
        resources.ApplyResources(Me.Totale1, "Totale1")
        Me.Totale1.Name = "Totale1"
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
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 4.064961!
        Me.Line1.X2 = 7.334394!
        Me.Line1.Y1 = 1.932284!
        Me.Line1.Y2 = 1.932551!
        '
        'Line12
        '
        resources.ApplyResources(Me.Line12, "Line12")
        Me.Line12.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.X1 = 0.05157481!
        Me.Line12.X2 = 3.917323!
        Me.Line12.Y1 = 2.159055!
        Me.Line12.Y2 = 2.159055!
        '
        'Shape2
        '
        resources.ApplyResources(Me.Shape2, "Shape2")
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 9.999999!
        Me.Shape2.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        '
        'LabelFirma
        '
        resources.ApplyResources(Me.LabelFirma, "LabelFirma")
        Me.LabelFirma.Name = "LabelFirma"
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
        'BancaRiga1
        '
        Me.BancaRiga1.CanGrow = False
        resources.ApplyResources(Me.BancaRiga1, "BancaRiga1")
        Me.BancaRiga1.Name = "BancaRiga1"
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
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.06141733!
        Me.Line2.X2 = 3.917717!
        Me.Line2.Y1 = 1.38189!
        Me.Line2.Y2 = 1.381102!
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 4.064961!
        Me.Line3.X2 = 7.333961!
        Me.Line3.Y1 = 2.149346!
        Me.Line3.Y2 = 2.149346!
        '
        'Line4
        '
        resources.ApplyResources(Me.Line4, "Line4")
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 4.065!
        Me.Line4.X2 = 7.334!
        Me.Line4.Y1 = 0.06039371!
        Me.Line4.Y2 = 0.06039372!
        '
        'Line6
        '
        resources.ApplyResources(Me.Line6, "Line6")
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 3.987008!
        Me.Line6.X2 = 3.987!
        Me.Line6.Y1 = 2.133465!
        Me.Line6.Y2 = 0.09060682!
        '
        'BancaRiga2
        '
        Me.BancaRiga2.CanGrow = False
        resources.ApplyResources(Me.BancaRiga2, "BancaRiga2")
        Me.BancaRiga2.Name = "BancaRiga2"
        '
        'TextTotali
        '
        resources.ApplyResources(Me.TextTotali, "TextTotali")
        Me.TextTotali.LineSpacing = 3.0!
        Me.TextTotali.Name = "TextTotali"
        '
        'TextLabelTotali
        '
        resources.ApplyResources(Me.TextLabelTotali, "TextLabelTotali")
        Me.TextLabelTotali.LineSpacing = 3.0!
        Me.TextLabelTotali.Name = "TextLabelTotali"
        '
        'Scadenza1
        '
        resources.ApplyResources(Me.Scadenza1, "Scadenza1")
        Me.Scadenza1.Name = "Scadenza1"
        '
        'Scadenza5
        '
        resources.ApplyResources(Me.Scadenza5, "Scadenza5")
        Me.Scadenza5.Name = "Scadenza5"
        '
        'Scadenza2
        '
        resources.ApplyResources(Me.Scadenza2, "Scadenza2")
        Me.Scadenza2.Name = "Scadenza2"
        '
        'Scadenza6
        '
        resources.ApplyResources(Me.Scadenza6, "Scadenza6")
        Me.Scadenza6.Name = "Scadenza6"
        '
        'Scadenza3
        '
        resources.ApplyResources(Me.Scadenza3, "Scadenza3")
        Me.Scadenza3.Name = "Scadenza3"
        '
        'Scadenza7
        '
        resources.ApplyResources(Me.Scadenza7, "Scadenza7")
        Me.Scadenza7.Name = "Scadenza7"
        '
        'Scadenza4
        '
        resources.ApplyResources(Me.Scadenza4, "Scadenza4")
        Me.Scadenza4.Name = "Scadenza4"
        '
        'Scadenza8
        '
        resources.ApplyResources(Me.Scadenza8, "Scadenza8")
        Me.Scadenza8.Name = "Scadenza8"
        '
        'ImportoScadenza1
        '
        resources.ApplyResources(Me.ImportoScadenza1, "ImportoScadenza1")
        Me.ImportoScadenza1.Name = "ImportoScadenza1"
        '
        'ImportoScadenza2
        '
        resources.ApplyResources(Me.ImportoScadenza2, "ImportoScadenza2")
        Me.ImportoScadenza2.Name = "ImportoScadenza2"
        '
        'ImportoScadenza3
        '
        resources.ApplyResources(Me.ImportoScadenza3, "ImportoScadenza3")
        Me.ImportoScadenza3.Name = "ImportoScadenza3"
        '
        'ImportoScadenza4
        '
        resources.ApplyResources(Me.ImportoScadenza4, "ImportoScadenza4")
        Me.ImportoScadenza4.Name = "ImportoScadenza4"
        '
        'ImportoScadenza5
        '
        resources.ApplyResources(Me.ImportoScadenza5, "ImportoScadenza5")
        Me.ImportoScadenza5.Name = "ImportoScadenza5"
        '
        'ImportoScadenza6
        '
        resources.ApplyResources(Me.ImportoScadenza6, "ImportoScadenza6")
        Me.ImportoScadenza6.Name = "ImportoScadenza6"
        '
        'ImportoScadenza7
        '
        resources.ApplyResources(Me.ImportoScadenza7, "ImportoScadenza7")
        Me.ImportoScadenza7.Name = "ImportoScadenza7"
        '
        'ImportoScadenza8
        '
        resources.ApplyResources(Me.ImportoScadenza8, "ImportoScadenza8")
        Me.ImportoScadenza8.Name = "ImportoScadenza8"
        '
        'Line7
        '
        resources.ApplyResources(Me.Line7, "Line7")
        Me.Line7.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.X1 = 2.079528!
        Me.Line7.X2 = 2.079528!
        Me.Line7.Y1 = 2.080315!
        Me.Line7.Y2 = 1.464567!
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
        'Line9
        '
        resources.ApplyResources(Me.Line9, "Line9")
        Me.Line9.LineColor = System.Drawing.Color.Gainsboro
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.X1 = 4.06496!
        Me.Line9.X2 = 7.333858!
        Me.Line9.Y1 = 0.8086615!
        Me.Line9.Y2 = 0.807874!
        '
        'TextLabelTotaliQuantita
        '
        resources.ApplyResources(Me.TextLabelTotaliQuantita, "TextLabelTotaliQuantita")
        Me.TextLabelTotaliQuantita.LineSpacing = 3.0!
        Me.TextLabelTotaliQuantita.Name = "TextLabelTotaliQuantita"
        '
        'TextQuantita
        '
        resources.ApplyResources(Me.TextQuantita, "TextQuantita")
        Me.TextQuantita.LineSpacing = 3.0!
        Me.TextQuantita.Name = "TextQuantita"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'LabelTotale1
        '
        resources.ApplyResources(Me.LabelTotale1, "LabelTotale1")
        Me.LabelTotale1.Name = "LabelTotale1"
        '
        'RigheBanca
        '
        Me.RigheBanca.CanGrow = False
        resources.ApplyResources(Me.RigheBanca, "RigheBanca")
        Me.RigheBanca.Name = "RigheBanca"
        '
        'SerialeBollo
        '
        resources.ApplyResources(Me.SerialeBollo, "SerialeBollo")
        Me.SerialeBollo.Name = "SerialeBollo"
        '
        'LabelTotaleImponibile2
        '
        resources.ApplyResources(Me.LabelTotaleImponibile2, "LabelTotaleImponibile2")
        Me.LabelTotaleImponibile2.Name = "LabelTotaleImponibile2"
        '
        'TotaleImponibile2
        '
        resources.ApplyResources(Me.TotaleImponibile2, "TotaleImponibile2")
        Me.TotaleImponibile2.Name = "TotaleImponibile2"
        '
        'Line10
        '
        resources.ApplyResources(Me.Line10, "Line10")
        Me.Line10.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.X1 = 0.05157481!
        Me.Line10.X2 = 7.333859!
        Me.Line10.Y1 = 0.1846457!
        Me.Line10.Y2 = 0.1846457!
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Agente
        '
        resources.ApplyResources(Me.Agente, "Agente")
        Me.Agente.Name = "Agente"
        '
        'LabelTotaleEnasarco
        '
        resources.ApplyResources(Me.LabelTotaleEnasarco, "LabelTotaleEnasarco")
        Me.LabelTotaleEnasarco.Name = "LabelTotaleEnasarco"
        Me.LabelTotaleEnasarco.Visible = False
        '
        'TotaleEnasarco
        '
        Me.TotaleEnasarco.DataField = "TotaleEnasarco"
        resources.ApplyResources(Me.TotaleEnasarco, "TotaleEnasarco")
        Me.TotaleEnasarco.Name = "TotaleEnasarco"
        Me.TotaleEnasarco.Visible = False
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Height = 0.4594982!
        Me.Detail1.Name = "Detail1"
        Me.Detail1.Visible = False
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.LabelTotale2, Me.Totale2, Me.LabelTotaleRitenuta, Me.TotaleRitenuta, Me.TotaleIva, Me.LabelTotaleIva, Me.TotaleImponibile, Me.LabelTotaleImponibile, Me.LabelTotaleAcconto, Me.TotaleAcconto, Me.LabelBollo, Me.Bollo, Me.ImportoSottraiAggiungi, Me.LabelSottraiAggiungi, Me.BancaRiga1, Me.BancaRiga2, Me.LabelTotaleImportiImponibili, Me.TotaleImportiImponibili, Me.LabelSpeseIncasso, Me.SpeseIncasso, Me.Spese, Me.LabelSpese, Me.SerialeBollo, Me.LabelTotaleImponibile2, Me.TotaleImponibile2, Me.SubReportIva, Me.Scadenza7, Me.Label1, Me.Line5, Me.Line8, Me.Label4, Me.Label3, Me.Label2, Me.TextTotali, Me.LabelScadenze, Me.Totale1, Me.Line1, Me.Line12, Me.Pagamento, Me.Line2, Me.Line3, Me.Line4, Me.Line6, Me.TextLabelTotali, Me.Scadenza1, Me.Scadenza5, Me.Scadenza2, Me.Scadenza6, Me.Scadenza3, Me.Scadenza4, Me.Scadenza8, Me.ImportoScadenza1, Me.ImportoScadenza2, Me.ImportoScadenza3, Me.ImportoScadenza4, Me.ImportoScadenza5, Me.ImportoScadenza6, Me.ImportoScadenza7, Me.ImportoScadenza8, Me.Line7, Me.SubReportScadenze, Me.Line9, Me.TextLabelTotaliQuantita, Me.TextQuantita, Me.Label5, Me.LabelTotale1, Me.RigheBanca, Me.LabelTotaleEnasarco, Me.TotaleEnasarco})
        Me.ReportHeader1.Height = 2.168571!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape2, Me.LabelFirma})
        Me.ReportFooter1.Height = 0.5!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line10, Me.Label6, Me.Agente})
        Me.GroupHeader1.Height = 0.2086614!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.Visible = False
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.2916667!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.1770835!
        Me.PageHeader1.Name = "PageHeader1"
        Me.PageHeader1.Visible = False
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.25!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'SRTotali
        '
        Me.MasterReport = False
        '
        '
        '
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\Bin" & _
            "\Debug\Azienda1.ftt;Jet OLEDB:Database Password=<database-password>"
        OleDBDataSource1.SQL = "Select * FROM TabellaDocumenti"
        Me.DataSource = OleDBDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3937007!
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
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelScadenze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagamento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleRitenuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleRitenuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleAcconto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleAcconto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelFirma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelBollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BancaRiga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoSottraiAggiungi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelSottraiAggiungi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BancaRiga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLabelTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scadenza1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scadenza5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scadenza2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scadenza6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scadenza3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scadenza7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scadenza4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scadenza8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoScadenza8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleImportiImponibili, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleImportiImponibili, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelSpeseIncasso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpeseIncasso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Spese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelSpese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLabelTotaliQuantita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextQuantita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigheBanca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialeBollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleImponibile2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleImponibile2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Agente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleEnasarco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleEnasarco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents SubReportIva As DataDynamics.ActiveReports.SubReport
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents Line8 As DataDynamics.ActiveReports.Line
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents SubReportScadenze As DataDynamics.ActiveReports.SubReport
    Private WithEvents LabelScadenze As DataDynamics.ActiveReports.Label
    Private WithEvents Pagamento As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotale2 As DataDynamics.ActiveReports.Label
    Private WithEvents Totale2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Totale1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotaleRitenuta As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleRitenuta As DataDynamics.ActiveReports.TextBox
    Private WithEvents TotaleIva As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotaleIva As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleImponibile As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotaleImponibile As DataDynamics.ActiveReports.Label
    Private WithEvents LabelTotaleAcconto As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleAcconto As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Line12 As DataDynamics.ActiveReports.Line
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Private WithEvents LabelFirma As DataDynamics.ActiveReports.Label
    Private WithEvents LabelBollo As DataDynamics.ActiveReports.Label
    Private WithEvents Bollo As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents BancaRiga1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoSottraiAggiungi As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelSottraiAggiungi As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents BancaRiga2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextTotali As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextLabelTotali As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scadenza1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scadenza5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scadenza2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scadenza6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scadenza3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scadenza7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scadenza4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scadenza8 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza8 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line7 As DataDynamics.ActiveReports.Line
    Private WithEvents LabelTotaleImportiImponibili As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleImportiImponibili As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelSpeseIncasso As DataDynamics.ActiveReports.Label
    Private WithEvents SpeseIncasso As DataDynamics.ActiveReports.TextBox
    Private WithEvents Spese As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelSpese As DataDynamics.ActiveReports.Label
    Private WithEvents Line9 As DataDynamics.ActiveReports.Line
    Private WithEvents TextLabelTotaliQuantita As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextQuantita As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelTotale1 As DataDynamics.ActiveReports.Label
    Private WithEvents RigheBanca As DataDynamics.ActiveReports.TextBox
    Private WithEvents SerialeBollo As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotaleImponibile2 As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleImponibile2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private WithEvents Line10 As DataDynamics.ActiveReports.Line
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Agente As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotaleEnasarco As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleEnasarco As DataDynamics.ActiveReports.TextBox
End Class
