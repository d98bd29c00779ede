Imports MySql.Data.MySqlClient
Imports Ionic.Zip

Partial Module FunzioniGenerali

#Region "LOG OPERAZIONI"

    ''' <summary>
    ''' Scrive una riga nel log locale (TabellaLog del database locale DBL, per il database in uso).
    ''' Le righe passano nella TabellaLog del database MySql con ScriviLogSuDatabase; con
    ''' ScriviSubitoSuDatabase = True il passaggio avviene subito (es. al termine della sessione).
    ''' </summary>
    Public Sub ScriviLog(ByVal Utente As String, ByVal NomeComputer As String, ByVal DataEdOra As Date, ByVal Descrizione As String, Optional ByVal ScriviSubitoSuDatabase As Boolean = False)

        On Error Resume Next

        Dim g_ComandoSqlL As New OleDb.OleDbCommand

        If ConnessioneDBL.State = ConnectionState.Closed Then
            ConnessioneDBL.Open()
        End If

        g_ComandoSqlL.CommandText = "INSERT INTO TabellaLog (NomeDatabase, Utente, NomeComputer, DataEdOra, Descrizione, [Release]) VALUES (?, ?, ?, ?, ?, ?)"
        g_ComandoSqlL.Parameters.AddWithValue("@NomeDatabase", g_NomeDatabase)
        g_ComandoSqlL.Parameters.AddWithValue("@Utente", Utente)
        g_ComandoSqlL.Parameters.AddWithValue("@NomeComputer", NomeComputer)
        g_ComandoSqlL.Parameters.AddWithValue("@DataEdOra", DataEdOra)
        g_ComandoSqlL.Parameters.AddWithValue("@Descrizione", Left(Descrizione, 255))
        g_ComandoSqlL.Parameters.AddWithValue("@Release", g_Versione)
        g_ComandoSqlL.Connection = ConnessioneDBL
        g_ComandoSqlL.ExecuteNonQuery()
        g_ComandoSqlL.Dispose()

        ConnessioneDBL.Close()

        On Error GoTo 0

        If ScriviSubitoSuDatabase Then
            ScriviLogSuDatabase()
            PulisciLog()
        End If

    End Sub

    ''' <summary>
    ''' Copia nella TabellaLog del database MySql le righe del log locale del database in uso.
    ''' Le righe locali si cancellano poi con PulisciLog.
    ''' </summary>
    Public Sub ScriviLogSuDatabase()

        On Error Resume Next

        Dim ComandoL As New OleDb.OleDbCommand
        Dim RigaL As OleDb.OleDbDataReader
        Dim ComandoMySql As New MySqlCommand

        If ConnessioneDBL.State = ConnectionState.Closed Then
            ConnessioneDBL.Open()
        End If

        ComandoL.CommandText = "SELECT * FROM TabellaLog WHERE NomeDatabase = ? ORDER BY Indice"
        ComandoL.Parameters.AddWithValue("@NomeDatabase", g_NomeDatabase)
        ComandoL.Connection = ConnessioneDBL
        RigaL = ComandoL.ExecuteReader()

        ComandoMySql.CommandText = "INSERT INTO TabellaLog (Utente, NomeComputer, DataEdOra, Descrizione, ReleaseSoftware) VALUES (@Utente, @NomeComputer, @DataEdOra, @Descrizione, @ReleaseSoftware)"
        ComandoMySql.Connection = ConnessioneDB

        Do While RigaL.Read
            ComandoMySql.Parameters.Clear()
            ComandoMySql.Parameters.AddWithValue("@Utente", RigaL.Item("Utente"))
            ComandoMySql.Parameters.AddWithValue("@NomeComputer", RigaL.Item("NomeComputer"))
            ComandoMySql.Parameters.AddWithValue("@DataEdOra", RigaL.Item("DataEdOra"))
            ComandoMySql.Parameters.AddWithValue("@Descrizione", RigaL.Item("Descrizione"))
            ComandoMySql.Parameters.AddWithValue("@ReleaseSoftware", RigaL.Item("Release"))
            ComandoMySql.ExecuteNonQuery()
        Loop

        RigaL.Close()
        ComandoL.Dispose()
        ComandoMySql.Dispose()

        ConnessioneDBL.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Cancella dalla TabellaLog del database MySql le righe più vecchie di un anno.
    ''' </summary>
    Public Sub CancellareRecordVecchiLog()

        On Error Resume Next

        Dim Comando As New MySqlCommand

        g_Comando = "DELETE FROM TabellaLog WHERE DataEdOra < @DataLimite"
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@DataLimite", DateAdd(DateInterval.Year, -1, Date.Today))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

#End Region

#Region "FINESTRE DEI BACKGROUNDWORKER"

    ''' <summary>
    ''' Apre, dal DoWork di un BackgroundWorker, la finestra data da Finestra (l'attesa
    ''' "Aggiornamento database" dei salvataggi, il caricamento dei loghi) e ritorna quando si è
    ''' chiusa. Su Windows la finestra vive sul thread del worker; sotto Mono una finestra disegnata
    ''' da un secondo thread rovina la memoria di libgdiplus e il programma muore: lì si apre sul
    ''' thread di FormChiamante e il worker ne attende la chiusura, come con ShowDialog.
    ''' </summary>
    Public Sub ApriFinestraDaWorker(ByVal FormChiamante As Form, ByVal Finestra As Func(Of Form))
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Finestra().ShowDialog()
            Exit Sub
        End If
        Dim Aperta As Form = CType(FormChiamante.Invoke(New Func(Of Form)(Function()
                                                                              Dim F As Form = Finestra()
                                                                              F.Show()
                                                                              Return F
                                                                          End Function)), Form)
        Do Until Aperta.IsDisposed
            Threading.Thread.Sleep(50)
        Loop
    End Sub

#End Region

#Region "FINESTRE MODALI"

    ''' <summary>
    ''' Da chiamare subito dopo Finestra.ShowDialog() nel form che completa nel proprio Activated
    ''' quanto la finestra ha impostato. Su Windows il form, chiusa la finestra, torna attivo e
    ''' solleva Activated prima che ShowDialog ritorni; sotto Mono no: mentre la finestra è aperta
    ''' il form è disabilitato e Mono ne scarta la disattivazione (Form.WmActivate), così resta
    ''' "attivo" e la riattivazione non solleva nulla. Sotto Mono lo si disattiva e riattiva qui
    ''' (IsActive di Mono), come su Windows: Activated una volta sola, prima del codice che segue.
    ''' </summary>
    Public Sub ActivatedDopoShowDialog(ByVal Modulo As Form)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        Dim Attivo = GetType(Form).GetProperty("IsActive", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Attivo.SetValue(Modulo, False)
        Attivo.SetValue(Modulo, True)
    End Sub

#End Region

#Region "GRIGLIE"

    ''' <summary>
    ''' Esegue Click, il Click della griglia che il suo SelectionChanged richiama (per la tastiera);
    ''' sotto Mono non durante un clic del mouse (la griglia ne ha la cattura), che lo esegue da sé:
    ''' Mono solleva SelectionChanged dentro il mouse-down e dopo rilegge la riga cliccata.
    ''' Né quando un tasto (destra, Fine, Tab) sposta la cella corrente nella stessa riga: Mono toglie
    ''' la riga dalla selezione (o la seleziona, se il codice l'aveva tolta) e la riseleziona, Windows non solleva nulla.
    ''' </summary>
    Public Sub ClickDaSelezione(ByVal Griglia As DataGridView, ByVal Click As Action)
        Dim Riga = RigaTolta : RigaTolta = Nothing : RigaSelezionata = Griglia.SelectedRows(0)
        If Type.GetType("Mono.Runtime") Is Nothing OrElse Not Griglia.Capture AndAlso Not (RigaSelezionata Is Riga AndAlso SelezioneInSpostamento(Griglia)) Then Click()
    End Sub

    ' Ultima riga selezionata vista da ClickDaSelezione; quella che era selezionata quando la selezione si è svuotata.
    Private RigaSelezionata, RigaTolta As DataGridViewRow

    ''' <summary>
    ''' Vero per il SelectionChanged senza righe che solo Mono solleva mentre sposta la selezione
    ''' (freccia: MoveCurrentCell; clic: DoSelectionOnMouseDown) prima di selezionare la riga nuova,
    ''' già corrente: il ramo Else non deve pulire i campi. Una ClearSelection del codice resta vera.
    ''' Ricorda la riga tolta, perché ClickDaSelezione non esegua Click se un tasto la riseleziona.
    ''' </summary>
    Public Function SelezioneInSpostamento(ByVal Griglia As DataGridView) As Boolean
        If Type.GetType("Mono.Runtime") Is Nothing Then Return False
        ' Le chiamate della griglia tra il gestore e il codice del programma che l'ha mossa (se c'è).
        Dim Programma = Reflection.Assembly.GetExecutingAssembly()
        Dim Chiamate = New StackTrace().GetFrames().Select(Function(f) f.GetMethod()).Where(Function(m) m IsNot Nothing).SkipWhile(Function(m) m.Module.Assembly Is Programma).TakeWhile(Function(m) m.Module.Assembly IsNot Programma)
        If Griglia.CurrentCell Is Nothing Then
            ' Destra, Fine o Tab verso una colonna nascosta in fondo: Mono toglie la cella corrente, Windows resta
            ' sull'ultima colonna visibile della riga (Tab passa alla prima della riga dopo). Rimessa a spostamento finito.
            Dim Tasto = Chiamate.Select(Function(m) m.Name).FirstOrDefault(Function(n) n = "ProcessRightKey" OrElse n = "ProcessEndKey" OrElse n = "ProcessTabKey")
            If Tasto Is Nothing OrElse RigaSelezionata Is Nothing OrElse RigaSelezionata.DataGridView IsNot Griglia Then Return False
            RigaTolta = RigaSelezionata
            Dim Visibili = Griglia.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex)
            Dim Cella = If(Tasto = "ProcessTabKey" AndAlso RigaTolta.Index < Griglia.RowCount - 1, Griglia(Visibili.First().Index, RigaTolta.Index + 1), Griglia(Visibili.Last().Index, RigaTolta.Index))
            Griglia.BeginInvoke(Sub() Griglia.CurrentCell = Cella)
            Return True
        End If
        RigaTolta = RigaSelezionata
        Return Chiamate.Any(Function(m) m.Name = "MoveCurrentCell" OrElse m.Name = "DoSelectionOnMouseDown")
    End Function

    ''' <summary>
    ''' Le griglie del form in EditProgrammatically non entrano in modifica da mouse o tastiera, come sotto
    ''' Windows (il programma non chiama BeginEdit su di esse): sotto Mono sono di sola lettura, con le
    ''' caselle di controllo di CaselleDiControlloGriglia (l'1 che il codice vi scrive è spuntato). Mono apre
    ''' l'editor della cella corrente a ogni clic su di essa e a ogni tasto di testo, in qualunque modalità:
    ''' l'editor prende poi il doppio clic e Invio, e ciò che si digita finisce nella cella.
    ''' Da chiamare una volta al caricamento del form.
    ''' </summary>
    Public Sub GriglieModificateSoloDaCodice(ByVal Contenitore As Control)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        For Each Controllo As Control In Contenitore.Controls
            If TypeOf Controllo Is DataGridView AndAlso DirectCast(Controllo, DataGridView).EditMode = DataGridViewEditMode.EditProgrammatically Then CaselleDiControlloGriglia(DirectCast(Controllo, DataGridView))
            GriglieModificateSoloDaCodice(Controllo)
        Next
    End Sub

    ''' <summary>
    ''' Chiude il form come fa Windows anche mentre è aperta una finestra con ShowDialog: Mono non lo chiude
    ''' se la finestra attiva è quel dialogo, né se il form era già aperto (ShowDialog lo disattiva), e il suo
    ''' Show successivo lo porta solo avanti, senza il Load. Sotto Mono, per la durata del Close, nessun
    ''' dialogo aperto conta come modale e il form è attivo; FormClosing e FormClosed girano come sempre.
    ''' </summary>
    Public Sub ChiudiForm(ByVal Finestra As Form)
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Finestra.Close()
            Exit Sub
        End If
        Dim Modale As Reflection.FieldInfo = GetType(Form).GetField("is_modal", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim Dialoghi As New List(Of Form)
        For Each Aperto As Form In Application.OpenForms
            If Aperto IsNot Finestra AndAlso Aperto.Modal Then Dialoghi.Add(Aperto)
        Next
        Dim Disattivato As Boolean = Not Finestra.Enabled
        For Each Dialogo As Form In Dialoghi : Modale.SetValue(Dialogo, False) : Next
        Finestra.Enabled = True
        Try
            Finestra.Close()
        Finally
            For Each Dialogo As Form In Dialoghi : Modale.SetValue(Dialogo, True) : Next
            If Disattivato AndAlso Not Finestra.IsDisposed Then Finestra.Enabled = False
            RipristinaContestoDialoghi(Nothing, EventArgs.Empty)
        End Try
    End Sub

    ''' <summary>
    ''' Sotto Mono, alla fine di ogni ciclo modale annidato (un MsgBox, un altro ShowDialog) il dialogo
    ''' rimasto aperto perde il proprio ApplicationContext; da allora ogni form aperto da lì con Show è
    ''' rimandato dietro al dialogo, che si tiene i tasti e rifiuta il Close del form. Qui ogni form
    ''' modale aperto senza contesto ne riceve uno nuovo, come prima del MsgBox; non mentre un ShowDialog
    ''' aperto sopra lo tiene disattivato (Mono riattiva la finestra solo a un form senza contesto).
    ''' Agganciato ad Application.Idle all'avvio e chiamato da ChiudiForm.
    ''' </summary>
    Public Sub RipristinaContestoDialoghi(ByVal sender As Object, ByVal e As EventArgs)
        Dim Contesto As Reflection.FieldInfo = GetType(Form).GetField("context", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each Aperto As Form In Application.OpenForms
            If Aperto.Modal AndAlso Aperto.Enabled AndAlso Contesto.GetValue(Aperto) Is Nothing Then Contesto.SetValue(Aperto, New ApplicationContext)
        Next
    End Sub

    ''' <summary>
    ''' Caselle di controllo di una griglia che si modifica solo da codice, come sotto Windows. Sotto Mono
    ''' la casella non di sola lettura entra in modifica e cambia da sé il proprio valore a ogni clic, e
    ''' disegna spuntato solo un Boolean True: qui la griglia è di sola lettura e un numero diverso da 0
    ''' (l'1 del database) è disegnato spuntato. Da chiamare una volta al caricamento del form.
    ''' </summary>
    Public Sub CaselleDiControlloGriglia(ByVal Griglia As DataGridView)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        Griglia.ReadOnly = True
        AddHandler Griglia.CellPainting, AddressOf DisegnaCasellaDiControllo
    End Sub

    Private Sub DisegnaCasellaDiControllo(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not IsNumeric(e.Value) OrElse Not TypeOf sender.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Exit Sub
        e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
        CheckBoxRenderer.DrawCheckBox(e.Graphics, New Point(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2), If(CBool(e.Value), VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal))
        e.Handled = True
    End Sub

#End Region

#Region "DIMENSIONI FORM"

    ''' <summary>
    ''' Salva in ResizeForm.ini (sezione = nome del form) lo stato del form, letto poi all'apertura:
    ''' Full = Si se massimizzato, altrimenti Full = No con Width e Height.
    ''' </summary>
    Public Sub SalvaDimensioniDelForm(ByVal NomeForm As String, ByVal Larghezza As String, ByVal Altezza As String, ByVal Stato As FormWindowState)

        If Stato = FormWindowState.Maximized Then
            ScriviSuIni(g_CartellaCondivisa & "\ResizeForm.ini", NomeForm, "Full", "Si", False)
        ElseIf Stato = FormWindowState.Normal Then
            ScriviSuIni(g_CartellaCondivisa & "\ResizeForm.ini", NomeForm, "Full", "No", False)
            ScriviSuIni(g_CartellaCondivisa & "\ResizeForm.ini", NomeForm, "Width", Larghezza, False)
            ScriviSuIni(g_CartellaCondivisa & "\ResizeForm.ini", NomeForm, "Height", Altezza, False)
        End If

    End Sub

#End Region

#Region "COMPRESSIONE FILE"

    ''' <summary>
    ''' Comprime i file della cartella nel file zip indicato (metodo "Zip - DLL").
    ''' </summary>
    Public Sub ASZip(ByVal Cartella As String, ByVal FileZip As String)
        Using ArchivioZip As New ZipFile()
            ArchivioZip.AddDirectory(Cartella)
            ArchivioZip.Save(FileZip)
        End Using
    End Sub

    ''' <summary>
    ''' Metodo "Zip - Windows" (cartella compressa della shell): stesso archivio, fatto con la stessa libreria.
    ''' </summary>
    Public Sub Zip(ByVal Cartella As String, ByVal FileZip As String)
        ASZip(Cartella, FileZip)
    End Sub

#End Region

    ''' <summary>
    ''' Valori 1/0 (o True/False) letti da griglie e tabelle: True solo per 1 o True.
    ''' </summary>
    Public Function ConvertiInBoolean(ByVal Valore As Object) As Boolean
        If IsDBNull(Valore) OrElse Valore Is Nothing Then Return False
        If IsNumeric(Valore) Then Return Val(Valore) = 1
        Return UCase(Trim(Valore.ToString)) = "TRUE"
    End Function

    ''' <summary>
    ''' Domenica di Pasqua dell'anno indicato (calendario gregoriano, algoritmo di Meeus/Jones/Butcher).
    ''' </summary>
    Public Function GiornoDiPasqua(ByVal Anno As Integer) As Date
        Dim a As Integer = Anno Mod 19
        Dim b As Integer = Anno \ 100
        Dim c As Integer = Anno Mod 100
        Dim d As Integer = b \ 4
        Dim e As Integer = b Mod 4
        Dim f As Integer = (b + 8) \ 25
        Dim g As Integer = (b - f + 1) \ 3
        Dim h As Integer = (19 * a + b - d - g + 15) Mod 30
        Dim i As Integer = c \ 4
        Dim k As Integer = c Mod 4
        Dim l As Integer = (32 + 2 * e + 2 * i - h - k) Mod 7
        Dim m As Integer = (a + 11 * h + 22 * l) \ 451
        Dim Mese As Integer = (h + l - 7 * m + 114) \ 31
        Dim Giorno As Integer = ((h + l - 7 * m + 114) Mod 31) + 1
        Return New Date(Anno, Mese, Giorno)
    End Function

End Module
