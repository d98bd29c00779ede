<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_RiallineamentoPrezziArticoli
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_RiallineamentoPrezziArticoli))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelArticoli = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.LabelRiallineaPrezzi = New System.Windows.Forms.Label()
        Me.RiallineaPrezzi = New System.Windows.Forms.RadioButton()
        Me.RiallineaListini = New System.Windows.Forms.RadioButton()
        Me.ReimpostaATuttiGliArticoli = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBoxVendita5 = New System.Windows.Forms.GroupBox()
        Me.LabelVendita5 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita5 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita5 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita5 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita5Ivato = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxVendita4 = New System.Windows.Forms.GroupBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita4 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita4 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita4 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita4Ivato = New System.Windows.Forms.RadioButton()
        Me.LabelVendita4 = New System.Windows.Forms.Label()
        Me.GroupBoxVendita3 = New System.Windows.Forms.GroupBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita3 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita3 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita3 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita3Ivato = New System.Windows.Forms.RadioButton()
        Me.LabelVendita3 = New System.Windows.Forms.Label()
        Me.GroupBoxVendita2 = New System.Windows.Forms.GroupBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita2 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita2 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita2 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita2Ivato = New System.Windows.Forms.RadioButton()
        Me.LabelVendita2 = New System.Windows.Forms.Label()
        Me.GroupBoxVendita1 = New System.Windows.Forms.GroupBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita1 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita1 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita1 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita1Ivato = New System.Windows.Forms.RadioButton()
        Me.LabelVendita1 = New System.Windows.Forms.Label()
        Me.GroupBoxAcquisto = New System.Windows.Forms.GroupBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileAcquisto = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoAcquisto = New System.Windows.Forms.PictureBox()
        Me.PredefinitoAcquisto = New System.Windows.Forms.RadioButton()
        Me.PredefinitoAcquistoIvato = New System.Windows.Forms.RadioButton()
        Me.LabelAcquisto = New System.Windows.Forms.Label()
        Me.ImmagineNoPredefinito = New System.Windows.Forms.PictureBox()
        Me.ImmaginePredefinito = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxVendita5.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.ImmagineImponibileVendita5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVendita4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.ImmagineImponibileVendita4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVendita3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.ImmagineImponibileVendita3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVendita2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.ImmagineImponibileVendita2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVendita1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.ImmagineImponibileVendita1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAcquisto.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.ImmagineImponibileAcquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoAcquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineNoPredefinito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmaginePredefinito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelArticoli)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 489)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(374, 47)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'LabelArticoli
        '
        Me.LabelArticoli.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelArticoli.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelArticoli.Location = New System.Drawing.Point(8, 10)
        Me.LabelArticoli.Name = "LabelArticoli"
        Me.LabelArticoli.Size = New System.Drawing.Size(360, 14)
        Me.LabelArticoli.TabIndex = 218
        Me.LabelArticoli.Text = "Articoli totali: "
        Me.LabelArticoli.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 27)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(360, 14)
        Me.ProgressBar1.TabIndex = 217
        '
        'LabelRiallineaPrezzi
        '
        Me.LabelRiallineaPrezzi.AutoSize = True
        Me.LabelRiallineaPrezzi.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiallineaPrezzi.ForeColor = System.Drawing.Color.Maroon
        Me.LabelRiallineaPrezzi.Location = New System.Drawing.Point(488, 127)
        Me.LabelRiallineaPrezzi.Name = "LabelRiallineaPrezzi"
        Me.LabelRiallineaPrezzi.Size = New System.Drawing.Size(322, 60)
        Me.LabelRiallineaPrezzi.TabIndex = 63
        Me.LabelRiallineaPrezzi.Text = "- saranno modificati i prezzi in base " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  all'impostazione di ogni" & _
            " articolo (es. se " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  ""Imponibile"" verranno riallineati i pre" & _
            "zzi " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  ivati in base all'imponibile inserito)."
        '
        'RiallineaPrezzi
        '
        Me.RiallineaPrezzi.AutoSize = True
        Me.RiallineaPrezzi.BackColor = System.Drawing.Color.Transparent
        Me.RiallineaPrezzi.Checked = True
        Me.RiallineaPrezzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RiallineaPrezzi.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiallineaPrezzi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RiallineaPrezzi.Location = New System.Drawing.Point(8, 14)
        Me.RiallineaPrezzi.Name = "RiallineaPrezzi"
        Me.RiallineaPrezzi.Size = New System.Drawing.Size(254, 20)
        Me.RiallineaPrezzi.TabIndex = 62
        Me.RiallineaPrezzi.TabStop = True
        Me.RiallineaPrezzi.Text = "Riallinea ""Prezzi"" automaticamente"
        Me.RiallineaPrezzi.UseVisualStyleBackColor = False
        '
        'RiallineaListini
        '
        Me.RiallineaListini.AutoSize = True
        Me.RiallineaListini.BackColor = System.Drawing.Color.Transparent
        Me.RiallineaListini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RiallineaListini.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiallineaListini.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RiallineaListini.Location = New System.Drawing.Point(8, 53)
        Me.RiallineaListini.Name = "RiallineaListini"
        Me.RiallineaListini.Size = New System.Drawing.Size(255, 20)
        Me.RiallineaListini.TabIndex = 59
        Me.RiallineaListini.Text = "Riallinea ""Prezzi"" in base alle selezioni:"
        Me.RiallineaListini.UseVisualStyleBackColor = False
        '
        'ReimpostaATuttiGliArticoli
        '
        Me.ReimpostaATuttiGliArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReimpostaATuttiGliArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReimpostaATuttiGliArticoli.ForeColor = System.Drawing.Color.Black
        Me.ReimpostaATuttiGliArticoli.Image = CType(resources.GetObject("ReimpostaATuttiGliArticoli.Image"), System.Drawing.Image)
        Me.ReimpostaATuttiGliArticoli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ReimpostaATuttiGliArticoli.Location = New System.Drawing.Point(6, 539)
        Me.ReimpostaATuttiGliArticoli.Name = "ReimpostaATuttiGliArticoli"
        Me.ReimpostaATuttiGliArticoli.Size = New System.Drawing.Size(374, 41)
        Me.ReimpostaATuttiGliArticoli.TabIndex = 56
        Me.ReimpostaATuttiGliArticoli.TabStop = False
        Me.ReimpostaATuttiGliArticoli.Text = "Esegui riallineamento dei prezzi"
        Me.ReimpostaATuttiGliArticoli.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.GroupBoxVendita5)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.GroupBoxVendita4)
        Me.GroupBox2.Controls.Add(Me.RiallineaListini)
        Me.GroupBox2.Controls.Add(Me.GroupBoxVendita3)
        Me.GroupBox2.Controls.Add(Me.RiallineaPrezzi)
        Me.GroupBox2.Controls.Add(Me.GroupBoxVendita2)
        Me.GroupBox2.Controls.Add(Me.GroupBoxVendita1)
        Me.GroupBox2.Controls.Add(Me.GroupBoxAcquisto)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(374, 485)
        Me.GroupBox2.TabIndex = 64
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 446)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(360, 37)
        Me.Label2.TabIndex = 225
        Me.Label2.Text = "N.B. Il risultato di questa funzione è irreversibile, pertanto è consigliato utiliz" & _
            "zarla con attenzione."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxVendita5
        '
        Me.GroupBoxVendita5.Controls.Add(Me.LabelVendita5)
        Me.GroupBoxVendita5.Controls.Add(Me.Panel11)
        Me.GroupBoxVendita5.Enabled = False
        Me.GroupBoxVendita5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxVendita5.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxVendita5.Location = New System.Drawing.Point(26, 383)
        Me.GroupBoxVendita5.Name = "GroupBoxVendita5"
        Me.GroupBoxVendita5.Size = New System.Drawing.Size(319, 60)
        Me.GroupBoxVendita5.TabIndex = 224
        Me.GroupBoxVendita5.TabStop = False
        Me.GroupBoxVendita5.Text = "Listino Vendita 5"
        '
        'LabelVendita5
        '
        Me.LabelVendita5.AutoSize = True
        Me.LabelVendita5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVendita5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVendita5.Location = New System.Drawing.Point(2, 41)
        Me.LabelVendita5.Name = "LabelVendita5"
        Me.LabelVendita5.Size = New System.Drawing.Size(216, 14)
        Me.LabelVendita5.TabIndex = 99
        Me.LabelVendita5.Text = "Riallinea ""Prezzo Ivato"" in base all'imponibile"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel11.Controls.Add(Me.Label56)
        Me.Panel11.Controls.Add(Me.ImmagineImponibileVendita5)
        Me.Panel11.Controls.Add(Me.ImmagineIvatoVendita5)
        Me.Panel11.Controls.Add(Me.PredefinitoVendita5)
        Me.Panel11.Controls.Add(Me.PredefinitoVendita5Ivato)
        Me.Panel11.Location = New System.Drawing.Point(5, 16)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(307, 21)
        Me.Panel11.TabIndex = 93
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(145, 2)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(10, 14)
        Me.Label56.TabIndex = 63
        Me.Label56.Text = "/"
        '
        'ImmagineImponibileVendita5
        '
        Me.ImmagineImponibileVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita5.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita5.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.Image = CType(resources.GetObject("ImmagineImponibileVendita5.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita5.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita5.Name = "ImmagineImponibileVendita5"
        Me.ImmagineImponibileVendita5.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita5.TabIndex = 60
        Me.ImmagineImponibileVendita5.TabStop = False
        '
        'ImmagineIvatoVendita5
        '
        Me.ImmagineIvatoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita5.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita5.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.Image = CType(resources.GetObject("ImmagineIvatoVendita5.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita5.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita5.Name = "ImmagineIvatoVendita5"
        Me.ImmagineIvatoVendita5.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita5.TabIndex = 61
        Me.ImmagineIvatoVendita5.TabStop = False
        '
        'PredefinitoVendita5
        '
        Me.PredefinitoVendita5.AutoSize = True
        Me.PredefinitoVendita5.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita5.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita5.Name = "PredefinitoVendita5"
        Me.PredefinitoVendita5.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita5.TabIndex = 58
        Me.PredefinitoVendita5.Text = "Imponibile"
        Me.PredefinitoVendita5.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita5Ivato
        '
        Me.PredefinitoVendita5Ivato.AutoSize = True
        Me.PredefinitoVendita5Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita5Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita5Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita5Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita5Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita5Ivato.Name = "PredefinitoVendita5Ivato"
        Me.PredefinitoVendita5Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita5Ivato.TabIndex = 59
        Me.PredefinitoVendita5Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita5Ivato.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(23, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 16)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "----------------------------------------------"
        '
        'GroupBoxVendita4
        '
        Me.GroupBoxVendita4.Controls.Add(Me.Panel10)
        Me.GroupBoxVendita4.Controls.Add(Me.LabelVendita4)
        Me.GroupBoxVendita4.Enabled = False
        Me.GroupBoxVendita4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxVendita4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxVendita4.Location = New System.Drawing.Point(26, 322)
        Me.GroupBoxVendita4.Name = "GroupBoxVendita4"
        Me.GroupBoxVendita4.Size = New System.Drawing.Size(319, 60)
        Me.GroupBoxVendita4.TabIndex = 223
        Me.GroupBoxVendita4.TabStop = False
        Me.GroupBoxVendita4.Text = "Listino Vendita 4"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel10.Controls.Add(Me.Label55)
        Me.Panel10.Controls.Add(Me.ImmagineImponibileVendita4)
        Me.Panel10.Controls.Add(Me.ImmagineIvatoVendita4)
        Me.Panel10.Controls.Add(Me.PredefinitoVendita4)
        Me.Panel10.Controls.Add(Me.PredefinitoVendita4Ivato)
        Me.Panel10.Location = New System.Drawing.Point(5, 16)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(307, 21)
        Me.Panel10.TabIndex = 92
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(145, 2)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(10, 14)
        Me.Label55.TabIndex = 63
        Me.Label55.Text = "/"
        '
        'ImmagineImponibileVendita4
        '
        Me.ImmagineImponibileVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita4.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita4.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.Image = CType(resources.GetObject("ImmagineImponibileVendita4.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita4.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita4.Name = "ImmagineImponibileVendita4"
        Me.ImmagineImponibileVendita4.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita4.TabIndex = 60
        Me.ImmagineImponibileVendita4.TabStop = False
        '
        'ImmagineIvatoVendita4
        '
        Me.ImmagineIvatoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita4.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita4.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.Image = CType(resources.GetObject("ImmagineIvatoVendita4.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita4.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita4.Name = "ImmagineIvatoVendita4"
        Me.ImmagineIvatoVendita4.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita4.TabIndex = 61
        Me.ImmagineIvatoVendita4.TabStop = False
        '
        'PredefinitoVendita4
        '
        Me.PredefinitoVendita4.AutoSize = True
        Me.PredefinitoVendita4.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita4.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita4.Name = "PredefinitoVendita4"
        Me.PredefinitoVendita4.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita4.TabIndex = 58
        Me.PredefinitoVendita4.Text = "Imponibile"
        Me.PredefinitoVendita4.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita4Ivato
        '
        Me.PredefinitoVendita4Ivato.AutoSize = True
        Me.PredefinitoVendita4Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita4Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita4Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita4Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita4Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita4Ivato.Name = "PredefinitoVendita4Ivato"
        Me.PredefinitoVendita4Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita4Ivato.TabIndex = 59
        Me.PredefinitoVendita4Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita4Ivato.UseVisualStyleBackColor = False
        '
        'LabelVendita4
        '
        Me.LabelVendita4.AutoSize = True
        Me.LabelVendita4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVendita4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVendita4.Location = New System.Drawing.Point(2, 41)
        Me.LabelVendita4.Name = "LabelVendita4"
        Me.LabelVendita4.Size = New System.Drawing.Size(216, 14)
        Me.LabelVendita4.TabIndex = 98
        Me.LabelVendita4.Text = "Riallinea ""Prezzo Ivato"" in base all'imponibile"
        '
        'GroupBoxVendita3
        '
        Me.GroupBoxVendita3.Controls.Add(Me.Panel9)
        Me.GroupBoxVendita3.Controls.Add(Me.LabelVendita3)
        Me.GroupBoxVendita3.Enabled = False
        Me.GroupBoxVendita3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxVendita3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxVendita3.Location = New System.Drawing.Point(26, 261)
        Me.GroupBoxVendita3.Name = "GroupBoxVendita3"
        Me.GroupBoxVendita3.Size = New System.Drawing.Size(319, 60)
        Me.GroupBoxVendita3.TabIndex = 222
        Me.GroupBoxVendita3.TabStop = False
        Me.GroupBoxVendita3.Text = "Listino Vendita 3"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel9.Controls.Add(Me.Label54)
        Me.Panel9.Controls.Add(Me.ImmagineImponibileVendita3)
        Me.Panel9.Controls.Add(Me.ImmagineIvatoVendita3)
        Me.Panel9.Controls.Add(Me.PredefinitoVendita3)
        Me.Panel9.Controls.Add(Me.PredefinitoVendita3Ivato)
        Me.Panel9.Location = New System.Drawing.Point(5, 16)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(307, 21)
        Me.Panel9.TabIndex = 91
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(145, 2)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(10, 14)
        Me.Label54.TabIndex = 63
        Me.Label54.Text = "/"
        '
        'ImmagineImponibileVendita3
        '
        Me.ImmagineImponibileVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita3.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita3.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.Image = CType(resources.GetObject("ImmagineImponibileVendita3.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita3.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita3.Name = "ImmagineImponibileVendita3"
        Me.ImmagineImponibileVendita3.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita3.TabIndex = 60
        Me.ImmagineImponibileVendita3.TabStop = False
        '
        'ImmagineIvatoVendita3
        '
        Me.ImmagineIvatoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita3.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita3.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.Image = CType(resources.GetObject("ImmagineIvatoVendita3.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita3.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita3.Name = "ImmagineIvatoVendita3"
        Me.ImmagineIvatoVendita3.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita3.TabIndex = 61
        Me.ImmagineIvatoVendita3.TabStop = False
        '
        'PredefinitoVendita3
        '
        Me.PredefinitoVendita3.AutoSize = True
        Me.PredefinitoVendita3.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita3.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita3.Name = "PredefinitoVendita3"
        Me.PredefinitoVendita3.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita3.TabIndex = 58
        Me.PredefinitoVendita3.Text = "Imponibile"
        Me.PredefinitoVendita3.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita3Ivato
        '
        Me.PredefinitoVendita3Ivato.AutoSize = True
        Me.PredefinitoVendita3Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita3Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita3Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita3Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita3Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita3Ivato.Name = "PredefinitoVendita3Ivato"
        Me.PredefinitoVendita3Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita3Ivato.TabIndex = 59
        Me.PredefinitoVendita3Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita3Ivato.UseVisualStyleBackColor = False
        '
        'LabelVendita3
        '
        Me.LabelVendita3.AutoSize = True
        Me.LabelVendita3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVendita3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVendita3.Location = New System.Drawing.Point(2, 41)
        Me.LabelVendita3.Name = "LabelVendita3"
        Me.LabelVendita3.Size = New System.Drawing.Size(216, 14)
        Me.LabelVendita3.TabIndex = 97
        Me.LabelVendita3.Text = "Riallinea ""Prezzo Ivato"" in base all'imponibile"
        '
        'GroupBoxVendita2
        '
        Me.GroupBoxVendita2.Controls.Add(Me.Panel8)
        Me.GroupBoxVendita2.Controls.Add(Me.LabelVendita2)
        Me.GroupBoxVendita2.Enabled = False
        Me.GroupBoxVendita2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxVendita2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxVendita2.Location = New System.Drawing.Point(26, 200)
        Me.GroupBoxVendita2.Name = "GroupBoxVendita2"
        Me.GroupBoxVendita2.Size = New System.Drawing.Size(319, 60)
        Me.GroupBoxVendita2.TabIndex = 221
        Me.GroupBoxVendita2.TabStop = False
        Me.GroupBoxVendita2.Text = "Listino Vendita 2"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel8.Controls.Add(Me.Label53)
        Me.Panel8.Controls.Add(Me.ImmagineImponibileVendita2)
        Me.Panel8.Controls.Add(Me.ImmagineIvatoVendita2)
        Me.Panel8.Controls.Add(Me.PredefinitoVendita2)
        Me.Panel8.Controls.Add(Me.PredefinitoVendita2Ivato)
        Me.Panel8.Location = New System.Drawing.Point(5, 16)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(307, 21)
        Me.Panel8.TabIndex = 90
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(145, 2)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(10, 14)
        Me.Label53.TabIndex = 63
        Me.Label53.Text = "/"
        '
        'ImmagineImponibileVendita2
        '
        Me.ImmagineImponibileVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita2.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita2.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.Image = CType(resources.GetObject("ImmagineImponibileVendita2.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita2.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita2.Name = "ImmagineImponibileVendita2"
        Me.ImmagineImponibileVendita2.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita2.TabIndex = 60
        Me.ImmagineImponibileVendita2.TabStop = False
        '
        'ImmagineIvatoVendita2
        '
        Me.ImmagineIvatoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita2.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita2.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.Image = CType(resources.GetObject("ImmagineIvatoVendita2.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita2.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita2.Name = "ImmagineIvatoVendita2"
        Me.ImmagineIvatoVendita2.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita2.TabIndex = 61
        Me.ImmagineIvatoVendita2.TabStop = False
        '
        'PredefinitoVendita2
        '
        Me.PredefinitoVendita2.AutoSize = True
        Me.PredefinitoVendita2.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita2.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita2.Name = "PredefinitoVendita2"
        Me.PredefinitoVendita2.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita2.TabIndex = 58
        Me.PredefinitoVendita2.Text = "Imponibile"
        Me.PredefinitoVendita2.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita2Ivato
        '
        Me.PredefinitoVendita2Ivato.AutoSize = True
        Me.PredefinitoVendita2Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita2Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita2Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita2Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita2Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita2Ivato.Name = "PredefinitoVendita2Ivato"
        Me.PredefinitoVendita2Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita2Ivato.TabIndex = 59
        Me.PredefinitoVendita2Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita2Ivato.UseVisualStyleBackColor = False
        '
        'LabelVendita2
        '
        Me.LabelVendita2.AutoSize = True
        Me.LabelVendita2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVendita2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVendita2.Location = New System.Drawing.Point(2, 41)
        Me.LabelVendita2.Name = "LabelVendita2"
        Me.LabelVendita2.Size = New System.Drawing.Size(216, 14)
        Me.LabelVendita2.TabIndex = 96
        Me.LabelVendita2.Text = "Riallinea ""Prezzo Ivato"" in base all'imponibile"
        '
        'GroupBoxVendita1
        '
        Me.GroupBoxVendita1.Controls.Add(Me.Panel7)
        Me.GroupBoxVendita1.Controls.Add(Me.LabelVendita1)
        Me.GroupBoxVendita1.Enabled = False
        Me.GroupBoxVendita1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxVendita1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxVendita1.Location = New System.Drawing.Point(26, 139)
        Me.GroupBoxVendita1.Name = "GroupBoxVendita1"
        Me.GroupBoxVendita1.Size = New System.Drawing.Size(319, 60)
        Me.GroupBoxVendita1.TabIndex = 220
        Me.GroupBoxVendita1.TabStop = False
        Me.GroupBoxVendita1.Text = "Listino Vendita 1"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel7.Controls.Add(Me.Label52)
        Me.Panel7.Controls.Add(Me.ImmagineImponibileVendita1)
        Me.Panel7.Controls.Add(Me.ImmagineIvatoVendita1)
        Me.Panel7.Controls.Add(Me.PredefinitoVendita1)
        Me.Panel7.Controls.Add(Me.PredefinitoVendita1Ivato)
        Me.Panel7.Location = New System.Drawing.Point(5, 16)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(307, 21)
        Me.Panel7.TabIndex = 89
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(145, 2)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(10, 14)
        Me.Label52.TabIndex = 63
        Me.Label52.Text = "/"
        '
        'ImmagineImponibileVendita1
        '
        Me.ImmagineImponibileVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita1.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita1.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.Image = CType(resources.GetObject("ImmagineImponibileVendita1.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita1.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita1.Name = "ImmagineImponibileVendita1"
        Me.ImmagineImponibileVendita1.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita1.TabIndex = 60
        Me.ImmagineImponibileVendita1.TabStop = False
        '
        'ImmagineIvatoVendita1
        '
        Me.ImmagineIvatoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita1.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita1.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.Image = CType(resources.GetObject("ImmagineIvatoVendita1.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita1.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita1.Name = "ImmagineIvatoVendita1"
        Me.ImmagineIvatoVendita1.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita1.TabIndex = 61
        Me.ImmagineIvatoVendita1.TabStop = False
        '
        'PredefinitoVendita1
        '
        Me.PredefinitoVendita1.AutoSize = True
        Me.PredefinitoVendita1.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita1.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita1.Name = "PredefinitoVendita1"
        Me.PredefinitoVendita1.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita1.TabIndex = 58
        Me.PredefinitoVendita1.Text = "Imponibile"
        Me.PredefinitoVendita1.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita1Ivato
        '
        Me.PredefinitoVendita1Ivato.AutoSize = True
        Me.PredefinitoVendita1Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita1Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita1Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita1Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita1Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita1Ivato.Name = "PredefinitoVendita1Ivato"
        Me.PredefinitoVendita1Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita1Ivato.TabIndex = 59
        Me.PredefinitoVendita1Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita1Ivato.UseVisualStyleBackColor = False
        '
        'LabelVendita1
        '
        Me.LabelVendita1.AutoSize = True
        Me.LabelVendita1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVendita1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVendita1.Location = New System.Drawing.Point(2, 41)
        Me.LabelVendita1.Name = "LabelVendita1"
        Me.LabelVendita1.Size = New System.Drawing.Size(216, 14)
        Me.LabelVendita1.TabIndex = 95
        Me.LabelVendita1.Text = "Riallinea ""Prezzo Ivato"" in base all'imponibile"
        '
        'GroupBoxAcquisto
        '
        Me.GroupBoxAcquisto.Controls.Add(Me.Panel5)
        Me.GroupBoxAcquisto.Controls.Add(Me.LabelAcquisto)
        Me.GroupBoxAcquisto.Enabled = False
        Me.GroupBoxAcquisto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAcquisto.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxAcquisto.Location = New System.Drawing.Point(26, 78)
        Me.GroupBoxAcquisto.Name = "GroupBoxAcquisto"
        Me.GroupBoxAcquisto.Size = New System.Drawing.Size(319, 60)
        Me.GroupBoxAcquisto.TabIndex = 219
        Me.GroupBoxAcquisto.TabStop = False
        Me.GroupBoxAcquisto.Text = "Listino Acquisto"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.ImmagineImponibileAcquisto)
        Me.Panel5.Controls.Add(Me.ImmagineIvatoAcquisto)
        Me.Panel5.Controls.Add(Me.PredefinitoAcquisto)
        Me.Panel5.Controls.Add(Me.PredefinitoAcquistoIvato)
        Me.Panel5.Location = New System.Drawing.Point(5, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(307, 21)
        Me.Panel5.TabIndex = 88
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(145, 2)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(10, 14)
        Me.Label51.TabIndex = 62
        Me.Label51.Text = "/"
        '
        'ImmagineImponibileAcquisto
        '
        Me.ImmagineImponibileAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileAcquisto.ErrorImage = CType(resources.GetObject("ImmagineImponibileAcquisto.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileAcquisto.Image = CType(resources.GetObject("ImmagineImponibileAcquisto.Image"), System.Drawing.Image)
        Me.ImmagineImponibileAcquisto.InitialImage = CType(resources.GetObject("ImmagineImponibileAcquisto.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileAcquisto.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileAcquisto.Name = "ImmagineImponibileAcquisto"
        Me.ImmagineImponibileAcquisto.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileAcquisto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileAcquisto.TabIndex = 60
        Me.ImmagineImponibileAcquisto.TabStop = False
        '
        'ImmagineIvatoAcquisto
        '
        Me.ImmagineIvatoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoAcquisto.ErrorImage = CType(resources.GetObject("ImmagineIvatoAcquisto.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoAcquisto.Image = CType(resources.GetObject("ImmagineIvatoAcquisto.Image"), System.Drawing.Image)
        Me.ImmagineIvatoAcquisto.InitialImage = CType(resources.GetObject("ImmagineIvatoAcquisto.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoAcquisto.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoAcquisto.Name = "ImmagineIvatoAcquisto"
        Me.ImmagineIvatoAcquisto.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoAcquisto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoAcquisto.TabIndex = 61
        Me.ImmagineIvatoAcquisto.TabStop = False
        '
        'PredefinitoAcquisto
        '
        Me.PredefinitoAcquisto.AutoSize = True
        Me.PredefinitoAcquisto.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoAcquisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoAcquisto.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoAcquisto.Name = "PredefinitoAcquisto"
        Me.PredefinitoAcquisto.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoAcquisto.TabIndex = 58
        Me.PredefinitoAcquisto.Text = "Imponibile"
        Me.PredefinitoAcquisto.UseVisualStyleBackColor = False
        '
        'PredefinitoAcquistoIvato
        '
        Me.PredefinitoAcquistoIvato.AutoSize = True
        Me.PredefinitoAcquistoIvato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoAcquistoIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoAcquistoIvato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoAcquistoIvato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoAcquistoIvato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoAcquistoIvato.Name = "PredefinitoAcquistoIvato"
        Me.PredefinitoAcquistoIvato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoAcquistoIvato.TabIndex = 59
        Me.PredefinitoAcquistoIvato.Text = "Prezzo Ivato"
        Me.PredefinitoAcquistoIvato.UseVisualStyleBackColor = False
        '
        'LabelAcquisto
        '
        Me.LabelAcquisto.AutoSize = True
        Me.LabelAcquisto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAcquisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAcquisto.Location = New System.Drawing.Point(2, 41)
        Me.LabelAcquisto.Name = "LabelAcquisto"
        Me.LabelAcquisto.Size = New System.Drawing.Size(216, 14)
        Me.LabelAcquisto.TabIndex = 94
        Me.LabelAcquisto.Text = "Riallinea ""Prezzo Ivato"" in base all'imponibile"
        '
        'ImmagineNoPredefinito
        '
        Me.ImmagineNoPredefinito.ErrorImage = CType(resources.GetObject("ImmagineNoPredefinito.ErrorImage"), System.Drawing.Image)
        Me.ImmagineNoPredefinito.Image = CType(resources.GetObject("ImmagineNoPredefinito.Image"), System.Drawing.Image)
        Me.ImmagineNoPredefinito.InitialImage = CType(resources.GetObject("ImmagineNoPredefinito.InitialImage"), System.Drawing.Image)
        Me.ImmagineNoPredefinito.Location = New System.Drawing.Point(549, 37)
        Me.ImmagineNoPredefinito.Name = "ImmagineNoPredefinito"
        Me.ImmagineNoPredefinito.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineNoPredefinito.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineNoPredefinito.TabIndex = 218
        Me.ImmagineNoPredefinito.TabStop = False
        '
        'ImmaginePredefinito
        '
        Me.ImmaginePredefinito.ErrorImage = CType(resources.GetObject("ImmaginePredefinito.ErrorImage"), System.Drawing.Image)
        Me.ImmaginePredefinito.Image = CType(resources.GetObject("ImmaginePredefinito.Image"), System.Drawing.Image)
        Me.ImmaginePredefinito.InitialImage = CType(resources.GetObject("ImmaginePredefinito.InitialImage"), System.Drawing.Image)
        Me.ImmaginePredefinito.Location = New System.Drawing.Point(523, 37)
        Me.ImmaginePredefinito.Name = "ImmaginePredefinito"
        Me.ImmaginePredefinito.Size = New System.Drawing.Size(16, 16)
        Me.ImmaginePredefinito.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmaginePredefinito.TabIndex = 217
        Me.ImmaginePredefinito.TabStop = False
        '
        'F_RiallineamentoPrezziArticoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(387, 587)
        Me.Controls.Add(Me.ImmagineNoPredefinito)
        Me.Controls.Add(Me.ImmaginePredefinito)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ReimpostaATuttiGliArticoli)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelRiallineaPrezzi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_RiallineamentoPrezziArticoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Riallineamento Prezzi Articoli"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxVendita5.ResumeLayout(False)
        Me.GroupBoxVendita5.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.ImmagineImponibileVendita5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVendita4.ResumeLayout(False)
        Me.GroupBoxVendita4.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.ImmagineImponibileVendita4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVendita3.ResumeLayout(False)
        Me.GroupBoxVendita3.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.ImmagineImponibileVendita3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVendita2.ResumeLayout(False)
        Me.GroupBoxVendita2.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.ImmagineImponibileVendita2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVendita1.ResumeLayout(False)
        Me.GroupBoxVendita1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.ImmagineImponibileVendita1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAcquisto.ResumeLayout(False)
        Me.GroupBoxAcquisto.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.ImmagineImponibileAcquisto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoAcquisto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineNoPredefinito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmaginePredefinito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RiallineaListini As System.Windows.Forms.RadioButton
    Friend WithEvents ReimpostaATuttiGliArticoli As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelArticoli As System.Windows.Forms.Label
    Friend WithEvents LabelRiallineaPrezzi As System.Windows.Forms.Label
    Friend WithEvents RiallineaPrezzi As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ImmagineImponibileAcquisto As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineIvatoAcquisto As System.Windows.Forms.PictureBox
    Friend WithEvents PredefinitoAcquisto As System.Windows.Forms.RadioButton
    Friend WithEvents PredefinitoAcquistoIvato As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ImmagineImponibileVendita1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineIvatoVendita1 As System.Windows.Forms.PictureBox
    Friend WithEvents PredefinitoVendita1 As System.Windows.Forms.RadioButton
    Friend WithEvents PredefinitoVendita1Ivato As System.Windows.Forms.RadioButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ImmagineImponibileVendita2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineIvatoVendita2 As System.Windows.Forms.PictureBox
    Friend WithEvents PredefinitoVendita2 As System.Windows.Forms.RadioButton
    Friend WithEvents PredefinitoVendita2Ivato As System.Windows.Forms.RadioButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents ImmagineImponibileVendita3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineIvatoVendita3 As System.Windows.Forms.PictureBox
    Friend WithEvents PredefinitoVendita3 As System.Windows.Forms.RadioButton
    Friend WithEvents PredefinitoVendita3Ivato As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ImmagineImponibileVendita4 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineIvatoVendita4 As System.Windows.Forms.PictureBox
    Friend WithEvents PredefinitoVendita4 As System.Windows.Forms.RadioButton
    Friend WithEvents PredefinitoVendita4Ivato As System.Windows.Forms.RadioButton
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents ImmagineImponibileVendita5 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineIvatoVendita5 As System.Windows.Forms.PictureBox
    Friend WithEvents PredefinitoVendita5 As System.Windows.Forms.RadioButton
    Friend WithEvents PredefinitoVendita5Ivato As System.Windows.Forms.RadioButton
    Friend WithEvents ImmagineNoPredefinito As System.Windows.Forms.PictureBox
    Friend WithEvents ImmaginePredefinito As System.Windows.Forms.PictureBox
    Friend WithEvents LabelVendita5 As System.Windows.Forms.Label
    Friend WithEvents LabelVendita4 As System.Windows.Forms.Label
    Friend WithEvents LabelVendita3 As System.Windows.Forms.Label
    Friend WithEvents LabelVendita2 As System.Windows.Forms.Label
    Friend WithEvents LabelVendita1 As System.Windows.Forms.Label
    Friend WithEvents LabelAcquisto As System.Windows.Forms.Label
    Friend WithEvents GroupBoxVendita5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxVendita4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxVendita3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxVendita2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxVendita1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxAcquisto As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
