Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StampaAccettazione
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaAccettazione))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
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
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.DescrizioneArticolo1 = New DataDynamics.ActiveReports.TextBox
        Me.MarcaArticolo1 = New DataDynamics.ActiveReports.TextBox
        Me.ModelloArticolo1 = New DataDynamics.ActiveReports.TextBox
        Me.SerialeArticolo1 = New DataDynamics.ActiveReports.TextBox
        Me.AccessoriArticolo1 = New DataDynamics.ActiveReports.TextBox
        Me.NoteArticolo1 = New DataDynamics.ActiveReports.TextBox
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.DescrizioneArticolo2 = New DataDynamics.ActiveReports.TextBox
        Me.MarcaArticolo2 = New DataDynamics.ActiveReports.TextBox
        Me.ModelloArticolo2 = New DataDynamics.ActiveReports.TextBox
        Me.SerialeArticolo2 = New DataDynamics.ActiveReports.TextBox
        Me.AccessoriArticolo2 = New DataDynamics.ActiveReports.TextBox
        Me.NoteArticolo2 = New DataDynamics.ActiveReports.TextBox
        Me.Logo1Full = New DataDynamics.ActiveReports.Picture
        Me.Logo2Full = New DataDynamics.ActiveReports.Picture
        Me.Logo2 = New DataDynamics.ActiveReports.Picture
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
        Me.Logo1 = New DataDynamics.ActiveReports.Picture
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Difetto1 = New DataDynamics.ActiveReports.TextBox
        Me.Shape6 = New DataDynamics.ActiveReports.Shape
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Shape5 = New DataDynamics.ActiveReports.Shape
        Me.LinkStatoRiparazione = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.QRCodeStatoRiparazione = New DataDynamics.ActiveReports.Barcode
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Clausole1 = New DataDynamics.ActiveReports.TextBox
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.Clausole2 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Difetto2 = New DataDynamics.ActiveReports.TextBox
        Me.CrossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox
        Me.CrossSectionBox2 = New DataDynamics.ActiveReports.CrossSectionBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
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
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescrizioneArticolo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarcaArticolo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelloArticolo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialeArticolo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccessoriArticolo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteArticolo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescrizioneArticolo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarcaArticolo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelloArticolo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialeArticolo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccessoriArticolo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteArticolo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo1Full, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo2Full, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Difetto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinkStatoRiparazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Clausole1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Clausole2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Difetto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label1, Me.Shape3, Me.Line1, Me.TipoDocumento1, Me.Cliente1_1, Me.Cliente1_3, Me.Cliente1_2, Me.Cliente1_4, Me.Cliente1_5, Me.NumeroDocumento1, Me.Label2, Me.DataDocumento1, Me.Label4, Me.Shape4, Me.Line2, Me.TipoDocumento2, Me.Cliente2_1, Me.Cliente2_3, Me.Cliente2_2, Me.Cliente2_4, Me.Cliente2_5, Me.NumeroDocumento2, Me.Label7, Me.DataDocumento2, Me.Label3, Me.Label5, Me.DescrizioneArticolo1, Me.MarcaArticolo1, Me.ModelloArticolo1, Me.SerialeArticolo1, Me.AccessoriArticolo1, Me.NoteArticolo1, Me.Shape2, Me.Label6, Me.DescrizioneArticolo2, Me.MarcaArticolo2, Me.ModelloArticolo2, Me.SerialeArticolo2, Me.AccessoriArticolo2, Me.NoteArticolo2, Me.Logo1Full, Me.Logo2Full, Me.Logo2, Me.Intestazione1_1, Me.Intestazione1_2, Me.Intestazione1_3, Me.Intestazione1_4, Me.Intestazione1_5, Me.Intestazione1_6, Me.Intestazione2_1, Me.Intestazione2_2, Me.Intestazione2_3, Me.Intestazione2_4, Me.Intestazione2_5, Me.Intestazione2_6, Me.Intestazione1_7, Me.Intestazione2_7, Me.Logo1})
        Me.PageHeader1.Height = 3.682843!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Shape1
        '
        Me.Shape1.Height = 1.455512!
        Me.Shape1.Left = 0.07204725!
        Me.Shape1.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 2.212205!
        Me.Shape1.Width = 5.062992!
        '
        'Label1
        '
        Me.Label1.Height = 0.1456693!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.07204706!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: Gainsboro; color: Black; font-size: 8.25pt; font-weight: bold"
        Me.Label1.Text = "DATI CLIENTE"
        Me.Label1.Top = 1.18937!
        Me.Label1.Width = 5.065748!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.8070868!
        Me.Shape3.Left = 0.07204706!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = 9.999999!
        Me.Shape3.Top = 1.334646!
        Me.Shape3.Width = 5.062992!
        '
        'Line1
        '
        Me.Line1.Height = 0.807202!
        Me.Line1.Left = 3.425197!
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.334531!
        Me.Line1.Width = 0!
        Me.Line1.X1 = 3.425197!
        Me.Line1.X2 = 3.425197!
        Me.Line1.Y1 = 2.141733!
        Me.Line1.Y2 = 1.334531!
        '
        'TipoDocumento1
        '
        Me.TipoDocumento1.Height = 0.1665354!
        Me.TipoDocumento1.HyperLink = Nothing
        Me.TipoDocumento1.Left = 3.461811!
        Me.TipoDocumento1.Name = "TipoDocumento1"
        Me.TipoDocumento1.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TipoDocumento1.Text = "TipoDocumento"
        Me.TipoDocumento1.Top = 1.366535!
        Me.TipoDocumento1.Width = 1.642126!
        '
        'Cliente1_1
        '
        Me.Cliente1_1.Height = 0.1574803!
        Me.Cliente1_1.Left = 0.1027556!
        Me.Cliente1_1.MultiLine = False
        Me.Cliente1_1.Name = "Cliente1_1"
        Me.Cliente1_1.Style = "font-size: 8.25pt; font-weight: bold"
        Me.Cliente1_1.Text = Nothing
        Me.Cliente1_1.Top = 1.366535!
        Me.Cliente1_1.Width = 3.271654!
        '
        'Cliente1_3
        '
        Me.Cliente1_3.Height = 0.1574803!
        Me.Cliente1_3.Left = 0.1027557!
        Me.Cliente1_3.Name = "Cliente1_3"
        Me.Cliente1_3.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Cliente1_3.Text = Nothing
        Me.Cliente1_3.Top = 1.659449!
        Me.Cliente1_3.Width = 3.271654!
        '
        'Cliente1_2
        '
        Me.Cliente1_2.Height = 0.1574803!
        Me.Cliente1_2.Left = 0.1027557!
        Me.Cliente1_2.Name = "Cliente1_2"
        Me.Cliente1_2.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Cliente1_2.Text = Nothing
        Me.Cliente1_2.Top = 1.512992!
        Me.Cliente1_2.Width = 3.271654!
        '
        'Cliente1_4
        '
        Me.Cliente1_4.Height = 0.1574803!
        Me.Cliente1_4.Left = 0.1027557!
        Me.Cliente1_4.Name = "Cliente1_4"
        Me.Cliente1_4.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Cliente1_4.Text = Nothing
        Me.Cliente1_4.Top = 1.805905!
        Me.Cliente1_4.Width = 3.271654!
        '
        'Cliente1_5
        '
        Me.Cliente1_5.Height = 0.1574803!
        Me.Cliente1_5.Left = 0.1027557!
        Me.Cliente1_5.Name = "Cliente1_5"
        Me.Cliente1_5.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Cliente1_5.Text = Nothing
        Me.Cliente1_5.Top = 1.952363!
        Me.Cliente1_5.Width = 3.271654!
        '
        'NumeroDocumento1
        '
        Me.NumeroDocumento1.Height = 0.1665354!
        Me.NumeroDocumento1.HyperLink = Nothing
        Me.NumeroDocumento1.Left = 3.461811!
        Me.NumeroDocumento1.Name = "NumeroDocumento1"
        Me.NumeroDocumento1.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.NumeroDocumento1.Text = "NumeroDocumento"
        Me.NumeroDocumento1.Top = 1.533071!
        Me.NumeroDocumento1.Width = 1.645276!
        '
        'Label2
        '
        Me.Label2.Height = 0.1665354!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.461811!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 8.25pt; text-align: right"
        Me.Label2.Text = "Data documento"
        Me.Label2.Top = 1.762205!
        Me.Label2.Width = 1.642126!
        '
        'DataDocumento1
        '
        Me.DataDocumento1.Height = 0.1665354!
        Me.DataDocumento1.HyperLink = Nothing
        Me.DataDocumento1.Left = 3.461811!
        Me.DataDocumento1.Name = "DataDocumento1"
        Me.DataDocumento1.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.DataDocumento1.Text = "DataDocumento"
        Me.DataDocumento1.Top = 1.929528!
        Me.DataDocumento1.Width = 1.642126!
        '
        'Label4
        '
        Me.Label4.Height = 0.1456693!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.790945!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "background-color: Gainsboro; color: Black; font-size: 8.25pt; font-weight: bold"
        Me.Label4.Text = "DATI CLIENTE"
        Me.Label4.Top = 1.188583!
        Me.Label4.Width = 5.065748!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.8070868!
        Me.Shape4.Left = 5.790945!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = 9.999999!
        Me.Shape4.Top = 1.333858!
        Me.Shape4.Width = 5.062992!
        '
        'Line2
        '
        Me.Line2.Height = 0.8079889!
        Me.Line2.Left = 9.146063!
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.333744!
        Me.Line2.Width = 0!
        Me.Line2.X1 = 9.146063!
        Me.Line2.X2 = 9.146063!
        Me.Line2.Y1 = 2.141733!
        Me.Line2.Y2 = 1.333744!
        '
        'TipoDocumento2
        '
        Me.TipoDocumento2.Height = 0.1665354!
        Me.TipoDocumento2.HyperLink = Nothing
        Me.TipoDocumento2.Left = 9.180708!
        Me.TipoDocumento2.Name = "TipoDocumento2"
        Me.TipoDocumento2.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TipoDocumento2.Text = "TipoDocumento"
        Me.TipoDocumento2.Top = 1.365748!
        Me.TipoDocumento2.Width = 1.642126!
        '
        'Cliente2_1
        '
        Me.Cliente2_1.Height = 0.1574803!
        Me.Cliente2_1.Left = 5.821654!
        Me.Cliente2_1.MultiLine = False
        Me.Cliente2_1.Name = "Cliente2_1"
        Me.Cliente2_1.Style = "font-size: 8.25pt; font-weight: bold"
        Me.Cliente2_1.Text = Nothing
        Me.Cliente2_1.Top = 1.365748!
        Me.Cliente2_1.Width = 3.282284!
        '
        'Cliente2_3
        '
        Me.Cliente2_3.Height = 0.1574803!
        Me.Cliente2_3.Left = 5.821654!
        Me.Cliente2_3.Name = "Cliente2_3"
        Me.Cliente2_3.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Cliente2_3.Text = Nothing
        Me.Cliente2_3.Top = 1.658662!
        Me.Cliente2_3.Width = 3.282284!
        '
        'Cliente2_2
        '
        Me.Cliente2_2.Height = 0.1574803!
        Me.Cliente2_2.Left = 5.821654!
        Me.Cliente2_2.Name = "Cliente2_2"
        Me.Cliente2_2.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Cliente2_2.Text = Nothing
        Me.Cliente2_2.Top = 1.512205!
        Me.Cliente2_2.Width = 3.282284!
        '
        'Cliente2_4
        '
        Me.Cliente2_4.Height = 0.1574803!
        Me.Cliente2_4.Left = 5.821654!
        Me.Cliente2_4.Name = "Cliente2_4"
        Me.Cliente2_4.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Cliente2_4.Text = Nothing
        Me.Cliente2_4.Top = 1.805118!
        Me.Cliente2_4.Width = 3.282284!
        '
        'Cliente2_5
        '
        Me.Cliente2_5.Height = 0.1574803!
        Me.Cliente2_5.Left = 5.821654!
        Me.Cliente2_5.Name = "Cliente2_5"
        Me.Cliente2_5.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Cliente2_5.Text = Nothing
        Me.Cliente2_5.Top = 1.951575!
        Me.Cliente2_5.Width = 3.282284!
        '
        'NumeroDocumento2
        '
        Me.NumeroDocumento2.Height = 0.1665354!
        Me.NumeroDocumento2.HyperLink = Nothing
        Me.NumeroDocumento2.Left = 9.180708!
        Me.NumeroDocumento2.Name = "NumeroDocumento2"
        Me.NumeroDocumento2.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.NumeroDocumento2.Text = "NumeroDocumento"
        Me.NumeroDocumento2.Top = 1.532283!
        Me.NumeroDocumento2.Width = 1.645275!
        '
        'Label7
        '
        Me.Label7.Height = 0.1665354!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 9.180708!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 8.25pt; text-align: right"
        Me.Label7.Text = "Data documento"
        Me.Label7.Top = 1.761417!
        Me.Label7.Width = 1.642125!
        '
        'DataDocumento2
        '
        Me.DataDocumento2.Height = 0.1665354!
        Me.DataDocumento2.HyperLink = Nothing
        Me.DataDocumento2.Left = 9.180708!
        Me.DataDocumento2.Name = "DataDocumento2"
        Me.DataDocumento2.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.DataDocumento2.Text = "DataDocumento"
        Me.DataDocumento2.Top = 1.92874!
        Me.DataDocumento2.Width = 1.642125!
        '
        'Label3
        '
        Me.Label3.Height = 0.1458333!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 9.857087!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: DimGray; font-size: 8.25pt; font-style: normal; font-weight: bold; text-al" & _
            "ign: right; ddo-char-set: 0"
        Me.Label3.Text = "COPIA CLIENTE "
        Me.Label3.Top = 1.187795!
        Me.Label3.Width = 1.003938!
        '
        'Label5
        '
        Me.Label5.Height = 0.1456693!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.07598425!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "background-color: Gainsboro; color: Black; font-size: 8.25pt; font-weight: bold"
        Me.Label5.Text = "APPARECCHIATURA IN RIPARAZIONE"
        Me.Label5.Top = 2.205512!
        Me.Label5.Width = 5.065748!
        '
        'DescrizioneArticolo1
        '
        Me.DescrizioneArticolo1.Height = 0.1574803!
        Me.DescrizioneArticolo1.Left = 0.1027559!
        Me.DescrizioneArticolo1.MultiLine = False
        Me.DescrizioneArticolo1.Name = "DescrizioneArticolo1"
        Me.DescrizioneArticolo1.Style = "font-size: 8.25pt; font-weight: bold"
        Me.DescrizioneArticolo1.Text = Nothing
        Me.DescrizioneArticolo1.Top = 2.394488!
        Me.DescrizioneArticolo1.Width = 5.001181!
        '
        'MarcaArticolo1
        '
        Me.MarcaArticolo1.Height = 0.1574803!
        Me.MarcaArticolo1.Left = 0.1027559!
        Me.MarcaArticolo1.MultiLine = False
        Me.MarcaArticolo1.Name = "MarcaArticolo1"
        Me.MarcaArticolo1.Style = "font-size: 8.25pt; font-weight: normal"
        Me.MarcaArticolo1.Text = Nothing
        Me.MarcaArticolo1.Top = 2.551969!
        Me.MarcaArticolo1.Width = 5.001182!
        '
        'ModelloArticolo1
        '
        Me.ModelloArticolo1.Height = 0.1574803!
        Me.ModelloArticolo1.Left = 0.1027559!
        Me.ModelloArticolo1.MultiLine = False
        Me.ModelloArticolo1.Name = "ModelloArticolo1"
        Me.ModelloArticolo1.Style = "font-size: 8.25pt; font-weight: normal"
        Me.ModelloArticolo1.Text = Nothing
        Me.ModelloArticolo1.Top = 2.709449!
        Me.ModelloArticolo1.Width = 5.001182!
        '
        'SerialeArticolo1
        '
        Me.SerialeArticolo1.Height = 0.1574803!
        Me.SerialeArticolo1.Left = 0.1027559!
        Me.SerialeArticolo1.MultiLine = False
        Me.SerialeArticolo1.Name = "SerialeArticolo1"
        Me.SerialeArticolo1.Style = "font-size: 8.25pt; font-weight: normal"
        Me.SerialeArticolo1.Text = Nothing
        Me.SerialeArticolo1.Top = 2.866929!
        Me.SerialeArticolo1.Width = 5.001182!
        '
        'AccessoriArticolo1
        '
        Me.AccessoriArticolo1.Height = 0.1574803!
        Me.AccessoriArticolo1.Left = 0.1027559!
        Me.AccessoriArticolo1.MultiLine = False
        Me.AccessoriArticolo1.Name = "AccessoriArticolo1"
        Me.AccessoriArticolo1.Style = "font-size: 8.25pt; font-weight: normal"
        Me.AccessoriArticolo1.Text = Nothing
        Me.AccessoriArticolo1.Top = 3.02441!
        Me.AccessoriArticolo1.Width = 5.001182!
        '
        'NoteArticolo1
        '
        Me.NoteArticolo1.Height = 0.4492126!
        Me.NoteArticolo1.Left = 0.1027559!
        Me.NoteArticolo1.Name = "NoteArticolo1"
        Me.NoteArticolo1.Style = "font-size: 8.25pt; font-weight: normal"
        Me.NoteArticolo1.Text = Nothing
        Me.NoteArticolo1.Top = 3.18189!
        Me.NoteArticolo1.Width = 5.001182!
        '
        'Shape2
        '
        Me.Shape2.Height = 1.448819!
        Me.Shape2.Left = 5.790945!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 9.999999!
        Me.Shape2.Top = 2.218898!
        Me.Shape2.Width = 5.062992!
        '
        'Label6
        '
        Me.Label6.Height = 0.1456693!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 5.794882!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "background-color: Gainsboro; color: Black; font-size: 8.25pt; font-weight: bold"
        Me.Label6.Text = "APPARECCHIATURA IN RIPARAZIONE"
        Me.Label6.Top = 2.212205!
        Me.Label6.Width = 5.065748!
        '
        'DescrizioneArticolo2
        '
        Me.DescrizioneArticolo2.Height = 0.1574803!
        Me.DescrizioneArticolo2.Left = 5.821654!
        Me.DescrizioneArticolo2.MultiLine = False
        Me.DescrizioneArticolo2.Name = "DescrizioneArticolo2"
        Me.DescrizioneArticolo2.Style = "font-size: 8.25pt; font-weight: bold"
        Me.DescrizioneArticolo2.Text = Nothing
        Me.DescrizioneArticolo2.Top = 2.401181!
        Me.DescrizioneArticolo2.Width = 5.001182!
        '
        'MarcaArticolo2
        '
        Me.MarcaArticolo2.Height = 0.1574803!
        Me.MarcaArticolo2.Left = 5.821654!
        Me.MarcaArticolo2.MultiLine = False
        Me.MarcaArticolo2.Name = "MarcaArticolo2"
        Me.MarcaArticolo2.Style = "font-size: 8.25pt; font-weight: normal"
        Me.MarcaArticolo2.Text = Nothing
        Me.MarcaArticolo2.Top = 2.558662!
        Me.MarcaArticolo2.Width = 5.001182!
        '
        'ModelloArticolo2
        '
        Me.ModelloArticolo2.Height = 0.1574803!
        Me.ModelloArticolo2.Left = 5.821654!
        Me.ModelloArticolo2.MultiLine = False
        Me.ModelloArticolo2.Name = "ModelloArticolo2"
        Me.ModelloArticolo2.Style = "font-size: 8.25pt; font-weight: normal"
        Me.ModelloArticolo2.Text = Nothing
        Me.ModelloArticolo2.Top = 2.716142!
        Me.ModelloArticolo2.Width = 5.001182!
        '
        'SerialeArticolo2
        '
        Me.SerialeArticolo2.Height = 0.1574803!
        Me.SerialeArticolo2.Left = 5.821654!
        Me.SerialeArticolo2.MultiLine = False
        Me.SerialeArticolo2.Name = "SerialeArticolo2"
        Me.SerialeArticolo2.Style = "font-size: 8.25pt; font-weight: normal"
        Me.SerialeArticolo2.Text = Nothing
        Me.SerialeArticolo2.Top = 2.873622!
        Me.SerialeArticolo2.Width = 5.001182!
        '
        'AccessoriArticolo2
        '
        Me.AccessoriArticolo2.Height = 0.1574803!
        Me.AccessoriArticolo2.Left = 5.821654!
        Me.AccessoriArticolo2.MultiLine = False
        Me.AccessoriArticolo2.Name = "AccessoriArticolo2"
        Me.AccessoriArticolo2.Style = "font-size: 8.25pt; font-weight: normal"
        Me.AccessoriArticolo2.Text = Nothing
        Me.AccessoriArticolo2.Top = 3.031103!
        Me.AccessoriArticolo2.Width = 5.001182!
        '
        'NoteArticolo2
        '
        Me.NoteArticolo2.Height = 0.4492126!
        Me.NoteArticolo2.Left = 5.821654!
        Me.NoteArticolo2.Name = "NoteArticolo2"
        Me.NoteArticolo2.Style = "font-size: 8.25pt; font-weight: normal"
        Me.NoteArticolo2.Text = Nothing
        Me.NoteArticolo2.Top = 3.188582!
        Me.NoteArticolo2.Width = 5.001182!
        '
        'Logo1Full
        '
        Me.Logo1Full.Height = 1.01378!
        Me.Logo1Full.HyperLink = Nothing
        Me.Logo1Full.ImageData = CType(resources.GetObject("Logo1Full.ImageData"), System.IO.Stream)
        Me.Logo1Full.Left = 0.09212599!
        Me.Logo1Full.Name = "Logo1Full"
        Me.Logo1Full.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo1Full.Top = 0.06181103!
        Me.Logo1Full.Visible = False
        Me.Logo1Full.Width = 5.066928!
        '
        'Logo2Full
        '
        Me.Logo2Full.Height = 1.01378!
        Me.Logo2Full.HyperLink = Nothing
        Me.Logo2Full.ImageData = CType(resources.GetObject("Logo2Full.ImageData"), System.IO.Stream)
        Me.Logo2Full.Left = 5.812599!
        Me.Logo2Full.Name = "Logo2Full"
        Me.Logo2Full.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo2Full.Top = 0.08228347!
        Me.Logo2Full.Visible = False
        Me.Logo2Full.Width = 5.066928!
        '
        'Logo2
        '
        Me.Logo2.Height = 0.944882!
        Me.Logo2.HyperLink = Nothing
        Me.Logo2.ImageData = CType(resources.GetObject("Logo2.ImageData"), System.IO.Stream)
        Me.Logo2.Left = 5.847638!
        Me.Logo2.Name = "Logo2"
        Me.Logo2.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo2.Top = 0.1236221!
        Me.Logo2.Width = 1.259842!
        '
        'Intestazione1_1
        '
        Me.Intestazione1_1.Height = 0.1980315!
        Me.Intestazione1_1.Left = 1.444489!
        Me.Intestazione1_1.Name = "Intestazione1_1"
        Me.Intestazione1_1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Intestazione1_1.Text = "Ragione Sociale"
        Me.Intestazione1_1.Top = 0.06181103!
        Me.Intestazione1_1.Width = 3.740158!
        '
        'Intestazione1_2
        '
        Me.Intestazione1_2.Height = 0.1574803!
        Me.Intestazione1_2.Left = 1.444489!
        Me.Intestazione1_2.Name = "Intestazione1_2"
        Me.Intestazione1_2.Style = "font-size: 8.25pt"
        Me.Intestazione1_2.Text = Nothing
        Me.Intestazione1_2.Top = 0.2468503!
        Me.Intestazione1_2.Width = 3.736614!
        '
        'Intestazione1_3
        '
        Me.Intestazione1_3.Height = 0.1574803!
        Me.Intestazione1_3.Left = 1.444095!
        Me.Intestazione1_3.Name = "Intestazione1_3"
        Me.Intestazione1_3.Style = "font-size: 8.25pt"
        Me.Intestazione1_3.Text = Nothing
        Me.Intestazione1_3.Top = 0.3933071!
        Me.Intestazione1_3.Width = 3.737009!
        '
        'Intestazione1_4
        '
        Me.Intestazione1_4.Height = 0.1574803!
        Me.Intestazione1_4.Left = 1.438583!
        Me.Intestazione1_4.Name = "Intestazione1_4"
        Me.Intestazione1_4.Style = "font-size: 8.25pt"
        Me.Intestazione1_4.Text = Nothing
        Me.Intestazione1_4.Top = 0.5397637!
        Me.Intestazione1_4.Width = 3.740158!
        '
        'Intestazione1_5
        '
        Me.Intestazione1_5.Height = 0.1574803!
        Me.Intestazione1_5.Left = 1.438583!
        Me.Intestazione1_5.Name = "Intestazione1_5"
        Me.Intestazione1_5.Style = "font-size: 8.25pt"
        Me.Intestazione1_5.Text = Nothing
        Me.Intestazione1_5.Top = 0.6862204!
        Me.Intestazione1_5.Width = 3.740158!
        '
        'Intestazione1_6
        '
        Me.Intestazione1_6.Height = 0.1574803!
        Me.Intestazione1_6.Left = 1.438583!
        Me.Intestazione1_6.Name = "Intestazione1_6"
        Me.Intestazione1_6.Style = "font-size: 8.25pt"
        Me.Intestazione1_6.Text = Nothing
        Me.Intestazione1_6.Top = 0.8326771!
        Me.Intestazione1_6.Width = 3.740158!
        '
        'Intestazione2_1
        '
        Me.Intestazione2_1.Height = 0.1980315!
        Me.Intestazione2_1.Left = 7.159841!
        Me.Intestazione2_1.Name = "Intestazione2_1"
        Me.Intestazione2_1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Intestazione2_1.Text = "Ragione Sociale"
        Me.Intestazione2_1.Top = 0.06141731!
        Me.Intestazione2_1.Width = 3.740158!
        '
        'Intestazione2_2
        '
        Me.Intestazione2_2.Height = 0.1574803!
        Me.Intestazione2_2.Left = 7.159841!
        Me.Intestazione2_2.Name = "Intestazione2_2"
        Me.Intestazione2_2.Style = "font-size: 8.25pt"
        Me.Intestazione2_2.Text = Nothing
        Me.Intestazione2_2.Top = 0.2464566!
        Me.Intestazione2_2.Width = 3.740158!
        '
        'Intestazione2_3
        '
        Me.Intestazione2_3.Height = 0.1574803!
        Me.Intestazione2_3.Left = 7.159841!
        Me.Intestazione2_3.Name = "Intestazione2_3"
        Me.Intestazione2_3.Style = "font-size: 8.25pt"
        Me.Intestazione2_3.Text = Nothing
        Me.Intestazione2_3.Top = 0.3929132!
        Me.Intestazione2_3.Width = 3.740158!
        '
        'Intestazione2_4
        '
        Me.Intestazione2_4.Height = 0.1574803!
        Me.Intestazione2_4.Left = 7.153939!
        Me.Intestazione2_4.Name = "Intestazione2_4"
        Me.Intestazione2_4.Style = "font-size: 8.25pt"
        Me.Intestazione2_4.Text = Nothing
        Me.Intestazione2_4.Top = 0.5393701!
        Me.Intestazione2_4.Width = 3.740158!
        '
        'Intestazione2_5
        '
        Me.Intestazione2_5.Height = 0.1574803!
        Me.Intestazione2_5.Left = 7.153939!
        Me.Intestazione2_5.Name = "Intestazione2_5"
        Me.Intestazione2_5.Style = "font-size: 8.25pt"
        Me.Intestazione2_5.Text = Nothing
        Me.Intestazione2_5.Top = 0.6858267!
        Me.Intestazione2_5.Width = 3.740158!
        '
        'Intestazione2_6
        '
        Me.Intestazione2_6.Height = 0.1574803!
        Me.Intestazione2_6.Left = 7.153939!
        Me.Intestazione2_6.Name = "Intestazione2_6"
        Me.Intestazione2_6.Style = "font-size: 8.25pt"
        Me.Intestazione2_6.Text = Nothing
        Me.Intestazione2_6.Top = 0.8322834!
        Me.Intestazione2_6.Width = 3.740158!
        '
        'Intestazione1_7
        '
        Me.Intestazione1_7.Height = 0.1574803!
        Me.Intestazione1_7.Left = 1.438583!
        Me.Intestazione1_7.Name = "Intestazione1_7"
        Me.Intestazione1_7.Style = "font-size: 8.25pt"
        Me.Intestazione1_7.Text = Nothing
        Me.Intestazione1_7.Top = 0.9799209!
        Me.Intestazione1_7.Width = 3.740158!
        '
        'Intestazione2_7
        '
        Me.Intestazione2_7.Height = 0.1574803!
        Me.Intestazione2_7.Left = 7.159453!
        Me.Intestazione2_7.Name = "Intestazione2_7"
        Me.Intestazione2_7.Style = "font-size: 8.25pt"
        Me.Intestazione2_7.Text = Nothing
        Me.Intestazione2_7.Top = 0.9795278!
        Me.Intestazione2_7.Width = 3.740158!
        '
        'Logo1
        '
        Me.Logo1.Height = 0.944882!
        Me.Logo1.HyperLink = Nothing
        Me.Logo1.ImageData = CType(resources.GetObject("Logo1.ImageData"), System.IO.Stream)
        Me.Logo1.Left = 0.1220473!
        Me.Logo1.Name = "Logo1"
        Me.Logo1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo1.Top = 0.1236221!
        Me.Logo1.Width = 1.259842!
        '
        'Label8
        '
        Me.Label8.Height = 0.1456693!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.06850394!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "background-color: Gainsboro; color: Black; font-size: 8.25pt; font-weight: bold"
        Me.Label8.Text = "DESCRIZIONE DEL PROBLEMA"
        Me.Label8.Top = 0!
        Me.Label8.Width = 5.065748!
        '
        'Label9
        '
        Me.Label9.Height = 0.1456693!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.795276!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "background-color: Gainsboro; color: Black; font-size: 8.25pt; font-weight: bold"
        Me.Label9.Text = "DESCRIZIONE DEL PROBLEMA"
        Me.Label9.Top = 0!
        Me.Label9.Width = 5.065748!
        '
        'Difetto1
        '
        Me.Difetto1.CanShrink = True
        Me.Difetto1.Height = 0.16063!
        Me.Difetto1.Left = 0.1027559!
        Me.Difetto1.Name = "Difetto1"
        Me.Difetto1.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Difetto1.Text = Nothing
        Me.Difetto1.Top = 0.1629921!
        Me.Difetto1.Width = 5.001181!
        '
        'Shape6
        '
        Me.Shape6.Height = 0.8909449!
        Me.Shape6.Left = 0.07125985!
        Me.Shape6.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = 9.999999!
        Me.Shape6.Top = 0.05826712!
        Me.Shape6.Width = 5.062993!
        '
        'Label11
        '
        Me.Label11.Height = 0.1456693!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.07125985!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "background-color: Gainsboro; color: Black; font-size: 8.25pt; font-weight: bold"
        Me.Label11.Text = "FIRMA PER ACCETTAZIONE"
        Me.Label11.Top = 0.06535435!
        Me.Label11.Width = 5.062993!
        '
        'Line4
        '
        Me.Line4.Height = 0.00003254414!
        Me.Line4.Left = 0.1562992!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line4.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.8401251!
        Me.Line4.Width = 4.906133!
        Me.Line4.X1 = 0.1562992!
        Me.Line4.X2 = 5.062432!
        Me.Line4.Y1 = 0.8401576!
        Me.Line4.Y2 = 0.8401251!
        '
        'Shape5
        '
        Me.Shape5.Height = 0.8909449!
        Me.Shape5.Left = 5.790945!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = 9.999999!
        Me.Shape5.Top = 0.05511811!
        Me.Shape5.Width = 5.069685!
        '
        'LinkStatoRiparazione
        '
        Me.LinkStatoRiparazione.Height = 0.1881892!
        Me.LinkStatoRiparazione.HyperLink = Nothing
        Me.LinkStatoRiparazione.Left = 5.807087!
        Me.LinkStatoRiparazione.Name = "LinkStatoRiparazione"
        Me.LinkStatoRiparazione.Style = "background-color: #E0E0E0; color: Blue; font-size: 9.75pt; text-decoration: under" & _
            "line"
        Me.LinkStatoRiparazione.Text = "https://www.gestionale.example/"
        Me.LinkStatoRiparazione.Top = 0.7578747!
        Me.LinkStatoRiparazione.Width = 5.053544!
        '
        'Label10
        '
        Me.Label10.Height = 0.2397637!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.855513!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "color: DarkGray; font-size: 14.25pt; font-weight: bold"
        Me.Label10.Text = "Controlla lo stato della tua riparazione ..."
        Me.Label10.Top = 0.0870085!
        Me.Label10.Width = 4.042521!
        '
        'QRCodeStatoRiparazione
        '
        Me.QRCodeStatoRiparazione.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.QRCodeStatoRiparazione.Height = 0.890945!
        Me.QRCodeStatoRiparazione.Left = 9.969687!
        Me.QRCodeStatoRiparazione.Name = "QRCodeStatoRiparazione"
        Me.QRCodeStatoRiparazione.QRCode.Encoding = CType(resources.GetObject("resource.Encoding"), System.Text.Encoding)
        Me.QRCodeStatoRiparazione.Style = DataDynamics.ActiveReports.BarCodeStyle.QRCode
        Me.QRCodeStatoRiparazione.Top = 0.05511811!
        Me.QRCodeStatoRiparazione.Width = 0.8909449!
        '
        'Label12
        '
        Me.Label12.Height = 0.281102!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.855513!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 8.25pt"
        Me.Label12.Text = "Controlla lo stato di riparazione del tuo apparecchio autonomamente " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ed ovunque ti tr" & _
            "ovi ... visita il link che trovi di seguito o utilizza il QrCode"
        Me.Label12.Top = 0.3988196!
        Me.Label12.Width = 4.04252!
        '
        'Clausole1
        '
        Me.Clausole1.Height = 0.05748032!
        Me.Clausole1.Left = 0.08425198!
        Me.Clausole1.Name = "Clausole1"
        Me.Clausole1.Style = "font-size: 6.75pt; font-weight: normal"
        Me.Clausole1.Text = Nothing
        Me.Clausole1.Top = 0.06299213!
        Me.Clausole1.Width = 5.06378!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Height = 0.0833334!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'Clausole2
        '
        Me.Clausole2.Height = 0.05748032!
        Me.Clausole2.Left = 5.805512!
        Me.Clausole2.Name = "Clausole2"
        Me.Clausole2.Style = "font-size: 6.75pt; font-weight: normal"
        Me.Clausole2.Text = Nothing
        Me.Clausole2.Top = 0.06299213!
        Me.Clausole2.Width = 5.071654!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape5, Me.Label10, Me.LinkStatoRiparazione, Me.Label12, Me.Label11, Me.Shape6, Me.Line4, Me.QRCodeStatoRiparazione})
        Me.PageFooter1.Height = 0.9583335!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0.1041666!
        Me.ReportHeader1.Name = "ReportHeader1"
        Me.ReportHeader1.Visible = False
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0.0625!
        Me.ReportFooter1.KeepTogether = True
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.ReportFooter1.PrintAtBottom = True
        Me.ReportFooter1.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Difetto2, Me.CrossSectionBox1, Me.Label9, Me.CrossSectionBox2, Me.Difetto1, Me.Label8})
        Me.GroupHeader1.Height = 0.3526351!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Difetto2
        '
        Me.Difetto2.CanShrink = True
        Me.Difetto2.Height = 0.16063!
        Me.Difetto2.Left = 5.824803!
        Me.Difetto2.Name = "Difetto2"
        Me.Difetto2.Style = "font-size: 8.25pt; font-weight: normal"
        Me.Difetto2.Text = Nothing
        Me.Difetto2.Top = 0.1629921!
        Me.Difetto2.Width = 5.001182!
        '
        'CrossSectionBox1
        '
        Me.CrossSectionBox1.Bottom = 0.04173229!
        Me.CrossSectionBox1.Left = 5.790552!
        Me.CrossSectionBox1.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CrossSectionBox1.LineWeight = 1.0!
        Me.CrossSectionBox1.Name = "CrossSectionBox1"
        Me.CrossSectionBox1.Right = 10.86063!
        Me.CrossSectionBox1.Top = 0!
        '
        'CrossSectionBox2
        '
        Me.CrossSectionBox2.Bottom = 0.04173229!
        Me.CrossSectionBox2.Left = 0.07795286!
        Me.CrossSectionBox2.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.CrossSectionBox2.LineWeight = 1.0!
        Me.CrossSectionBox2.Name = "CrossSectionBox2"
        Me.CrossSectionBox2.Right = 5.148033!
        Me.CrossSectionBox2.Top = 0!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanShrink = True
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Clausole2, Me.Clausole1})
        Me.GroupFooter1.Height = 0.1458333!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.PrintAtBottom = True
        '
        'StampaAccettazione
        '
        Me.MasterReport = False
        Me.PageSettings.Gutter = 0.1968504!
        Me.PageSettings.Margins.Bottom = 0.1968504!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.1968504!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.02598!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-siz" & _
                    "e: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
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
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescrizioneArticolo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarcaArticolo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelloArticolo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialeArticolo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccessoriArticolo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteArticolo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescrizioneArticolo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarcaArticolo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelloArticolo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialeArticolo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccessoriArticolo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteArticolo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo1Full, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo2Full, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo2, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Logo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Difetto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinkStatoRiparazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Clausole1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Clausole2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Difetto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape3 As DataDynamics.ActiveReports.Shape
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents TipoDocumento1 As DataDynamics.ActiveReports.Label
    Private WithEvents Cliente1_1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente1_3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente1_2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente1_4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente1_5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents NumeroDocumento1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents DataDocumento1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape4 As DataDynamics.ActiveReports.Shape
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents TipoDocumento2 As DataDynamics.ActiveReports.Label
    Private WithEvents Cliente2_1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente2_3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente2_2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente2_4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente2_5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents NumeroDocumento2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents DataDocumento2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents DescrizioneArticolo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents MarcaArticolo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ModelloArticolo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents SerialeArticolo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents AccessoriArticolo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents NoteArticolo1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents DescrizioneArticolo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents MarcaArticolo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ModelloArticolo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents SerialeArticolo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents AccessoriArticolo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents NoteArticolo2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Difetto1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape6 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Shape5 As DataDynamics.ActiveReports.Shape
    Private WithEvents Clausole1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LinkStatoRiparazione As DataDynamics.ActiveReports.Label
    Private WithEvents QRCodeStatoRiparazione As DataDynamics.ActiveReports.Barcode
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Clausole2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Difetto2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents CrossSectionBox1 As DataDynamics.ActiveReports.CrossSectionBox
    Private WithEvents CrossSectionBox2 As DataDynamics.ActiveReports.CrossSectionBox
    Private WithEvents Logo1Full As DataDynamics.ActiveReports.Picture
    Private WithEvents Logo2Full As DataDynamics.ActiveReports.Picture
    Private WithEvents Logo2 As DataDynamics.ActiveReports.Picture
    Private WithEvents Intestazione1_1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione1_2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione1_3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione1_4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione1_5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione1_6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione2_1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione2_2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione2_3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione2_4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione2_5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione2_6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione1_7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione2_7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Logo1 As DataDynamics.ActiveReports.Picture
End Class
