namespace FP_Epson
{
    public partial class F_Comunicazione : System.Windows.Forms.Form
    {
        //Il form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        //Richiesto da Progettazione Windows Form
        private System.ComponentModel.IContainer components;

        //NOTA: la procedura che segue è richiesta da Progettazione Windows Form
        //Può essere modificata in Progettazione Windows Form.  
        //Non modificarla nell'editor del codice.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(F_Comunicazione));
            this.GroupBox9 = new System.Windows.Forms.GroupBox();
            this.Griglia = new System.Windows.Forms.DataGridView();
            this.Label13 = new System.Windows.Forms.Label();
            this.PictureBox1 = new System.Windows.Forms.PictureBox();
            this.GroupBox1 = new System.Windows.Forms.GroupBox();
            this.Stato = new System.Windows.Forms.TextBox();
            this.Esegui = new System.Windows.Forms.Button();
            this.GroupBox2 = new System.Windows.Forms.GroupBox();
            this.Label1 = new System.Windows.Forms.Label();
            this.RispostaXML = new System.Windows.Forms.TreeView();
            this.GroupBox9.SuspendLayout();
            (( System.ComponentModel.ISupportInitialize)(this.Griglia)).BeginInit();
            (( System.ComponentModel.ISupportInitialize)(this.PictureBox1)).BeginInit();
            this.GroupBox1.SuspendLayout();
            this.GroupBox2.SuspendLayout();
            this.SuspendLayout();
            // 
            // GroupBox9
            // 
            this.GroupBox9.Anchor = (( System.Windows.Forms.AnchorStyles)(((( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right))));
            this.GroupBox9.Controls.Add(this.Griglia);
            this.GroupBox9.Controls.Add(this.Label13);
            this.GroupBox9.Font = new System.Drawing.Font("Arial", 9.0F,  System.Drawing.FontStyle.Bold,  System.Drawing.GraphicsUnit.Point,  ((byte)(0)));
            this.GroupBox9.ForeColor = System.Drawing.Color.FromArgb((( int)(64)), (( int)(64)), (( int)(64)));
            this.GroupBox9.Location = new System.Drawing.Point(5, 72);
            this.GroupBox9.Name = "GroupBox9";
            this.GroupBox9.Size = new System.Drawing.Size(542, 200);
            this.GroupBox9.TabIndex = 322;
            this.GroupBox9.TabStop = false;
            // 
            // Griglia
            // 
            this.Griglia.AllowUserToAddRows = false;
            this.Griglia.AllowUserToDeleteRows = false;
            this.Griglia.AllowUserToResizeColumns = false;
            this.Griglia.AllowUserToResizeRows = false;
            this.Griglia.Anchor = (( System.Windows.Forms.AnchorStyles)((((( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right))));
            this.Griglia.BackgroundColor = System.Drawing.Color.White;
            this.Griglia.BorderStyle =  System.Windows.Forms.BorderStyle.Fixed3D;
            this.Griglia.ColumnHeadersHeightSizeMode =  System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.Griglia.EditMode =  System.Windows.Forms.DataGridViewEditMode.EditProgrammatically;
            this.Griglia.GridColor = System.Drawing.Color.Gainsboro;
            this.Griglia.Location = new System.Drawing.Point(2, 29);
            this.Griglia.MultiSelect = false;
            this.Griglia.Name = "Griglia";
            this.Griglia.RowHeadersVisible = false;
            this.Griglia.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb((( int)(197)), (( int)(216)), (( int)(231)));
            this.Griglia.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black;
            this.Griglia.SelectionMode =  System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
            this.Griglia.Size = new System.Drawing.Size(538, 168);
            this.Griglia.TabIndex = 318;
            this.Griglia.TabStop = false;
            // 
            // Label13
            // 
            this.Label13.Anchor = (( System.Windows.Forms.AnchorStyles)(((( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right))));
            this.Label13.BackColor = System.Drawing.Color.FromArgb((( int)(197)), (( int)(216)), (( int)(231)));
            this.Label13.Font = new System.Drawing.Font("Arial", 9.0F,  System.Drawing.FontStyle.Bold,  System.Drawing.GraphicsUnit.Point,  ((byte)(0)));
            this.Label13.ForeColor = System.Drawing.Color.DimGray;
            this.Label13.Location = new System.Drawing.Point(2, 9);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(538, 19);
            this.Label13.TabIndex = 269;
            this.Label13.Text = "Righe Scontrino";
            this.Label13.TextAlign =  System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // PictureBox1
            // 
            this.PictureBox1.Anchor = (( System.Windows.Forms.AnchorStyles)(( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.PictureBox1.Image = (( System.Drawing.Image)(resources.GetObject("PictureBox1.Image")));
            this.PictureBox1.Location = new System.Drawing.Point(403, 16);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new System.Drawing.Size(130, 50);
            this.PictureBox1.TabIndex = 323;
            this.PictureBox1.TabStop = false;
            // 
            // GroupBox1
            // 
            this.GroupBox1.Anchor = (( System.Windows.Forms.AnchorStyles)(((( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right))));
            this.GroupBox1.Controls.Add(this.Stato);
            this.GroupBox1.Controls.Add(this.Esegui);
            this.GroupBox1.Controls.Add(this.PictureBox1);
            this.GroupBox1.Font = new System.Drawing.Font("Arial", 9.0F,  System.Drawing.FontStyle.Bold,  System.Drawing.GraphicsUnit.Point,  ((byte)(0)));
            this.GroupBox1.ForeColor = System.Drawing.Color.FromArgb((( int)(64)), (( int)(64)), (( int)(64)));
            this.GroupBox1.Location = new System.Drawing.Point(5, -1);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new System.Drawing.Size(542, 77);
            this.GroupBox1.TabIndex = 324;
            this.GroupBox1.TabStop = false;
            // 
            // Stato
            // 
            this.Stato.BorderStyle =  System.Windows.Forms.BorderStyle.None;
            this.Stato.Font = new System.Drawing.Font("Arial", 9.0F,  System.Drawing.FontStyle.Regular,  System.Drawing.GraphicsUnit.Point,  ((byte)(0)));
            this.Stato.Location = new System.Drawing.Point(95, 10);
            this.Stato.Multiline = true;
            this.Stato.Name = "Stato";
            this.Stato.Size = new System.Drawing.Size(302, 63);
            this.Stato.TabIndex = 325;
            // 
            // Esegui
            // 
            this.Esegui.Location = new System.Drawing.Point(2, 9);
            this.Esegui.Name = "Esegui";
            this.Esegui.Size = new System.Drawing.Size(91, 65);
            this.Esegui.TabIndex = 324;
            this.Esegui.Text = "Esegui Operazione";
            this.Esegui.UseVisualStyleBackColor = true;
            // 
            // GroupBox2
            // 
            this.GroupBox2.Anchor = (( System.Windows.Forms.AnchorStyles)((((( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right))));
            this.GroupBox2.Controls.Add(this.RispostaXML);
            this.GroupBox2.Controls.Add(this.Label1);
            this.GroupBox2.Font = new System.Drawing.Font("Arial", 9.0F,  System.Drawing.FontStyle.Bold,  System.Drawing.GraphicsUnit.Point,  ((byte)(0)));
            this.GroupBox2.ForeColor = System.Drawing.Color.FromArgb((( int)(64)), (( int)(64)), (( int)(64)));
            this.GroupBox2.Location = new System.Drawing.Point(5, 267);
            this.GroupBox2.Name = "GroupBox2";
            this.GroupBox2.Size = new System.Drawing.Size(542, 202);
            this.GroupBox2.TabIndex = 325;
            this.GroupBox2.TabStop = false;
            // 
            // Label1
            // 
            this.Label1.Anchor = (( System.Windows.Forms.AnchorStyles)(((( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right))));
            this.Label1.BackColor = System.Drawing.Color.FromArgb((( int)(197)), (( int)(216)), (( int)(231)));
            this.Label1.Font = new System.Drawing.Font("Arial", 9.0F,  System.Drawing.FontStyle.Bold,  System.Drawing.GraphicsUnit.Point,  ((byte)(0)));
            this.Label1.ForeColor = System.Drawing.Color.DimGray;
            this.Label1.Location = new System.Drawing.Point(2, 9);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(538, 19);
            this.Label1.TabIndex = 269;
            this.Label1.Text = "Risposta";
            this.Label1.TextAlign =  System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // RispostaXML
            // 
            this.RispostaXML.Anchor = (( System.Windows.Forms.AnchorStyles)((((( System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right))));
            this.RispostaXML.Font = new System.Drawing.Font("Arial", 9.75F,  System.Drawing.FontStyle.Regular,  System.Drawing.GraphicsUnit.Point,  ((byte)(0)));
            this.RispostaXML.Location = new System.Drawing.Point(2, 29);
            this.RispostaXML.Name = "RispostaXML";
            this.RispostaXML.Size = new System.Drawing.Size(538, 170);
            this.RispostaXML.TabIndex = 270;
            this.RispostaXML.TabStop = false;
            // 
            // F_Comunicazione
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6.0F, 13.0F);
            this.AutoScaleMode =  System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.White;
            this.ClientSize = new System.Drawing.Size(553, 473);
            this.Controls.Add(this.GroupBox1);
            this.Controls.Add(this.GroupBox9);
            this.Controls.Add(this.GroupBox2);
            this.Name = "F_Comunicazione";
            this.StartPosition =  System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "FP Epson";
            this.GroupBox9.ResumeLayout(false);
            (( System.ComponentModel.ISupportInitialize)(this.Griglia)).EndInit();
            (( System.ComponentModel.ISupportInitialize)(this.PictureBox1)).EndInit();
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox1.PerformLayout();
            this.GroupBox2.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.GroupBox _GroupBox9;
        internal virtual System.Windows.Forms.GroupBox GroupBox9
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _GroupBox9;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox9 = value;
            }
        }
        private System.Windows.Forms.DataGridView _Griglia;

        internal virtual System.Windows.Forms.DataGridView Griglia
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Griglia;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_Griglia != null)
                {
                    _Griglia.SelectionChanged -= Griglia_SelectionChanged;
                    _Griglia.MouseUp -= Griglia_MouseUp;
                }
                _Griglia = value;
                if (_Griglia != null)
                {
                    _Griglia.SelectionChanged += Griglia_SelectionChanged;
                    _Griglia.MouseUp +=  Griglia_MouseUp;
                }
            }
        }
        private System.Windows.Forms.Label _Label13;

        internal virtual System.Windows.Forms.Label Label13
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label13;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }
        private System.Windows.Forms.PictureBox _PictureBox1;

        internal virtual System.Windows.Forms.PictureBox PictureBox1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PictureBox1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _PictureBox1 = value;
            }
        }
        private System.Windows.Forms.GroupBox _GroupBox1;

        internal virtual System.Windows.Forms.GroupBox GroupBox1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _GroupBox1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }
        private System.Windows.Forms.Button _Esegui;

        internal virtual System.Windows.Forms.Button Esegui
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Esegui;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_Esegui != null)
                {
                    _Esegui.Click -= Esegui_Click;
                }
                _Esegui = value;
                if (_Esegui != null)
                {
                    _Esegui.Click += Esegui_Click;
                }
            }
        }
        private System.Windows.Forms.TextBox _Stato;

        internal virtual System.Windows.Forms.TextBox Stato
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Stato;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Stato = value;
            }
        }
        private System.Windows.Forms.GroupBox _GroupBox2;

        internal virtual System.Windows.Forms.GroupBox GroupBox2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _GroupBox2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox2 = value;
            }
        }
        private System.Windows.Forms.Label _Label1;

        internal virtual System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }
        private System.Windows.Forms.TreeView _RispostaXML;

        internal virtual System.Windows.Forms.TreeView RispostaXML
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _RispostaXML;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _RispostaXML = value;
            }
        }
    }
}
