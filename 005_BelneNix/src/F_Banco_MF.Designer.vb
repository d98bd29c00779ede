<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Banco_MF
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Banco_MF))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.PageConfigurazioni = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.MetodoDiComunicazione = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.IP = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PortaTCPIP = New System.Windows.Forms.ComboBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Porta = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BaudRate = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Parita = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataBit = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.StopBit = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SlowControl = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CodiceIva1 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU1 = New System.Windows.Forms.TextBox()
        Me.CodiceIva2 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU2 = New System.Windows.Forms.TextBox()
        Me.CodiceIva3 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU3 = New System.Windows.Forms.TextBox()
        Me.CodiceIva4 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU4 = New System.Windows.Forms.TextBox()
        Me.CodiceIva5 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU5 = New System.Windows.Forms.TextBox()
        Me.CodiceIva6 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU6 = New System.Windows.Forms.TextBox()
        Me.CodiceIva7 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU7 = New System.Windows.Forms.TextBox()
        Me.CodiceIva8 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU8 = New System.Windows.Forms.TextBox()
        Me.CodiceIva9 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU9 = New System.Windows.Forms.TextBox()
        Me.CodiceIva10 = New System.Windows.Forms.ComboBox()
        Me.RepartoPLU10 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SeparatoreDecimaliPrezzo = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SeparatoreDecimaliQuantita = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Totalizzatore = New System.Windows.Forms.ComboBox()
        Me.GroupBoxMessaggioDiCortesia = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Riga1MessaggioCortesia = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Riga2MessaggioCortesia = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.IPEpson = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PortaEpson = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.OperatoreEpson = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SerialeEpson = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.MessaggioFineScontrinoEpson = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.IvaReparto1Epson = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.IvaReparto2Epson = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.IvaReparto3Epson = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.IvaReparto4Epson = New System.Windows.Forms.ComboBox()
        Me.IvaReparto5Epson = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TipoPagamento1Epson = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.DescrizionePagamento1Epson = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TipoPagamento2Epson = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DescrizionePagamento2Epson = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TipoPagamento3Epson = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.DescrizionePagamento3Epson = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TipoPagamento4Epson = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DescrizionePagamento4Epson = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.AperturaAutomaticaCassetto = New System.Windows.Forms.CheckBox()
        Me.ProponiImportoRicevuto = New System.Windows.Forms.CheckBox()
        Me.NonInserireRiferimentoDocumento = New System.Windows.Forms.CheckBox()
        Me.AbilitaTastoChiusure = New System.Windows.Forms.CheckBox()
        Me.ReimpostaConfigurazioniDiDefault = New System.Windows.Forms.Button()
        Me.Salva = New System.Windows.Forms.Button()
        Me.PageStampaScontrino = New System.Windows.Forms.TabPage()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.StampaScontrino = New System.Windows.Forms.Button()
        Me.Chiudi = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.PageConfigurazioni.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxMessaggioDiCortesia.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.PageStampaScontrino.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.PageConfigurazioni)
        Me.TabControl1.Controls.Add(Me.PageStampaScontrino)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(752, 548)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.SelectedIndex = 0
        '
        'PageConfigurazioni
        '
        Me.PageConfigurazioni.Controls.Add(Me.GroupBox3)
        Me.PageConfigurazioni.Controls.Add(Me.TabControl2)
        Me.PageConfigurazioni.Controls.Add(Me.GroupBox8)
        Me.PageConfigurazioni.Controls.Add(Me.ReimpostaConfigurazioniDiDefault)
        Me.PageConfigurazioni.Controls.Add(Me.Salva)
        Me.PageConfigurazioni.Location = New System.Drawing.Point(4, 24)
        Me.PageConfigurazioni.Name = "PageConfigurazioni"
        Me.PageConfigurazioni.Padding = New System.Windows.Forms.Padding(3)
        Me.PageConfigurazioni.Size = New System.Drawing.Size(744, 520)
        Me.PageConfigurazioni.TabIndex = 1
        Me.PageConfigurazioni.Text = "Configurazioni"
        Me.PageConfigurazioni.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.MetodoDiComunicazione)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.IP)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.PortaTCPIP)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(730, 52)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Metodo di comunicazione"
        '
        'MetodoDiComunicazione
        '
        Me.MetodoDiComunicazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MetodoDiComunicazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetodoDiComunicazione.FormattingEnabled = True
        Me.MetodoDiComunicazione.Items.AddRange(New Object() {"Seriale (Xon / Xoff)", "TCP / IP (Xon / Xoff)", "EPSON FP 81II RT"})
        Me.MetodoDiComunicazione.Location = New System.Drawing.Point(10, 20)
        Me.MetodoDiComunicazione.Name = "MetodoDiComunicazione"
        Me.MetodoDiComunicazione.Size = New System.Drawing.Size(200, 23)
        Me.MetodoDiComunicazione.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(240, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 15)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "IP:"
        '
        'IP
        '
        Me.IP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IP.Location = New System.Drawing.Point(268, 20)
        Me.IP.Name = "IP"
        Me.IP.Size = New System.Drawing.Size(150, 21)
        Me.IP.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(440, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 15)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Porta:"
        '
        'PortaTCPIP
        '
        Me.PortaTCPIP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortaTCPIP.FormattingEnabled = True
        Me.PortaTCPIP.Items.AddRange(New Object() {"9100"})
        Me.PortaTCPIP.Location = New System.Drawing.Point(488, 20)
        Me.PortaTCPIP.Name = "PortaTCPIP"
        Me.PortaTCPIP.Size = New System.Drawing.Size(80, 23)
        Me.PortaTCPIP.TabIndex = 7
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(6, 62)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(730, 290)
        Me.TabControl2.TabIndex = 8
        Me.TabControl2.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBoxMessaggioDiCortesia)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(722, 262)
        Me.TabPage1.TabIndex = 9
        Me.TabPage1.Text = "Xon / Xoff"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Porta)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.BaudRate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Parita)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.DataBit)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.StopBit)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.SlowControl)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 194)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Porta seriale"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Porta:"
        '
        'Porta
        '
        Me.Porta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Porta.FormattingEnabled = True
        Me.Porta.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8", "COM9"})
        Me.Porta.Location = New System.Drawing.Point(110, 22)
        Me.Porta.Name = "Porta"
        Me.Porta.Size = New System.Drawing.Size(110, 23)
        Me.Porta.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Baud rate:"
        '
        'BaudRate
        '
        Me.BaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BaudRate.FormattingEnabled = True
        Me.BaudRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.BaudRate.Location = New System.Drawing.Point(110, 50)
        Me.BaudRate.Name = "BaudRate"
        Me.BaudRate.Size = New System.Drawing.Size(110, 23)
        Me.BaudRate.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 15)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Parità:"
        '
        'Parita
        '
        Me.Parita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Parita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parita.FormattingEnabled = True
        Me.Parita.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.Parita.Location = New System.Drawing.Point(110, 78)
        Me.Parita.Name = "Parita"
        Me.Parita.Size = New System.Drawing.Size(110, 23)
        Me.Parita.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(8, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 15)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Data bit:"
        '
        'DataBit
        '
        Me.DataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataBit.FormattingEnabled = True
        Me.DataBit.Items.AddRange(New Object() {"5", "6", "7", "8"})
        Me.DataBit.Location = New System.Drawing.Point(110, 106)
        Me.DataBit.Name = "DataBit"
        Me.DataBit.Size = New System.Drawing.Size(110, 23)
        Me.DataBit.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(8, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 15)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Stop bit:"
        '
        'StopBit
        '
        Me.StopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopBit.FormattingEnabled = True
        Me.StopBit.Items.AddRange(New Object() {"One", "Two", "OnePointFive"})
        Me.StopBit.Location = New System.Drawing.Point(110, 134)
        Me.StopBit.Name = "StopBit"
        Me.StopBit.Size = New System.Drawing.Size(110, 23)
        Me.StopBit.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 165)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 15)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Controllo flusso:"
        '
        'SlowControl
        '
        Me.SlowControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SlowControl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlowControl.FormattingEnabled = True
        Me.SlowControl.Items.AddRange(New Object() {"None", "XOnXOff", "RequestToSend", "RequestToSendXOnXOff"})
        Me.SlowControl.Location = New System.Drawing.Point(110, 162)
        Me.SlowControl.Name = "SlowControl"
        Me.SlowControl.Size = New System.Drawing.Size(110, 23)
        Me.SlowControl.TabIndex = 22
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CodiceIva1)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU1)
        Me.GroupBox2.Controls.Add(Me.CodiceIva2)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU2)
        Me.GroupBox2.Controls.Add(Me.CodiceIva3)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU3)
        Me.GroupBox2.Controls.Add(Me.CodiceIva4)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU4)
        Me.GroupBox2.Controls.Add(Me.CodiceIva5)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU5)
        Me.GroupBox2.Controls.Add(Me.CodiceIva6)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU6)
        Me.GroupBox2.Controls.Add(Me.CodiceIva7)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU7)
        Me.GroupBox2.Controls.Add(Me.CodiceIva8)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU8)
        Me.GroupBox2.Controls.Add(Me.CodiceIva9)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU9)
        Me.GroupBox2.Controls.Add(Me.CodiceIva10)
        Me.GroupBox2.Controls.Add(Me.RepartoPLU10)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(242, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 194)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Codici IVA -> Reparto / PLU"
        '
        'CodiceIva1
        '
        Me.CodiceIva1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva1.FormattingEnabled = True
        Me.CodiceIva1.Location = New System.Drawing.Point(8, 22)
        Me.CodiceIva1.Name = "CodiceIva1"
        Me.CodiceIva1.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva1.TabIndex = 24
        Me.CodiceIva1.Tag = "1"
        '
        'RepartoPLU1
        '
        Me.RepartoPLU1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU1.Location = New System.Drawing.Point(76, 22)
        Me.RepartoPLU1.Name = "RepartoPLU1"
        Me.RepartoPLU1.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU1.TabIndex = 25
        '
        'CodiceIva2
        '
        Me.CodiceIva2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva2.FormattingEnabled = True
        Me.CodiceIva2.Location = New System.Drawing.Point(8, 56)
        Me.CodiceIva2.Name = "CodiceIva2"
        Me.CodiceIva2.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva2.TabIndex = 26
        Me.CodiceIva2.Tag = "2"
        '
        'RepartoPLU2
        '
        Me.RepartoPLU2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU2.Location = New System.Drawing.Point(76, 56)
        Me.RepartoPLU2.Name = "RepartoPLU2"
        Me.RepartoPLU2.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU2.TabIndex = 27
        '
        'CodiceIva3
        '
        Me.CodiceIva3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva3.FormattingEnabled = True
        Me.CodiceIva3.Location = New System.Drawing.Point(8, 90)
        Me.CodiceIva3.Name = "CodiceIva3"
        Me.CodiceIva3.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva3.TabIndex = 28
        Me.CodiceIva3.Tag = "3"
        '
        'RepartoPLU3
        '
        Me.RepartoPLU3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU3.Location = New System.Drawing.Point(76, 90)
        Me.RepartoPLU3.Name = "RepartoPLU3"
        Me.RepartoPLU3.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU3.TabIndex = 29
        '
        'CodiceIva4
        '
        Me.CodiceIva4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva4.FormattingEnabled = True
        Me.CodiceIva4.Location = New System.Drawing.Point(8, 124)
        Me.CodiceIva4.Name = "CodiceIva4"
        Me.CodiceIva4.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva4.TabIndex = 30
        Me.CodiceIva4.Tag = "4"
        '
        'RepartoPLU4
        '
        Me.RepartoPLU4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU4.Location = New System.Drawing.Point(76, 124)
        Me.RepartoPLU4.Name = "RepartoPLU4"
        Me.RepartoPLU4.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU4.TabIndex = 31
        '
        'CodiceIva5
        '
        Me.CodiceIva5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva5.FormattingEnabled = True
        Me.CodiceIva5.Location = New System.Drawing.Point(8, 158)
        Me.CodiceIva5.Name = "CodiceIva5"
        Me.CodiceIva5.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva5.TabIndex = 32
        Me.CodiceIva5.Tag = "5"
        '
        'RepartoPLU5
        '
        Me.RepartoPLU5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU5.Location = New System.Drawing.Point(76, 158)
        Me.RepartoPLU5.Name = "RepartoPLU5"
        Me.RepartoPLU5.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU5.TabIndex = 33
        '
        'CodiceIva6
        '
        Me.CodiceIva6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva6.FormattingEnabled = True
        Me.CodiceIva6.Location = New System.Drawing.Point(130, 22)
        Me.CodiceIva6.Name = "CodiceIva6"
        Me.CodiceIva6.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva6.TabIndex = 34
        Me.CodiceIva6.Tag = "6"
        '
        'RepartoPLU6
        '
        Me.RepartoPLU6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU6.Location = New System.Drawing.Point(198, 22)
        Me.RepartoPLU6.Name = "RepartoPLU6"
        Me.RepartoPLU6.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU6.TabIndex = 35
        '
        'CodiceIva7
        '
        Me.CodiceIva7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva7.FormattingEnabled = True
        Me.CodiceIva7.Location = New System.Drawing.Point(130, 56)
        Me.CodiceIva7.Name = "CodiceIva7"
        Me.CodiceIva7.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva7.TabIndex = 36
        Me.CodiceIva7.Tag = "7"
        '
        'RepartoPLU7
        '
        Me.RepartoPLU7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU7.Location = New System.Drawing.Point(198, 56)
        Me.RepartoPLU7.Name = "RepartoPLU7"
        Me.RepartoPLU7.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU7.TabIndex = 37
        '
        'CodiceIva8
        '
        Me.CodiceIva8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva8.FormattingEnabled = True
        Me.CodiceIva8.Location = New System.Drawing.Point(130, 90)
        Me.CodiceIva8.Name = "CodiceIva8"
        Me.CodiceIva8.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva8.TabIndex = 38
        Me.CodiceIva8.Tag = "8"
        '
        'RepartoPLU8
        '
        Me.RepartoPLU8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU8.Location = New System.Drawing.Point(198, 90)
        Me.RepartoPLU8.Name = "RepartoPLU8"
        Me.RepartoPLU8.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU8.TabIndex = 39
        '
        'CodiceIva9
        '
        Me.CodiceIva9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva9.FormattingEnabled = True
        Me.CodiceIva9.Location = New System.Drawing.Point(130, 124)
        Me.CodiceIva9.Name = "CodiceIva9"
        Me.CodiceIva9.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva9.TabIndex = 40
        Me.CodiceIva9.Tag = "9"
        '
        'RepartoPLU9
        '
        Me.RepartoPLU9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU9.Location = New System.Drawing.Point(198, 124)
        Me.RepartoPLU9.Name = "RepartoPLU9"
        Me.RepartoPLU9.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU9.TabIndex = 41
        '
        'CodiceIva10
        '
        Me.CodiceIva10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva10.FormattingEnabled = True
        Me.CodiceIva10.Location = New System.Drawing.Point(130, 158)
        Me.CodiceIva10.Name = "CodiceIva10"
        Me.CodiceIva10.Size = New System.Drawing.Size(64, 23)
        Me.CodiceIva10.TabIndex = 42
        Me.CodiceIva10.Tag = "10"
        '
        'RepartoPLU10
        '
        Me.RepartoPLU10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepartoPLU10.Location = New System.Drawing.Point(198, 158)
        Me.RepartoPLU10.Name = "RepartoPLU10"
        Me.RepartoPLU10.Size = New System.Drawing.Size(40, 23)
        Me.RepartoPLU10.TabIndex = 43
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.SeparatoreDecimaliPrezzo)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.SeparatoreDecimaliQuantita)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Totalizzatore)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(498, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(218, 110)
        Me.GroupBox6.TabIndex = 44
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Formato"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(8, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 15)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Decimali prezzo:"
        '
        'SeparatoreDecimaliPrezzo
        '
        Me.SeparatoreDecimaliPrezzo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SeparatoreDecimaliPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeparatoreDecimaliPrezzo.FormattingEnabled = True
        Me.SeparatoreDecimaliPrezzo.Items.AddRange(New Object() {"Nessuno", "Punto", "Virgola"})
        Me.SeparatoreDecimaliPrezzo.Location = New System.Drawing.Point(120, 22)
        Me.SeparatoreDecimaliPrezzo.Name = "SeparatoreDecimaliPrezzo"
        Me.SeparatoreDecimaliPrezzo.Size = New System.Drawing.Size(90, 23)
        Me.SeparatoreDecimaliPrezzo.TabIndex = 46
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(8, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 15)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Decimali quantità:"
        '
        'SeparatoreDecimaliQuantita
        '
        Me.SeparatoreDecimaliQuantita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SeparatoreDecimaliQuantita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeparatoreDecimaliQuantita.FormattingEnabled = True
        Me.SeparatoreDecimaliQuantita.Items.AddRange(New Object() {"Punto", "Virgola"})
        Me.SeparatoreDecimaliQuantita.Location = New System.Drawing.Point(120, 50)
        Me.SeparatoreDecimaliQuantita.Name = "SeparatoreDecimaliQuantita"
        Me.SeparatoreDecimaliQuantita.Size = New System.Drawing.Size(90, 23)
        Me.SeparatoreDecimaliQuantita.TabIndex = 48
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 15)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Totalizzatore:"
        '
        'Totalizzatore
        '
        Me.Totalizzatore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Totalizzatore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Totalizzatore.FormattingEnabled = True
        Me.Totalizzatore.Items.AddRange(New Object() {"Reparto", "PLU"})
        Me.Totalizzatore.Location = New System.Drawing.Point(120, 78)
        Me.Totalizzatore.Name = "Totalizzatore"
        Me.Totalizzatore.Size = New System.Drawing.Size(90, 23)
        Me.Totalizzatore.TabIndex = 50
        '
        'GroupBoxMessaggioDiCortesia
        '
        Me.GroupBoxMessaggioDiCortesia.Controls.Add(Me.Label9)
        Me.GroupBoxMessaggioDiCortesia.Controls.Add(Me.Riga1MessaggioCortesia)
        Me.GroupBoxMessaggioDiCortesia.Controls.Add(Me.Label10)
        Me.GroupBoxMessaggioDiCortesia.Controls.Add(Me.Riga2MessaggioCortesia)
        Me.GroupBoxMessaggioDiCortesia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMessaggioDiCortesia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxMessaggioDiCortesia.Location = New System.Drawing.Point(498, 120)
        Me.GroupBoxMessaggioDiCortesia.Name = "GroupBoxMessaggioDiCortesia"
        Me.GroupBoxMessaggioDiCortesia.Size = New System.Drawing.Size(218, 80)
        Me.GroupBoxMessaggioDiCortesia.TabIndex = 51
        Me.GroupBoxMessaggioDiCortesia.TabStop = False
        Me.GroupBoxMessaggioDiCortesia.Text = "Messaggio di cortesia"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 15)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Riga 1:"
        '
        'Riga1MessaggioCortesia
        '
        Me.Riga1MessaggioCortesia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga1MessaggioCortesia.Location = New System.Drawing.Point(60, 22)
        Me.Riga1MessaggioCortesia.Name = "Riga1MessaggioCortesia"
        Me.Riga1MessaggioCortesia.Size = New System.Drawing.Size(150, 21)
        Me.Riga1MessaggioCortesia.TabIndex = 53
        Me.Riga1MessaggioCortesia.MaxLength = 40
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 15)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Riga 2:"
        '
        'Riga2MessaggioCortesia
        '
        Me.Riga2MessaggioCortesia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga2MessaggioCortesia.Location = New System.Drawing.Point(60, 48)
        Me.Riga2MessaggioCortesia.Name = "Riga2MessaggioCortesia"
        Me.Riga2MessaggioCortesia.Size = New System.Drawing.Size(150, 21)
        Me.Riga2MessaggioCortesia.TabIndex = 55
        Me.Riga2MessaggioCortesia.MaxLength = 40
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(722, 262)
        Me.TabPage2.TabIndex = 56
        Me.TabPage2.Text = "EPSON FP 81II RT"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.IPEpson)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.PortaEpson)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.OperatoreEpson)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.SerialeEpson)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.MessaggioFineScontrinoEpson)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.IvaReparto1Epson)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.IvaReparto2Epson)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.IvaReparto3Epson)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.IvaReparto4Epson)
        Me.GroupBox4.Controls.Add(Me.IvaReparto5Epson)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.TipoPagamento1Epson)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.DescrizionePagamento1Epson)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.TipoPagamento2Epson)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.DescrizionePagamento2Epson)
        Me.GroupBox4.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.TipoPagamento3Epson)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.DescrizionePagamento3Epson)
        Me.GroupBox4.Controls.Add(Me.PictureBox3)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.TipoPagamento4Epson)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.DescrizionePagamento4Epson)
        Me.GroupBox4.Controls.Add(Me.PictureBox4)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(710, 250)
        Me.GroupBox4.TabIndex = 57
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Parametri EPSON FP 81II RT"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 15)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "IP:"
        '
        'IPEpson
        '
        Me.IPEpson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPEpson.Location = New System.Drawing.Point(120, 22)
        Me.IPEpson.Name = "IPEpson"
        Me.IPEpson.Size = New System.Drawing.Size(110, 21)
        Me.IPEpson.TabIndex = 59
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(8, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 15)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "Porta:"
        '
        'PortaEpson
        '
        Me.PortaEpson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortaEpson.Location = New System.Drawing.Point(120, 50)
        Me.PortaEpson.Name = "PortaEpson"
        Me.PortaEpson.Size = New System.Drawing.Size(110, 21)
        Me.PortaEpson.TabIndex = 61
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(8, 81)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 15)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "Operatore:"
        '
        'OperatoreEpson
        '
        Me.OperatoreEpson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OperatoreEpson.FormattingEnabled = True
        Me.OperatoreEpson.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.OperatoreEpson.Location = New System.Drawing.Point(120, 78)
        Me.OperatoreEpson.Name = "OperatoreEpson"
        Me.OperatoreEpson.Size = New System.Drawing.Size(60, 23)
        Me.OperatoreEpson.TabIndex = 63
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(8, 109)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 15)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Seriale stampante:"
        '
        'SerialeEpson
        '
        Me.SerialeEpson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialeEpson.Location = New System.Drawing.Point(120, 106)
        Me.SerialeEpson.Name = "SerialeEpson"
        Me.SerialeEpson.Size = New System.Drawing.Size(110, 21)
        Me.SerialeEpson.TabIndex = 65
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(8, 137)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 15)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Messaggio fine scontrino:"
        '
        'MessaggioFineScontrinoEpson
        '
        Me.MessaggioFineScontrinoEpson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessaggioFineScontrinoEpson.Location = New System.Drawing.Point(8, 156)
        Me.MessaggioFineScontrinoEpson.Name = "MessaggioFineScontrinoEpson"
        Me.MessaggioFineScontrinoEpson.Size = New System.Drawing.Size(222, 60)
        Me.MessaggioFineScontrinoEpson.TabIndex = 67
        Me.MessaggioFineScontrinoEpson.Multiline = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(246, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 15)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Iva reparto 1:"
        '
        'IvaReparto1Epson
        '
        Me.IvaReparto1Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaReparto1Epson.FormattingEnabled = True
        Me.IvaReparto1Epson.Location = New System.Drawing.Point(358, 22)
        Me.IvaReparto1Epson.Name = "IvaReparto1Epson"
        Me.IvaReparto1Epson.Size = New System.Drawing.Size(56, 23)
        Me.IvaReparto1Epson.TabIndex = 69
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(246, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 15)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "Iva reparto 2:"
        '
        'IvaReparto2Epson
        '
        Me.IvaReparto2Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaReparto2Epson.FormattingEnabled = True
        Me.IvaReparto2Epson.Location = New System.Drawing.Point(358, 50)
        Me.IvaReparto2Epson.Name = "IvaReparto2Epson"
        Me.IvaReparto2Epson.Size = New System.Drawing.Size(56, 23)
        Me.IvaReparto2Epson.TabIndex = 71
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(246, 81)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 15)
        Me.Label19.TabIndex = 72
        Me.Label19.Text = "Iva reparto 3:"
        '
        'IvaReparto3Epson
        '
        Me.IvaReparto3Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaReparto3Epson.FormattingEnabled = True
        Me.IvaReparto3Epson.Location = New System.Drawing.Point(358, 78)
        Me.IvaReparto3Epson.Name = "IvaReparto3Epson"
        Me.IvaReparto3Epson.Size = New System.Drawing.Size(56, 23)
        Me.IvaReparto3Epson.TabIndex = 73
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(246, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Iva reparti 4 / 5:"
        '
        'IvaReparto4Epson
        '
        Me.IvaReparto4Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaReparto4Epson.FormattingEnabled = True
        Me.IvaReparto4Epson.Location = New System.Drawing.Point(358, 106)
        Me.IvaReparto4Epson.Name = "IvaReparto4Epson"
        Me.IvaReparto4Epson.Size = New System.Drawing.Size(56, 23)
        Me.IvaReparto4Epson.TabIndex = 75
        '
        'IvaReparto5Epson
        '
        Me.IvaReparto5Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaReparto5Epson.FormattingEnabled = True
        Me.IvaReparto5Epson.Location = New System.Drawing.Point(418, 106)
        Me.IvaReparto5Epson.Name = "IvaReparto5Epson"
        Me.IvaReparto5Epson.Size = New System.Drawing.Size(56, 23)
        Me.IvaReparto5Epson.TabIndex = 76
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(490, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 15)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = "Tipo pagamento 1:"
        '
        'TipoPagamento1Epson
        '
        Me.TipoPagamento1Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoPagamento1Epson.FormattingEnabled = True
        Me.TipoPagamento1Epson.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.TipoPagamento1Epson.Location = New System.Drawing.Point(592, 22)
        Me.TipoPagamento1Epson.Name = "TipoPagamento1Epson"
        Me.TipoPagamento1Epson.Size = New System.Drawing.Size(50, 23)
        Me.TipoPagamento1Epson.TabIndex = 78
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(648, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 79
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(490, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 15)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "Descrizione:"
        '
        'DescrizionePagamento1Epson
        '
        Me.DescrizionePagamento1Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizionePagamento1Epson.Location = New System.Drawing.Point(572, 50)
        Me.DescrizionePagamento1Epson.Name = "DescrizionePagamento1Epson"
        Me.DescrizionePagamento1Epson.Size = New System.Drawing.Size(130, 21)
        Me.DescrizionePagamento1Epson.TabIndex = 81
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(490, 81)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 15)
        Me.Label26.TabIndex = 82
        Me.Label26.Text = "Tipo pagamento 2:"
        '
        'TipoPagamento2Epson
        '
        Me.TipoPagamento2Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoPagamento2Epson.FormattingEnabled = True
        Me.TipoPagamento2Epson.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.TipoPagamento2Epson.Location = New System.Drawing.Point(592, 78)
        Me.TipoPagamento2Epson.Name = "TipoPagamento2Epson"
        Me.TipoPagamento2Epson.Size = New System.Drawing.Size(50, 23)
        Me.TipoPagamento2Epson.TabIndex = 83
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(648, 80)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 84
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(490, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 15)
        Me.Label25.TabIndex = 85
        Me.Label25.Text = "Descrizione:"
        '
        'DescrizionePagamento2Epson
        '
        Me.DescrizionePagamento2Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizionePagamento2Epson.Location = New System.Drawing.Point(572, 106)
        Me.DescrizionePagamento2Epson.Name = "DescrizionePagamento2Epson"
        Me.DescrizionePagamento2Epson.Size = New System.Drawing.Size(130, 21)
        Me.DescrizionePagamento2Epson.TabIndex = 86
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(490, 137)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(100, 15)
        Me.Label28.TabIndex = 87
        Me.Label28.Text = "Tipo pagamento 3:"
        '
        'TipoPagamento3Epson
        '
        Me.TipoPagamento3Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoPagamento3Epson.FormattingEnabled = True
        Me.TipoPagamento3Epson.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.TipoPagamento3Epson.Location = New System.Drawing.Point(592, 134)
        Me.TipoPagamento3Epson.Name = "TipoPagamento3Epson"
        Me.TipoPagamento3Epson.Size = New System.Drawing.Size(50, 23)
        Me.TipoPagamento3Epson.TabIndex = 88
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(648, 136)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 89
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(490, 165)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 15)
        Me.Label27.TabIndex = 90
        Me.Label27.Text = "Descrizione:"
        '
        'DescrizionePagamento3Epson
        '
        Me.DescrizionePagamento3Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizionePagamento3Epson.Location = New System.Drawing.Point(572, 162)
        Me.DescrizionePagamento3Epson.Name = "DescrizionePagamento3Epson"
        Me.DescrizionePagamento3Epson.Size = New System.Drawing.Size(130, 21)
        Me.DescrizionePagamento3Epson.TabIndex = 91
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(490, 193)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 15)
        Me.Label30.TabIndex = 92
        Me.Label30.Text = "Tipo pagamento 4:"
        '
        'TipoPagamento4Epson
        '
        Me.TipoPagamento4Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoPagamento4Epson.FormattingEnabled = True
        Me.TipoPagamento4Epson.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.TipoPagamento4Epson.Location = New System.Drawing.Point(592, 190)
        Me.TipoPagamento4Epson.Name = "TipoPagamento4Epson"
        Me.TipoPagamento4Epson.Size = New System.Drawing.Size(50, 23)
        Me.TipoPagamento4Epson.TabIndex = 93
        '
        'PictureBox4
        '
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(648, 192)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox4.TabIndex = 94
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(490, 221)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 15)
        Me.Label29.TabIndex = 95
        Me.Label29.Text = "Descrizione:"
        '
        'DescrizionePagamento4Epson
        '
        Me.DescrizionePagamento4Epson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizionePagamento4Epson.Location = New System.Drawing.Point(572, 218)
        Me.DescrizionePagamento4Epson.Name = "DescrizionePagamento4Epson"
        Me.DescrizionePagamento4Epson.Size = New System.Drawing.Size(130, 21)
        Me.DescrizionePagamento4Epson.TabIndex = 96
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.AperturaAutomaticaCassetto)
        Me.GroupBox8.Controls.Add(Me.ProponiImportoRicevuto)
        Me.GroupBox8.Controls.Add(Me.NonInserireRiferimentoDocumento)
        Me.GroupBox8.Controls.Add(Me.AbilitaTastoChiusure)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(6, 356)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(730, 74)
        Me.GroupBox8.TabIndex = 97
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Opzioni"
        '
        'AperturaAutomaticaCassetto
        '
        Me.AperturaAutomaticaCassetto.AutoSize = True
        Me.AperturaAutomaticaCassetto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AperturaAutomaticaCassetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AperturaAutomaticaCassetto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AperturaAutomaticaCassetto.Location = New System.Drawing.Point(10, 22)
        Me.AperturaAutomaticaCassetto.Name = "AperturaAutomaticaCassetto"
        Me.AperturaAutomaticaCassetto.Size = New System.Drawing.Size(220, 19)
        Me.AperturaAutomaticaCassetto.TabIndex = 98
        Me.AperturaAutomaticaCassetto.Text = "Apertura automatica cassetto"
        Me.AperturaAutomaticaCassetto.UseVisualStyleBackColor = True
        '
        'ProponiImportoRicevuto
        '
        Me.ProponiImportoRicevuto.AutoSize = True
        Me.ProponiImportoRicevuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProponiImportoRicevuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProponiImportoRicevuto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ProponiImportoRicevuto.Location = New System.Drawing.Point(10, 46)
        Me.ProponiImportoRicevuto.Name = "ProponiImportoRicevuto"
        Me.ProponiImportoRicevuto.Size = New System.Drawing.Size(220, 19)
        Me.ProponiImportoRicevuto.TabIndex = 99
        Me.ProponiImportoRicevuto.Text = "Proponi importo ricevuto"
        Me.ProponiImportoRicevuto.UseVisualStyleBackColor = True
        '
        'NonInserireRiferimentoDocumento
        '
        Me.NonInserireRiferimentoDocumento.AutoSize = True
        Me.NonInserireRiferimentoDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonInserireRiferimentoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonInserireRiferimentoDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.NonInserireRiferimentoDocumento.Location = New System.Drawing.Point(360, 22)
        Me.NonInserireRiferimentoDocumento.Name = "NonInserireRiferimentoDocumento"
        Me.NonInserireRiferimentoDocumento.Size = New System.Drawing.Size(300, 19)
        Me.NonInserireRiferimentoDocumento.TabIndex = 100
        Me.NonInserireRiferimentoDocumento.Text = "Non inserire il riferimento al documento"
        Me.NonInserireRiferimentoDocumento.UseVisualStyleBackColor = True
        '
        'AbilitaTastoChiusure
        '
        Me.AbilitaTastoChiusure.AutoSize = True
        Me.AbilitaTastoChiusure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaTastoChiusure.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaTastoChiusure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaTastoChiusure.Location = New System.Drawing.Point(360, 46)
        Me.AbilitaTastoChiusure.Name = "AbilitaTastoChiusure"
        Me.AbilitaTastoChiusure.Size = New System.Drawing.Size(300, 19)
        Me.AbilitaTastoChiusure.TabIndex = 101
        Me.AbilitaTastoChiusure.Text = "Abilita tasto chiusura giornaliera"
        Me.AbilitaTastoChiusure.UseVisualStyleBackColor = True
        '
        'ReimpostaConfigurazioniDiDefault
        '
        Me.ReimpostaConfigurazioniDiDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReimpostaConfigurazioniDiDefault.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReimpostaConfigurazioniDiDefault.Location = New System.Drawing.Point(6, 436)
        Me.ReimpostaConfigurazioniDiDefault.Name = "ReimpostaConfigurazioniDiDefault"
        Me.ReimpostaConfigurazioniDiDefault.Size = New System.Drawing.Size(240, 38)
        Me.ReimpostaConfigurazioniDiDefault.TabIndex = 102
        Me.ReimpostaConfigurazioniDiDefault.Text = "Reimposta configurazioni di default"
        Me.ReimpostaConfigurazioniDiDefault.UseVisualStyleBackColor = True
        '
        'Salva
        '
        Me.Salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Salva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Salva.Location = New System.Drawing.Point(536, 436)
        Me.Salva.Name = "Salva"
        Me.Salva.Size = New System.Drawing.Size(200, 38)
        Me.Salva.TabIndex = 103
        Me.Salva.Text = "Salva"
        Me.Salva.UseVisualStyleBackColor = True
        '
        'PageStampaScontrino
        '
        Me.PageStampaScontrino.Controls.Add(Me.Griglia)
        Me.PageStampaScontrino.Controls.Add(Me.StampaScontrino)
        Me.PageStampaScontrino.Location = New System.Drawing.Point(4, 24)
        Me.PageStampaScontrino.Name = "PageStampaScontrino"
        Me.PageStampaScontrino.Padding = New System.Windows.Forms.Padding(3)
        Me.PageStampaScontrino.Size = New System.Drawing.Size(744, 520)
        Me.PageStampaScontrino.TabIndex = 104
        Me.PageStampaScontrino.Text = "Stampa scontrino"
        Me.PageStampaScontrino.UseVisualStyleBackColor = True
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.BackgroundColor = System.Drawing.Color.White
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Griglia.Location = New System.Drawing.Point(6, 6)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.Size = New System.Drawing.Size(730, 452)
        Me.Griglia.TabIndex = 105
        Me.Griglia.TabStop = False
        Me.Griglia.ReadOnly = True
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'StampaScontrino
        '
        Me.StampaScontrino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaScontrino.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaScontrino.Location = New System.Drawing.Point(536, 466)
        Me.StampaScontrino.Name = "StampaScontrino"
        Me.StampaScontrino.Size = New System.Drawing.Size(200, 44)
        Me.StampaScontrino.TabIndex = 106
        Me.StampaScontrino.Text = "Stampa scontrino"
        Me.StampaScontrino.UseVisualStyleBackColor = True
        '
        'Chiudi
        '
        Me.Chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chiudi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chiudi.Location = New System.Drawing.Point(656, 556)
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(100, 38)
        Me.Chiudi.TabIndex = 107
        Me.Chiudi.Text = "Chiudi"
        Me.Chiudi.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        Me.SerialPort1.Handshake = System.IO.Ports.Handshake.XOnXOff
        Me.SerialPort1.WriteTimeout = 3000
        '
        'F_Banco_MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Chiudi
        Me.ClientSize = New System.Drawing.Size(760, 600)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Chiudi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_Banco_MF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Misuratore fiscale"
        Me.TabControl1.ResumeLayout(False)
        Me.PageConfigurazioni.ResumeLayout(False)
        Me.PageConfigurazioni.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBoxMessaggioDiCortesia.ResumeLayout(False)
        Me.GroupBoxMessaggioDiCortesia.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.PageStampaScontrino.ResumeLayout(False)
        Me.PageStampaScontrino.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents PageStampaScontrino As System.Windows.Forms.TabPage
    Friend WithEvents PageConfigurazioni As System.Windows.Forms.TabPage
    Friend WithEvents Chiudi As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SlowControl As System.Windows.Forms.ComboBox
    Friend WithEvents StopBit As System.Windows.Forms.ComboBox
    Friend WithEvents DataBit As System.Windows.Forms.ComboBox
    Friend WithEvents Parita As System.Windows.Forms.ComboBox
    Friend WithEvents BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Porta As System.Windows.Forms.ComboBox
    Friend WithEvents AperturaAutomaticaCassetto As System.Windows.Forms.CheckBox
    Friend WithEvents RepartoPLU7 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU6 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU5 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU4 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU3 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU2 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU1 As System.Windows.Forms.TextBox
    Friend WithEvents CodiceIva1 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva7 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva6 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva5 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva4 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva3 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva2 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva8 As System.Windows.Forms.ComboBox
    Friend WithEvents RepartoPLU8 As System.Windows.Forms.TextBox
    Friend WithEvents CodiceIva10 As System.Windows.Forms.ComboBox
    Friend WithEvents RepartoPLU10 As System.Windows.Forms.TextBox
    Friend WithEvents CodiceIva9 As System.Windows.Forms.ComboBox
    Friend WithEvents RepartoPLU9 As System.Windows.Forms.TextBox
    Friend WithEvents Totalizzatore As System.Windows.Forms.ComboBox
    Friend WithEvents SeparatoreDecimaliQuantita As System.Windows.Forms.ComboBox
    Friend WithEvents SeparatoreDecimaliPrezzo As System.Windows.Forms.ComboBox
    Friend WithEvents ReimpostaConfigurazioniDiDefault As System.Windows.Forms.Button
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents StampaScontrino As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents NonInserireRiferimentoDocumento As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxMessaggioDiCortesia As System.Windows.Forms.GroupBox
    Friend WithEvents Riga1MessaggioCortesia As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Riga2MessaggioCortesia As System.Windows.Forms.TextBox
    Friend WithEvents ProponiImportoRicevuto As System.Windows.Forms.CheckBox
    Friend WithEvents AbilitaTastoChiusure As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents IP As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PortaTCPIP As System.Windows.Forms.ComboBox
    Friend WithEvents MetodoDiComunicazione As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Salva As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SerialeEpson As System.Windows.Forms.TextBox
    Friend WithEvents PortaEpson As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents IPEpson As System.Windows.Forms.TextBox
    Friend WithEvents IvaReparto4Epson As System.Windows.Forms.ComboBox
    Friend WithEvents IvaReparto3Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents IvaReparto2Epson As System.Windows.Forms.ComboBox
    Friend WithEvents IvaReparto1Epson As System.Windows.Forms.ComboBox
    Friend WithEvents OperatoreEpson As System.Windows.Forms.ComboBox
    Friend WithEvents DescrizionePagamento4Epson As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TipoPagamento4Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents DescrizionePagamento3Epson As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TipoPagamento3Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents DescrizionePagamento2Epson As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TipoPagamento2Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents DescrizionePagamento1Epson As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TipoPagamento1Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents IvaReparto5Epson As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents MessaggioFineScontrinoEpson As System.Windows.Forms.TextBox

End Class
