<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class StampaEtichettaPacco4
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
	
	'ActiveReports Designer - popola la collection tramite pagine.
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
	'ActiveReports Designer - dichiarazione delle variabili.
    'FINE (ActiveReports Designer - deve rimanere lì)
	
    'NOTA: la procedura seguente è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
	
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaEtichettaPacco4))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Riga1Destinatario = New DataDynamics.ActiveReports.TextBox
        Me.Riga2Destinatario = New DataDynamics.ActiveReports.TextBox
        Me.Riga3Destinatario = New DataDynamics.ActiveReports.TextBox
        Me.RagioneSocialeDestinatario = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_RagioneSociale2 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga12 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga22 = New DataDynamics.ActiveReports.TextBox
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Riga1Destinatario2 = New DataDynamics.ActiveReports.TextBox
        Me.Riga2Destinatario2 = New DataDynamics.ActiveReports.TextBox
        Me.Riga3Destinatario2 = New DataDynamics.ActiveReports.TextBox
        Me.RagioneSocialeDestinatario2 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga32 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_RagioneSociale3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga13 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga23 = New DataDynamics.ActiveReports.TextBox
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Riga1Destinatario3 = New DataDynamics.ActiveReports.TextBox
        Me.Riga2Destinatario3 = New DataDynamics.ActiveReports.TextBox
        Me.Riga3Destinatario3 = New DataDynamics.ActiveReports.TextBox
        Me.RagioneSocialeDestinatario3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga33 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_RagioneSociale4 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga14 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga24 = New DataDynamics.ActiveReports.TextBox
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.Riga1Destinatario4 = New DataDynamics.ActiveReports.TextBox
        Me.Riga2Destinatario4 = New DataDynamics.ActiveReports.TextBox
        Me.Riga3Destinatario4 = New DataDynamics.ActiveReports.TextBox
        Me.RagioneSocialeDestinatario4 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga34 = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga1Destinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga2Destinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga3Destinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSocialeDestinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga1Destinatario2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga2Destinatario2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga3Destinatario2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSocialeDestinatario2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga1Destinatario3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga2Destinatario3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga3Destinatario3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSocialeDestinatario3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga1Destinatario4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga2Destinatario4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga3Destinatario4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSocialeDestinatario4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Intestazione_RagioneSociale
        '
        Me.Intestazione_RagioneSociale.CanGrow = False
        resources.ApplyResources(Me.Intestazione_RagioneSociale, "Intestazione_RagioneSociale")
        Me.Intestazione_RagioneSociale.Name = "Intestazione_RagioneSociale"
        '
        'Intestazione_Riga1
        '
        Me.Intestazione_Riga1.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga1, "Intestazione_Riga1")
        Me.Intestazione_Riga1.Name = "Intestazione_Riga1"
        '
        'Intestazione_Riga2
        '
        Me.Intestazione_Riga2.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga2, "Intestazione_Riga2")
        Me.Intestazione_Riga2.Name = "Intestazione_Riga2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.Silver
        Me.Line1.LineWeight = 4.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.2397638!
        Me.Line1.X2 = 4.965354!
        Me.Line1.Y1 = 0.5503938!
        Me.Line1.Y2 = 0.5488189!
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line2.LineWeight = 4.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.2397638!
        Me.Line2.X2 = 4.963386!
        Me.Line2.Y1 = 2.094488!
        Me.Line2.Y2 = 2.092914!
        '
        'Riga1Destinatario
        '
        Me.Riga1Destinatario.CanGrow = False
        resources.ApplyResources(Me.Riga1Destinatario, "Riga1Destinatario")
        Me.Riga1Destinatario.Name = "Riga1Destinatario"
        '
        'Riga2Destinatario
        '
        Me.Riga2Destinatario.CanGrow = False
        resources.ApplyResources(Me.Riga2Destinatario, "Riga2Destinatario")
        Me.Riga2Destinatario.Name = "Riga2Destinatario"
        '
        'Riga3Destinatario
        '
        Me.Riga3Destinatario.CanGrow = False
        resources.ApplyResources(Me.Riga3Destinatario, "Riga3Destinatario")
        Me.Riga3Destinatario.Name = "Riga3Destinatario"
        '
        'RagioneSocialeDestinatario
        '
        Me.RagioneSocialeDestinatario.CanGrow = False
        resources.ApplyResources(Me.RagioneSocialeDestinatario, "RagioneSocialeDestinatario")
        Me.RagioneSocialeDestinatario.Name = "RagioneSocialeDestinatario"
        '
        'Intestazione_Riga3
        '
        Me.Intestazione_Riga3.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga3, "Intestazione_Riga3")
        Me.Intestazione_Riga3.Name = "Intestazione_Riga3"
        '
        'Intestazione_RagioneSociale2
        '
        Me.Intestazione_RagioneSociale2.CanGrow = False
        resources.ApplyResources(Me.Intestazione_RagioneSociale2, "Intestazione_RagioneSociale2")
        Me.Intestazione_RagioneSociale2.Name = "Intestazione_RagioneSociale2"
        '
        'Intestazione_Riga12
        '
        Me.Intestazione_Riga12.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga12, "Intestazione_Riga12")
        Me.Intestazione_Riga12.Name = "Intestazione_Riga12"
        '
        'Intestazione_Riga22
        '
        Me.Intestazione_Riga22.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga22, "Intestazione_Riga22")
        Me.Intestazione_Riga22.Name = "Intestazione_Riga22"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line3.LineWeight = 4.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.2385827!
        Me.Line3.X2 = 4.965354!
        Me.Line3.Y1 = 4.073623!
        Me.Line3.Y2 = 4.072048!
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Line4
        '
        resources.ApplyResources(Me.Line4, "Line4")
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line4.LineWeight = 4.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 0.2385827!
        Me.Line4.X2 = 4.963386!
        Me.Line4.Y1 = 5.617716!
        Me.Line4.Y2 = 5.616142!
        '
        'Riga1Destinatario2
        '
        Me.Riga1Destinatario2.CanGrow = False
        resources.ApplyResources(Me.Riga1Destinatario2, "Riga1Destinatario2")
        Me.Riga1Destinatario2.Name = "Riga1Destinatario2"
        '
        'Riga2Destinatario2
        '
        Me.Riga2Destinatario2.CanGrow = False
        resources.ApplyResources(Me.Riga2Destinatario2, "Riga2Destinatario2")
        Me.Riga2Destinatario2.Name = "Riga2Destinatario2"
        '
        'Riga3Destinatario2
        '
        Me.Riga3Destinatario2.CanGrow = False
        resources.ApplyResources(Me.Riga3Destinatario2, "Riga3Destinatario2")
        Me.Riga3Destinatario2.Name = "Riga3Destinatario2"
        '
        'RagioneSocialeDestinatario2
        '
        Me.RagioneSocialeDestinatario2.CanGrow = False
        resources.ApplyResources(Me.RagioneSocialeDestinatario2, "RagioneSocialeDestinatario2")
        Me.RagioneSocialeDestinatario2.Name = "RagioneSocialeDestinatario2"
        '
        'Intestazione_Riga32
        '
        Me.Intestazione_Riga32.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga32, "Intestazione_Riga32")
        Me.Intestazione_Riga32.Name = "Intestazione_Riga32"
        '
        'Intestazione_RagioneSociale3
        '
        Me.Intestazione_RagioneSociale3.CanGrow = False
        resources.ApplyResources(Me.Intestazione_RagioneSociale3, "Intestazione_RagioneSociale3")
        Me.Intestazione_RagioneSociale3.Name = "Intestazione_RagioneSociale3"
        '
        'Intestazione_Riga13
        '
        Me.Intestazione_Riga13.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga13, "Intestazione_Riga13")
        Me.Intestazione_Riga13.Name = "Intestazione_Riga13"
        '
        'Intestazione_Riga23
        '
        Me.Intestazione_Riga23.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga23, "Intestazione_Riga23")
        Me.Intestazione_Riga23.Name = "Intestazione_Riga23"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Line5
        '
        resources.ApplyResources(Me.Line5, "Line5")
        Me.Line5.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line5.LineWeight = 4.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 5.741339!
        Me.Line5.X2 = 10.46654!
        Me.Line5.Y1 = 0.5196851!
        Me.Line5.Y2 = 0.5181103!
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Line6
        '
        resources.ApplyResources(Me.Line6, "Line6")
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line6.LineWeight = 4.0!
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 5.741339!
        Me.Line6.X2 = 10.46457!
        Me.Line6.Y1 = 2.063779!
        Me.Line6.Y2 = 2.062205!
        '
        'Riga1Destinatario3
        '
        Me.Riga1Destinatario3.CanGrow = False
        resources.ApplyResources(Me.Riga1Destinatario3, "Riga1Destinatario3")
        Me.Riga1Destinatario3.Name = "Riga1Destinatario3"
        '
        'Riga2Destinatario3
        '
        Me.Riga2Destinatario3.CanGrow = False
        resources.ApplyResources(Me.Riga2Destinatario3, "Riga2Destinatario3")
        Me.Riga2Destinatario3.Name = "Riga2Destinatario3"
        '
        'Riga3Destinatario3
        '
        Me.Riga3Destinatario3.CanGrow = False
        resources.ApplyResources(Me.Riga3Destinatario3, "Riga3Destinatario3")
        Me.Riga3Destinatario3.Name = "Riga3Destinatario3"
        '
        'RagioneSocialeDestinatario3
        '
        Me.RagioneSocialeDestinatario3.CanGrow = False
        resources.ApplyResources(Me.RagioneSocialeDestinatario3, "RagioneSocialeDestinatario3")
        Me.RagioneSocialeDestinatario3.Name = "RagioneSocialeDestinatario3"
        '
        'Intestazione_Riga33
        '
        Me.Intestazione_Riga33.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga33, "Intestazione_Riga33")
        Me.Intestazione_Riga33.Name = "Intestazione_Riga33"
        '
        'Intestazione_RagioneSociale4
        '
        Me.Intestazione_RagioneSociale4.CanGrow = False
        resources.ApplyResources(Me.Intestazione_RagioneSociale4, "Intestazione_RagioneSociale4")
        Me.Intestazione_RagioneSociale4.Name = "Intestazione_RagioneSociale4"
        '
        'Intestazione_Riga14
        '
        Me.Intestazione_Riga14.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga14, "Intestazione_Riga14")
        Me.Intestazione_Riga14.Name = "Intestazione_Riga14"
        '
        'Intestazione_Riga24
        '
        Me.Intestazione_Riga24.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga24, "Intestazione_Riga24")
        Me.Intestazione_Riga24.Name = "Intestazione_Riga24"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Line7
        '
        resources.ApplyResources(Me.Line7, "Line7")
        Me.Line7.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line7.LineWeight = 4.0!
        Me.Line7.Name = "Line7"
        Me.Line7.X1 = 5.740158!
        Me.Line7.X2 = 10.46654!
        Me.Line7.Y1 = 4.042914!
        Me.Line7.Y2 = 4.041339!
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Line8
        '
        resources.ApplyResources(Me.Line8, "Line8")
        Me.Line8.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line8.LineWeight = 4.0!
        Me.Line8.Name = "Line8"
        Me.Line8.X1 = 5.740158!
        Me.Line8.X2 = 10.46457!
        Me.Line8.Y1 = 5.587008!
        Me.Line8.Y2 = 5.585433!
        '
        'Riga1Destinatario4
        '
        Me.Riga1Destinatario4.CanGrow = False
        resources.ApplyResources(Me.Riga1Destinatario4, "Riga1Destinatario4")
        Me.Riga1Destinatario4.Name = "Riga1Destinatario4"
        '
        'Riga2Destinatario4
        '
        Me.Riga2Destinatario4.CanGrow = False
        resources.ApplyResources(Me.Riga2Destinatario4, "Riga2Destinatario4")
        Me.Riga2Destinatario4.Name = "Riga2Destinatario4"
        '
        'Riga3Destinatario4
        '
        Me.Riga3Destinatario4.CanGrow = False
        resources.ApplyResources(Me.Riga3Destinatario4, "Riga3Destinatario4")
        Me.Riga3Destinatario4.Name = "Riga3Destinatario4"
        '
        'RagioneSocialeDestinatario4
        '
        Me.RagioneSocialeDestinatario4.CanGrow = False
        resources.ApplyResources(Me.RagioneSocialeDestinatario4, "RagioneSocialeDestinatario4")
        Me.RagioneSocialeDestinatario4.Name = "RagioneSocialeDestinatario4"
        '
        'Intestazione_Riga34
        '
        Me.Intestazione_Riga34.CanGrow = False
        resources.ApplyResources(Me.Intestazione_Riga34, "Intestazione_Riga34")
        Me.Intestazione_Riga34.Name = "Intestazione_Riga34"
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.Intestazione_Riga2, Me.Label1, Me.Line1, Me.Label2, Me.Line2, Me.Riga1Destinatario, Me.Riga2Destinatario, Me.Riga3Destinatario, Me.RagioneSocialeDestinatario, Me.Intestazione_Riga3, Me.Intestazione_RagioneSociale2, Me.Intestazione_Riga12, Me.Intestazione_Riga22, Me.Label3, Me.Line3, Me.Label4, Me.Line4, Me.Riga1Destinatario2, Me.Riga2Destinatario2, Me.Riga3Destinatario2, Me.RagioneSocialeDestinatario2, Me.Intestazione_Riga32, Me.Intestazione_RagioneSociale3, Me.Intestazione_Riga13, Me.Intestazione_Riga23, Me.Label5, Me.Line5, Me.Label6, Me.Line6, Me.Riga1Destinatario3, Me.Riga2Destinatario3, Me.Riga3Destinatario3, Me.RagioneSocialeDestinatario3, Me.Intestazione_Riga33, Me.Intestazione_RagioneSociale4, Me.Intestazione_Riga14, Me.Intestazione_Riga24, Me.Label7, Me.Line7, Me.Label8, Me.Line8, Me.Riga1Destinatario4, Me.Riga2Destinatario4, Me.Riga3Destinatario4, Me.RagioneSocialeDestinatario4, Me.Intestazione_Riga34})
        Me.PageHeader1.Height = 7.273868!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Height = 0.5230315!
        Me.Detail1.Name = "Detail1"
        Me.Detail1.Visible = False
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.3020833!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.25!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.Visible = False
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 1.299213!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.PrintAtBottom = True
        Me.GroupFooter1.Visible = False
        '
        'StampaEtichettaPacco4
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\" & _
            "Bin\Debug\Azienda1.ftt;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        OleDBDataSource1.SQL = "Select * FROM TabellaStampa, TabellaConfigurazioni, TabellaLogoAzienda"
        Me.DataSource = OleDBDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3937007!
        Me.PageSettings.Margins.Left = 0.3937007!
        Me.PageSettings.Margins.Right = 0.3937007!
        Me.PageSettings.Margins.Top = 0.3937007!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 10.87615!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" & _
                    "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga1Destinatario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga2Destinatario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga3Destinatario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RagioneSocialeDestinatario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga1Destinatario2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga2Destinatario2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga3Destinatario2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RagioneSocialeDestinatario2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga1Destinatario3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga2Destinatario3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga3Destinatario3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RagioneSocialeDestinatario3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga1Destinatario4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga2Destinatario4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga3Destinatario4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RagioneSocialeDestinatario4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Intestazione_RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Riga1Destinatario As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga2Destinatario As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga3Destinatario As DataDynamics.ActiveReports.TextBox
    Private WithEvents RagioneSocialeDestinatario As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_RagioneSociale2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga12 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga22 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Riga1Destinatario2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga2Destinatario2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga3Destinatario2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents RagioneSocialeDestinatario2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga32 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_RagioneSociale3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga13 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga23 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents Riga1Destinatario3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga2Destinatario3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga3Destinatario3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents RagioneSocialeDestinatario3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga33 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_RagioneSociale4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga14 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga24 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Line7 As DataDynamics.ActiveReports.Line
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Line8 As DataDynamics.ActiveReports.Line
    Private WithEvents Riga1Destinatario4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga2Destinatario4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga3Destinatario4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents RagioneSocialeDestinatario4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga34 As DataDynamics.ActiveReports.TextBox
End Class
