' Builds or updates the MySQL schema as soon as the form loads, on the UI thread, while the window
' stays minimized and out of the taskbar. CreaAggiornaDatabase opens the shared connection field
' with g_StringaConnessioneDB and calls a fixed sequence of table routines, advancing the progress
' bar on F_SelezioneDatabase after most of them. It then writes the application version, realigns
' data and inserts indexes. Finally it reopens the same connection object with
' g_StringaConnessioneDB_FILE for the image and attachment tables, and closes the form. The Load
' handler wraps the whole run, so any error ends it by closing the form.
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One connection object serves two databases in turn. The main-database phase ends with Close
    ''' before the connection string is replaced for the file-database phase.
    ''' </summary>
    Dim ConnessioneDBCreazioneDatabase As New MySqlConnection

    ''' <summary>
    ''' Only the controls are built here; all database work starts from the Load event.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form is disposed even if disposing the designer
        ' components throws.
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(401, 51)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Creazione / aggiornamento database MySql ..."
        '
        'F_CreazioneAggiornamentoDBMySql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 58)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximumSize = New System.Drawing.Size(429, 97)
        Me.MinimumSize = New System.Drawing.Size(429, 97)
        Me.Name = "F_CreazioneAggiornamentoDBMySql"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DB MySql"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' The group box and label show a fixed caption only; no code here changes their text while the
    ''' update runs.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' The update runs synchronously inside Load, so the form cannot close until
    ''' CreaAggiornaDatabase returns or fails.
    ''' </summary>
    Private Sub F_CreazioneAggiornamentoDBMySql_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any run-time error raised anywhere inside CreaAggiornaDatabase, including in the table
        ' routines it calls, jumps to L0. The remaining steps are skipped, steps already executed
        ' are not undone, and the error is not shown to the user.
        On Error GoTo L0
        CreaAggiornaDatabase()
        ' The handler is switched off before the normal exit, so later code in this procedure
        ' would not jump to L0.
        On Error GoTo 0
        Exit Sub
L0:
        ' This is the failure path. On success, CreaAggiornaDatabase closes the form itself.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The method is public, but only the Load handler shown here traps its errors. It advances
    ''' ProgressBarAggiornamento.Value 80 times during the main phase and 2 times during the file
    ''' phase, 82 in all. The bar's Maximum must therefore be at least its starting Value plus 82,
    ''' because WinForms throws when Value is set past Maximum. For example, starting at 0 needs a
    ''' Maximum of 82 or more.
    ''' </summary>
    Public Sub CreaAggiornaDatabase()
        'CREAZIONE STRUTTURA TABELLE DICHIARATE IN PRECEDENZA

        ConnessioneDBCreazioneDatabase.ConnectionString = g_StringaConnessioneDB

        ' Open fails if the server or database in g_StringaConnessioneDB cannot be reached. When
        ' the method is called from Load, that failure closes the form before any table routine
        ' runs.
        ConnessioneDBCreazioneDatabase.Open()

        TabellaConfigurazioni()

        ' Each increment here marks one finished table routine.
        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaVersione()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaUtenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaBanche()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaIva()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaTipiDiDocumenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaParametriDocumenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAutomezzi()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAnagrafiche()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaVariabili()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaNomeSoftware()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaScadenze()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaOrdinamentoGriglia()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaPagamenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaArticoli()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaMagazzini()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaConfigurazioniImportazioniAnagrafiche()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaDocumenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaScadenzeDocumenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaDicitureDocumenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaPagamentiScadenza()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaUM()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaRighe()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaMovimentiArticoli()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaIvaDelDocumento()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaInventario()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        ' TabellaRigheInventario and TabellaArticoliTemp share a single progress step, because no
        ' increment sits between them.
        TabellaRigheInventario()

        TabellaArticoliTemp()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaRiba()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaPulsantiBanco()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaLiquidazioneIva()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaRiepilogoIva()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAgenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaMovimentiAgenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaConfigurazioniMF()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaDistintaBase()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaSchedaProduzione()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAssociataSchedaProduzione()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaDestinazioniAnagrafica()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaPrimaNota()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaContiPrimaNota()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaRiferimentiDocumenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaDatiAggiuntiviPA()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaFornitori()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAssociataDatiAggiuntiviPA()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaCodiciFatturaPA()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaUtentiDispositiviMobili()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaSpostamentoArticoli()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaRigheSpostamentoArticoli()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaLotti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaMemo()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaCommesse()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaDiarioPresenze()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaTipologieDiarioPresenze()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAutomezziAziendali()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaRigheAutomezziAziendali()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaConfigurazioniStampaEtichette()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaLavagna()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaGruppiProvvigioniAgenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaModelliSollecitoPagamento()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaSollecitiPagamenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaLog()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaApp()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAppuntamenti()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaDatiCombo()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaCondizioniAllegate()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaMassimaliEnasarco()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaSchedaAssistenza()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaRigheSchedaAssistenza()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaProgrammazioneInterventi()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaInterventiProgrammati()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaVariabiliNEW()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAltriDatiRigheDocumento()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaDatiAziendaliFE()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaLavorazioniLorvoTia()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaFattureElettroniche()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaOrdiniNSO()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaStampa()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaVariabiliKEY()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAggiornamentoDB()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaTEMP()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        ' These three calls run only after every main-database table routine has completed, and
        ' they add no progress steps.
        ScriviVersioneApp()

        RiallineaDati()

        InserisciIndiciInDB()

        ' The main database connection is closed before its ConnectionString is changed for the
        ' second phase.
        ConnessioneDBCreazioneDatabase.Close()

        ' All of this work blocks the UI thread, so DoEvents lets pending messages, such as
        ' repainting the progress bar, run between the two phases.
        Application.DoEvents()

        ' The second phase points the same connection object at the separate database given by
        ' g_StringaConnessioneDB_FILE.
        ConnessioneDBCreazioneDatabase.ConnectionString = g_StringaConnessioneDB_FILE

        ConnessioneDBCreazioneDatabase.Open()

        TabellaImmagini()

        ' These last two increments bring the total to 82.
        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        TabellaAllegati()

        F_SelezioneDatabase.ProgressBarAggiornamento.Value += 1

        ' The file database connection is closed before the form goes away.
        ConnessioneDBCreazioneDatabase.Close()

        ' The form is closed from inside its own Load event once both phases finish. The only
        ' other place it closes is the error path at L0.
        Me.Close()

    End Sub
End Class
