<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Banco_SubTotale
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Banco_SubTotale))
        Me.Resto = New System.Windows.Forms.Label()
        Me.Totale = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Importo = New System.Windows.Forms.TextBox()
        Me.BackSpace = New System.Windows.Forms.Button()
        Me.CL = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tasto9 = New System.Windows.Forms.Button()
        Me.Tasto6 = New System.Windows.Forms.Button()
        Me.Tasto3 = New System.Windows.Forms.Button()
        Me.Tasto8 = New System.Windows.Forms.Button()
        Me.Tasto5 = New System.Windows.Forms.Button()
        Me.Tasto2 = New System.Windows.Forms.Button()
        Me.TastoVirgola = New System.Windows.Forms.Button()
        Me.Tasto7 = New System.Windows.Forms.Button()
        Me.Tasto4 = New System.Windows.Forms.Button()
        Me.Tasto1 = New System.Windows.Forms.Button()
        Me.Tasto0 = New System.Windows.Forms.Button()
        Me.Cassa = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.InserisciScontoAbbuono = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxImporto = New System.Windows.Forms.GroupBox()
        Me.ImmagineInserisci1 = New System.Windows.Forms.PictureBox()
        Me.ImmagineInserisci0 = New System.Windows.Forms.PictureBox()
        Me.CodiceIva = New System.Windows.Forms.ComboBox()
        Me.Chiudi = New System.Windows.Forms.Button()
        Me.GroupBoxPagamento = New System.Windows.Forms.GroupBox()
        Me.CodicePagamento = New System.Windows.Forms.TextBox()
        Me.Pagamento = New System.Windows.Forms.ComboBox()
        Me.GroupBoxInserisciScontoAbbuono = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AbilitaAbbuono = New System.Windows.Forms.RadioButton()
        Me.AbilitaSconto = New System.Windows.Forms.RadioButton()
        Me.Abbuono = New System.Windows.Forms.TextBox()
        Me.Sconto = New System.Windows.Forms.TextBox()
        Me.GroupBoxPagamentoScontrino = New System.Windows.Forms.GroupBox()
        Me.PagamentoScontrino = New System.Windows.Forms.ComboBox()
        Me.GroupBoxCreazioneDocumentoInCorso = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ProgressBarDocumento = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ModificaPartitaIva = New System.Windows.Forms.PictureBox()
        Me.PartitaIvaCodiceFiscale = New System.Windows.Forms.Label()
        Me.CancellaPartitaIva = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ModificaCodiceLotteria = New System.Windows.Forms.PictureBox()
        Me.CodiceLotteria = New System.Windows.Forms.Label()
        Me.CancellaCodiceLotteria = New System.Windows.Forms.PictureBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxImporto.SuspendLayout()
        CType(Me.ImmagineInserisci1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineInserisci0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPagamento.SuspendLayout()
        Me.GroupBoxInserisciScontoAbbuono.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxPagamentoScontrino.SuspendLayout()
        Me.GroupBoxCreazioneDocumentoInCorso.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.ModificaPartitaIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancellaPartitaIva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.ModificaCodiceLotteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancellaCodiceLotteria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Resto
        '
        Me.Resto.BackColor = System.Drawing.Color.White
        Me.Resto.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Resto.ForeColor = System.Drawing.Color.Red
        Me.Resto.Location = New System.Drawing.Point(195, 44)
        Me.Resto.Name = "Resto"
        Me.Resto.Size = New System.Drawing.Size(196, 31)
        Me.Resto.TabIndex = 191
        Me.Resto.Text = "Res"
        Me.Resto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Totale
        '
        Me.Totale.BackColor = System.Drawing.Color.White
        Me.Totale.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Totale.Location = New System.Drawing.Point(195, 11)
        Me.Totale.Name = "Totale"
        Me.Totale.Size = New System.Drawing.Size(196, 31)
        Me.Totale.TabIndex = 190
        Me.Totale.Text = "Tot."
        Me.Totale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(55, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 28)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "IMPORTO:"
        '
        'Importo
        '
        Me.Importo.BackColor = System.Drawing.Color.White
        Me.Importo.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Importo.Location = New System.Drawing.Point(195, 15)
        Me.Importo.MaxLength = 8
        Me.Importo.Name = "Importo"
        Me.Importo.Size = New System.Drawing.Size(196, 35)
        Me.Importo.TabIndex = 0
        Me.Importo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BackSpace
        '
        Me.BackSpace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackSpace.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackSpace.Location = New System.Drawing.Point(195, 67)
        Me.BackSpace.Name = "BackSpace"
        Me.BackSpace.Size = New System.Drawing.Size(196, 48)
        Me.BackSpace.TabIndex = 187
        Me.BackSpace.TabStop = False
        Me.BackSpace.Text = "< BACK"
        Me.BackSpace.UseVisualStyleBackColor = True
        '
        'CL
        '
        Me.CL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CL.Location = New System.Drawing.Point(195, 13)
        Me.CL.Name = "CL"
        Me.CL.Size = New System.Drawing.Size(196, 48)
        Me.CL.TabIndex = 186
        Me.CL.TabStop = False
        Me.CL.Text = "CL"
        Me.CL.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(86, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 28)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "RESTO:"
        '
        'Tasto9
        '
        Me.Tasto9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto9.Location = New System.Drawing.Point(132, 13)
        Me.Tasto9.Name = "Tasto9"
        Me.Tasto9.Size = New System.Drawing.Size(57, 48)
        Me.Tasto9.TabIndex = 183
        Me.Tasto9.TabStop = False
        Me.Tasto9.Text = "9"
        Me.Tasto9.UseVisualStyleBackColor = True
        '
        'Tasto6
        '
        Me.Tasto6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto6.Location = New System.Drawing.Point(132, 67)
        Me.Tasto6.Name = "Tasto6"
        Me.Tasto6.Size = New System.Drawing.Size(57, 48)
        Me.Tasto6.TabIndex = 182
        Me.Tasto6.TabStop = False
        Me.Tasto6.Text = "6"
        Me.Tasto6.UseVisualStyleBackColor = True
        '
        'Tasto3
        '
        Me.Tasto3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto3.Location = New System.Drawing.Point(132, 121)
        Me.Tasto3.Name = "Tasto3"
        Me.Tasto3.Size = New System.Drawing.Size(57, 48)
        Me.Tasto3.TabIndex = 181
        Me.Tasto3.TabStop = False
        Me.Tasto3.Text = "3"
        Me.Tasto3.UseVisualStyleBackColor = True
        '
        'Tasto8
        '
        Me.Tasto8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto8.Location = New System.Drawing.Point(69, 13)
        Me.Tasto8.Name = "Tasto8"
        Me.Tasto8.Size = New System.Drawing.Size(57, 48)
        Me.Tasto8.TabIndex = 180
        Me.Tasto8.TabStop = False
        Me.Tasto8.Text = "8"
        Me.Tasto8.UseVisualStyleBackColor = True
        '
        'Tasto5
        '
        Me.Tasto5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto5.Location = New System.Drawing.Point(69, 67)
        Me.Tasto5.Name = "Tasto5"
        Me.Tasto5.Size = New System.Drawing.Size(57, 48)
        Me.Tasto5.TabIndex = 179
        Me.Tasto5.TabStop = False
        Me.Tasto5.Text = "5"
        Me.Tasto5.UseVisualStyleBackColor = True
        '
        'Tasto2
        '
        Me.Tasto2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto2.Location = New System.Drawing.Point(69, 121)
        Me.Tasto2.Name = "Tasto2"
        Me.Tasto2.Size = New System.Drawing.Size(57, 48)
        Me.Tasto2.TabIndex = 178
        Me.Tasto2.TabStop = False
        Me.Tasto2.Text = "2"
        Me.Tasto2.UseVisualStyleBackColor = True
        '
        'TastoVirgola
        '
        Me.TastoVirgola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TastoVirgola.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TastoVirgola.Location = New System.Drawing.Point(132, 175)
        Me.TastoVirgola.Name = "TastoVirgola"
        Me.TastoVirgola.Size = New System.Drawing.Size(57, 48)
        Me.TastoVirgola.TabIndex = 177
        Me.TastoVirgola.TabStop = False
        Me.TastoVirgola.Text = ","
        Me.TastoVirgola.UseVisualStyleBackColor = True
        '
        'Tasto7
        '
        Me.Tasto7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto7.Location = New System.Drawing.Point(6, 13)
        Me.Tasto7.Name = "Tasto7"
        Me.Tasto7.Size = New System.Drawing.Size(57, 48)
        Me.Tasto7.TabIndex = 176
        Me.Tasto7.TabStop = False
        Me.Tasto7.Text = "7"
        Me.Tasto7.UseVisualStyleBackColor = True
        '
        'Tasto4
        '
        Me.Tasto4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto4.Location = New System.Drawing.Point(6, 67)
        Me.Tasto4.Name = "Tasto4"
        Me.Tasto4.Size = New System.Drawing.Size(57, 48)
        Me.Tasto4.TabIndex = 175
        Me.Tasto4.TabStop = False
        Me.Tasto4.Text = "4"
        Me.Tasto4.UseVisualStyleBackColor = True
        '
        'Tasto1
        '
        Me.Tasto1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto1.Location = New System.Drawing.Point(6, 121)
        Me.Tasto1.Name = "Tasto1"
        Me.Tasto1.Size = New System.Drawing.Size(57, 48)
        Me.Tasto1.TabIndex = 174
        Me.Tasto1.TabStop = False
        Me.Tasto1.Text = "1"
        Me.Tasto1.UseVisualStyleBackColor = True
        '
        'Tasto0
        '
        Me.Tasto0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto0.Location = New System.Drawing.Point(6, 175)
        Me.Tasto0.Name = "Tasto0"
        Me.Tasto0.Size = New System.Drawing.Size(120, 48)
        Me.Tasto0.TabIndex = 173
        Me.Tasto0.TabStop = False
        Me.Tasto0.Text = "0"
        Me.Tasto0.UseVisualStyleBackColor = True
        '
        'Cassa
        '
        Me.Cassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cassa.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cassa.Image = CType(resources.GetObject("Cassa.Image"), System.Drawing.Image)
        Me.Cassa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cassa.Location = New System.Drawing.Point(195, 121)
        Me.Cassa.Name = "Cassa"
        Me.Cassa.Size = New System.Drawing.Size(196, 102)
        Me.Cassa.TabIndex = 172
        Me.Cassa.TabStop = False
        Me.Cassa.Text = "CASSA"
        Me.Cassa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cassa.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(75, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 28)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "TOTALE:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.InserisciScontoAbbuono)
        Me.GroupBox2.Controls.Add(Me.Totale)
        Me.GroupBox2.Controls.Add(Me.Resto)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(399, 83)
        Me.GroupBox2.TabIndex = 192
        Me.GroupBox2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(10, 66)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(60, 4)
        Me.Panel4.TabIndex = 219
        '
        'InserisciScontoAbbuono
        '
        Me.InserisciScontoAbbuono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciScontoAbbuono.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciScontoAbbuono.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InserisciScontoAbbuono.Location = New System.Drawing.Point(7, 18)
        Me.InserisciScontoAbbuono.Name = "InserisciScontoAbbuono"
        Me.InserisciScontoAbbuono.Size = New System.Drawing.Size(65, 52)
        Me.InserisciScontoAbbuono.TabIndex = 218
        Me.InserisciScontoAbbuono.Text = "Apri Sconto / Abbuono"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CL)
        Me.GroupBox3.Controls.Add(Me.Cassa)
        Me.GroupBox3.Controls.Add(Me.Tasto0)
        Me.GroupBox3.Controls.Add(Me.Tasto1)
        Me.GroupBox3.Controls.Add(Me.BackSpace)
        Me.GroupBox3.Controls.Add(Me.Tasto4)
        Me.GroupBox3.Controls.Add(Me.Tasto7)
        Me.GroupBox3.Controls.Add(Me.Tasto9)
        Me.GroupBox3.Controls.Add(Me.TastoVirgola)
        Me.GroupBox3.Controls.Add(Me.Tasto6)
        Me.GroupBox3.Controls.Add(Me.Tasto2)
        Me.GroupBox3.Controls.Add(Me.Tasto3)
        Me.GroupBox3.Controls.Add(Me.Tasto5)
        Me.GroupBox3.Controls.Add(Me.Tasto8)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 349)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(399, 230)
        Me.GroupBox3.TabIndex = 193
        Me.GroupBox3.TabStop = False
        '
        'GroupBoxImporto
        '
        Me.GroupBoxImporto.Controls.Add(Me.ImmagineInserisci1)
        Me.GroupBoxImporto.Controls.Add(Me.ImmagineInserisci0)
        Me.GroupBoxImporto.Controls.Add(Me.Importo)
        Me.GroupBoxImporto.Controls.Add(Me.Label3)
        Me.GroupBoxImporto.Location = New System.Drawing.Point(5, 84)
        Me.GroupBoxImporto.Name = "GroupBoxImporto"
        Me.GroupBoxImporto.Size = New System.Drawing.Size(399, 59)
        Me.GroupBoxImporto.TabIndex = 194
        Me.GroupBoxImporto.TabStop = False
        '
        'ImmagineInserisci1
        '
        Me.ImmagineInserisci1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineInserisci1.Image = CType(resources.GetObject("ImmagineInserisci1.Image"), System.Drawing.Image)
        Me.ImmagineInserisci1.Location = New System.Drawing.Point(40, 14)
        Me.ImmagineInserisci1.Name = "ImmagineInserisci1"
        Me.ImmagineInserisci1.Size = New System.Drawing.Size(22, 22)
        Me.ImmagineInserisci1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineInserisci1.TabIndex = 191
        Me.ImmagineInserisci1.TabStop = False
        Me.ImmagineInserisci1.Visible = False
        '
        'ImmagineInserisci0
        '
        Me.ImmagineInserisci0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineInserisci0.Image = CType(resources.GetObject("ImmagineInserisci0.Image"), System.Drawing.Image)
        Me.ImmagineInserisci0.Location = New System.Drawing.Point(7, 14)
        Me.ImmagineInserisci0.Name = "ImmagineInserisci0"
        Me.ImmagineInserisci0.Size = New System.Drawing.Size(22, 22)
        Me.ImmagineInserisci0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineInserisci0.TabIndex = 190
        Me.ImmagineInserisci0.TabStop = False
        Me.ImmagineInserisci0.Visible = False
        '
        'CodiceIva
        '
        Me.CodiceIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceIva.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva.FormattingEnabled = True
        Me.CodiceIva.Location = New System.Drawing.Point(6, 52)
        Me.CodiceIva.Name = "CodiceIva"
        Me.CodiceIva.Size = New System.Drawing.Size(105, 35)
        Me.CodiceIva.TabIndex = 190
        '
        'Chiudi
        '
        Me.Chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chiudi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chiudi.Image = CType(resources.GetObject("Chiudi.Image"), System.Drawing.Image)
        Me.Chiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Chiudi.Location = New System.Drawing.Point(4, 579)
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(401, 54)
        Me.Chiudi.TabIndex = 195
        Me.Chiudi.TabStop = False
        Me.Chiudi.Text = "CHIUDI / ANNULLA"
        Me.Chiudi.UseVisualStyleBackColor = True
        '
        'GroupBoxPagamento
        '
        Me.GroupBoxPagamento.Controls.Add(Me.CodicePagamento)
        Me.GroupBoxPagamento.Controls.Add(Me.Pagamento)
        Me.GroupBoxPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxPagamento.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxPagamento.Location = New System.Drawing.Point(5, 196)
        Me.GroupBoxPagamento.Name = "GroupBoxPagamento"
        Me.GroupBoxPagamento.Size = New System.Drawing.Size(399, 50)
        Me.GroupBoxPagamento.TabIndex = 196
        Me.GroupBoxPagamento.TabStop = False
        Me.GroupBoxPagamento.Text = "Tipo di pagamento Documento"
        '
        'CodicePagamento
        '
        Me.CodicePagamento.Location = New System.Drawing.Point(342, 17)
        Me.CodicePagamento.Name = "CodicePagamento"
        Me.CodicePagamento.Size = New System.Drawing.Size(38, 21)
        Me.CodicePagamento.TabIndex = 1
        Me.CodicePagamento.Visible = False
        '
        'Pagamento
        '
        Me.Pagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pagamento.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagamento.FormattingEnabled = True
        Me.Pagamento.IntegralHeight = False
        Me.Pagamento.Location = New System.Drawing.Point(6, 16)
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Size = New System.Drawing.Size(385, 26)
        Me.Pagamento.TabIndex = 0
        '
        'GroupBoxInserisciScontoAbbuono
        '
        Me.GroupBoxInserisciScontoAbbuono.Controls.Add(Me.Panel3)
        Me.GroupBoxInserisciScontoAbbuono.Controls.Add(Me.Panel1)
        Me.GroupBoxInserisciScontoAbbuono.Controls.Add(Me.GroupBox1)
        Me.GroupBoxInserisciScontoAbbuono.Controls.Add(Me.AbilitaAbbuono)
        Me.GroupBoxInserisciScontoAbbuono.Controls.Add(Me.AbilitaSconto)
        Me.GroupBoxInserisciScontoAbbuono.Controls.Add(Me.Abbuono)
        Me.GroupBoxInserisciScontoAbbuono.Controls.Add(Me.Sconto)
        Me.GroupBoxInserisciScontoAbbuono.Location = New System.Drawing.Point(410, 1)
        Me.GroupBoxInserisciScontoAbbuono.Name = "GroupBoxInserisciScontoAbbuono"
        Me.GroupBoxInserisciScontoAbbuono.Size = New System.Drawing.Size(400, 111)
        Me.GroupBoxInserisciScontoAbbuono.TabIndex = 197
        Me.GroupBoxInserisciScontoAbbuono.TabStop = False
        Me.GroupBoxInserisciScontoAbbuono.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(131, 98)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(263, 4)
        Me.Panel3.TabIndex = 218
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(131, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(263, 4)
        Me.Panel1.TabIndex = 217
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CodiceIva)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(118, 95)
        Me.GroupBox1.TabIndex = 194
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(6, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 18)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "COD. IVA"
        '
        'Label5
        '
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(4, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 15)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "(sconto / abbuono)"
        '
        'AbilitaAbbuono
        '
        Me.AbilitaAbbuono.Appearance = System.Windows.Forms.Appearance.Button
        Me.AbilitaAbbuono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaAbbuono.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaAbbuono.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaAbbuono.Location = New System.Drawing.Point(131, 60)
        Me.AbilitaAbbuono.Name = "AbilitaAbbuono"
        Me.AbilitaAbbuono.Size = New System.Drawing.Size(154, 36)
        Me.AbilitaAbbuono.TabIndex = 193
        Me.AbilitaAbbuono.Text = "ABBUONO:"
        Me.AbilitaAbbuono.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaAbbuono.UseVisualStyleBackColor = True
        '
        'AbilitaSconto
        '
        Me.AbilitaSconto.Appearance = System.Windows.Forms.Appearance.Button
        Me.AbilitaSconto.Checked = True
        Me.AbilitaSconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaSconto.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaSconto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaSconto.Location = New System.Drawing.Point(131, 14)
        Me.AbilitaSconto.Name = "AbilitaSconto"
        Me.AbilitaSconto.Size = New System.Drawing.Size(154, 36)
        Me.AbilitaSconto.TabIndex = 192
        Me.AbilitaSconto.TabStop = True
        Me.AbilitaSconto.Text = "SCONTO:"
        Me.AbilitaSconto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaSconto.UseVisualStyleBackColor = True
        '
        'Abbuono
        '
        Me.Abbuono.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Abbuono.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Abbuono.Location = New System.Drawing.Point(288, 61)
        Me.Abbuono.MaxLength = 8
        Me.Abbuono.Name = "Abbuono"
        Me.Abbuono.ReadOnly = True
        Me.Abbuono.Size = New System.Drawing.Size(106, 35)
        Me.Abbuono.TabIndex = 190
        Me.Abbuono.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sconto
        '
        Me.Sconto.BackColor = System.Drawing.Color.White
        Me.Sconto.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sconto.Location = New System.Drawing.Point(288, 15)
        Me.Sconto.MaxLength = 8
        Me.Sconto.Name = "Sconto"
        Me.Sconto.Size = New System.Drawing.Size(38, 35)
        Me.Sconto.TabIndex = 0
        Me.Sconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxPagamentoScontrino
        '
        Me.GroupBoxPagamentoScontrino.Controls.Add(Me.PagamentoScontrino)
        Me.GroupBoxPagamentoScontrino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxPagamentoScontrino.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxPagamentoScontrino.Location = New System.Drawing.Point(5, 145)
        Me.GroupBoxPagamentoScontrino.Name = "GroupBoxPagamentoScontrino"
        Me.GroupBoxPagamentoScontrino.Size = New System.Drawing.Size(399, 50)
        Me.GroupBoxPagamentoScontrino.TabIndex = 218
        Me.GroupBoxPagamentoScontrino.TabStop = False
        Me.GroupBoxPagamentoScontrino.Text = "Tipo di pagamento Scontrino"
        '
        'PagamentoScontrino
        '
        Me.PagamentoScontrino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PagamentoScontrino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PagamentoScontrino.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagamentoScontrino.FormattingEnabled = True
        Me.PagamentoScontrino.IntegralHeight = False
        Me.PagamentoScontrino.Items.AddRange(New Object() {"CONTANTI", "ASSEGNO", "CARTA ELETTRONICA", "PAGAMENTO GENERICO", "BUONO PASTO", "SOSPENSIONE", "CREDITO"})
        Me.PagamentoScontrino.Location = New System.Drawing.Point(6, 16)
        Me.PagamentoScontrino.Name = "PagamentoScontrino"
        Me.PagamentoScontrino.Size = New System.Drawing.Size(385, 26)
        Me.PagamentoScontrino.TabIndex = 0
        '
        'GroupBoxCreazioneDocumentoInCorso
        '
        Me.GroupBoxCreazioneDocumentoInCorso.Controls.Add(Me.PictureBox1)
        Me.GroupBoxCreazioneDocumentoInCorso.Controls.Add(Me.GroupBox4)
        Me.GroupBoxCreazioneDocumentoInCorso.Location = New System.Drawing.Point(425, 145)
        Me.GroupBoxCreazioneDocumentoInCorso.Name = "GroupBoxCreazioneDocumentoInCorso"
        Me.GroupBoxCreazioneDocumentoInCorso.Size = New System.Drawing.Size(399, 434)
        Me.GroupBoxCreazioneDocumentoInCorso.TabIndex = 219
        Me.GroupBoxCreazioneDocumentoInCorso.TabStop = False
        Me.GroupBoxCreazioneDocumentoInCorso.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(133, 152)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 222
        Me.PictureBox1.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ProgressBarDocumento)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(378, 107)
        Me.GroupBox4.TabIndex = 221
        Me.GroupBox4.TabStop = False
        '
        'ProgressBarDocumento
        '
        Me.ProgressBarDocumento.Location = New System.Drawing.Point(7, 83)
        Me.ProgressBarDocumento.Name = "ProgressBarDocumento"
        Me.ProgressBarDocumento.Size = New System.Drawing.Size(364, 17)
        Me.ProgressBarDocumento.TabIndex = 223
        '
        'Label6
        '
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Font = New System.Drawing.Font("Arial", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(366, 67)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "CREAZIONE DOCUMENTO IN CORSO...ATTENDERE"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ModificaPartitaIva)
        Me.GroupBox5.Controls.Add(Me.PartitaIvaCodiceFiscale)
        Me.GroupBox5.Controls.Add(Me.CancellaPartitaIva)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox5.Location = New System.Drawing.Point(5, 246)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(399, 50)
        Me.GroupBox5.TabIndex = 220
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "P.Iva / Cod. Fisc."
        '
        'ModificaPartitaIva
        '
        Me.ModificaPartitaIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModificaPartitaIva.Image = CType(resources.GetObject("ModificaPartitaIva.Image"), System.Drawing.Image)
        Me.ModificaPartitaIva.Location = New System.Drawing.Point(7, 19)
        Me.ModificaPartitaIva.Name = "ModificaPartitaIva"
        Me.ModificaPartitaIva.Size = New System.Drawing.Size(22, 22)
        Me.ModificaPartitaIva.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ModificaPartitaIva.TabIndex = 3
        Me.ModificaPartitaIva.TabStop = False
        '
        'PartitaIvaCodiceFiscale
        '
        Me.PartitaIvaCodiceFiscale.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIvaCodiceFiscale.ForeColor = System.Drawing.Color.DimGray
        Me.PartitaIvaCodiceFiscale.Location = New System.Drawing.Point(36, 16)
        Me.PartitaIvaCodiceFiscale.Name = "PartitaIvaCodiceFiscale"
        Me.PartitaIvaCodiceFiscale.Size = New System.Drawing.Size(325, 28)
        Me.PartitaIvaCodiceFiscale.TabIndex = 2
        Me.PartitaIvaCodiceFiscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CancellaPartitaIva
        '
        Me.CancellaPartitaIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaPartitaIva.Image = CType(resources.GetObject("CancellaPartitaIva.Image"), System.Drawing.Image)
        Me.CancellaPartitaIva.Location = New System.Drawing.Point(366, 16)
        Me.CancellaPartitaIva.Name = "CancellaPartitaIva"
        Me.CancellaPartitaIva.Size = New System.Drawing.Size(25, 25)
        Me.CancellaPartitaIva.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CancellaPartitaIva.TabIndex = 1
        Me.CancellaPartitaIva.TabStop = False
        Me.CancellaPartitaIva.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ModificaCodiceLotteria)
        Me.GroupBox6.Controls.Add(Me.CodiceLotteria)
        Me.GroupBox6.Controls.Add(Me.CancellaCodiceLotteria)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox6.Location = New System.Drawing.Point(5, 299)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(399, 50)
        Me.GroupBox6.TabIndex = 221
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Codice Lotteria"
        '
        'ModificaCodiceLotteria
        '
        Me.ModificaCodiceLotteria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModificaCodiceLotteria.Image = CType(resources.GetObject("ModificaCodiceLotteria.Image"), System.Drawing.Image)
        Me.ModificaCodiceLotteria.Location = New System.Drawing.Point(7, 19)
        Me.ModificaCodiceLotteria.Name = "ModificaCodiceLotteria"
        Me.ModificaCodiceLotteria.Size = New System.Drawing.Size(22, 22)
        Me.ModificaCodiceLotteria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ModificaCodiceLotteria.TabIndex = 3
        Me.ModificaCodiceLotteria.TabStop = False
        '
        'CodiceLotteria
        '
        Me.CodiceLotteria.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceLotteria.ForeColor = System.Drawing.Color.DimGray
        Me.CodiceLotteria.Location = New System.Drawing.Point(36, 16)
        Me.CodiceLotteria.Name = "CodiceLotteria"
        Me.CodiceLotteria.Size = New System.Drawing.Size(325, 28)
        Me.CodiceLotteria.TabIndex = 2
        Me.CodiceLotteria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CancellaCodiceLotteria
        '
        Me.CancellaCodiceLotteria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaCodiceLotteria.Image = CType(resources.GetObject("CancellaCodiceLotteria.Image"), System.Drawing.Image)
        Me.CancellaCodiceLotteria.Location = New System.Drawing.Point(366, 16)
        Me.CancellaCodiceLotteria.Name = "CancellaCodiceLotteria"
        Me.CancellaCodiceLotteria.Size = New System.Drawing.Size(25, 25)
        Me.CancellaCodiceLotteria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CancellaCodiceLotteria.TabIndex = 1
        Me.CancellaCodiceLotteria.TabStop = False
        Me.CancellaCodiceLotteria.Visible = False
        '
        'F_Banco_SubTotale
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(409, 636)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBoxCreazioneDocumentoInCorso)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxInserisciScontoAbbuono)
        Me.Controls.Add(Me.GroupBoxPagamentoScontrino)
        Me.Controls.Add(Me.GroupBoxPagamento)
        Me.Controls.Add(Me.Chiudi)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBoxImporto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_Banco_SubTotale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sub Totale"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBoxImporto.ResumeLayout(False)
        Me.GroupBoxImporto.PerformLayout()
        CType(Me.ImmagineInserisci1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineInserisci0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPagamento.ResumeLayout(False)
        Me.GroupBoxPagamento.PerformLayout()
        Me.GroupBoxInserisciScontoAbbuono.ResumeLayout(False)
        Me.GroupBoxInserisciScontoAbbuono.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxPagamentoScontrino.ResumeLayout(False)
        Me.GroupBoxCreazioneDocumentoInCorso.ResumeLayout(False)
        Me.GroupBoxCreazioneDocumentoInCorso.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.ModificaPartitaIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancellaPartitaIva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.ModificaCodiceLotteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancellaCodiceLotteria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cassa As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tasto9 As System.Windows.Forms.Button
    Friend WithEvents Tasto6 As System.Windows.Forms.Button
    Friend WithEvents Tasto3 As System.Windows.Forms.Button
    Friend WithEvents Tasto8 As System.Windows.Forms.Button
    Friend WithEvents Tasto5 As System.Windows.Forms.Button
    Friend WithEvents Tasto2 As System.Windows.Forms.Button
    Friend WithEvents TastoVirgola As System.Windows.Forms.Button
    Friend WithEvents Tasto7 As System.Windows.Forms.Button
    Friend WithEvents Tasto4 As System.Windows.Forms.Button
    Friend WithEvents Tasto1 As System.Windows.Forms.Button
    Friend WithEvents Tasto0 As System.Windows.Forms.Button
    Friend WithEvents BackSpace As System.Windows.Forms.Button
    Friend WithEvents CL As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Importo As System.Windows.Forms.TextBox
    Friend WithEvents Resto As System.Windows.Forms.Label
    Friend WithEvents Totale As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxImporto As System.Windows.Forms.GroupBox
    Friend WithEvents Chiudi As System.Windows.Forms.Button
    Friend WithEvents GroupBoxPagamento As System.Windows.Forms.GroupBox
    Friend WithEvents Pagamento As System.Windows.Forms.ComboBox
    Friend WithEvents CodicePagamento As System.Windows.Forms.TextBox
    Friend WithEvents CodiceIva As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxInserisciScontoAbbuono As System.Windows.Forms.GroupBox
    Friend WithEvents Abbuono As System.Windows.Forms.TextBox
    Friend WithEvents Sconto As System.Windows.Forms.TextBox
    Friend WithEvents AbilitaAbbuono As System.Windows.Forms.RadioButton
    Friend WithEvents AbilitaSconto As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxPagamentoScontrino As System.Windows.Forms.GroupBox
    Friend WithEvents PagamentoScontrino As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents InserisciScontoAbbuono As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxCreazioneDocumentoInCorso As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBarDocumento As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CancellaPartitaIva As System.Windows.Forms.PictureBox
    Friend WithEvents PartitaIvaCodiceFiscale As System.Windows.Forms.Label
    Friend WithEvents ModificaPartitaIva As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ModificaCodiceLotteria As System.Windows.Forms.PictureBox
    Friend WithEvents CodiceLotteria As System.Windows.Forms.Label
    Friend WithEvents CancellaCodiceLotteria As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineInserisci1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineInserisci0 As System.Windows.Forms.PictureBox
End Class
