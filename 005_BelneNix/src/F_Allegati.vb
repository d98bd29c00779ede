' Manages the attachments of one record shown in another form: files are stored as Base64 text in
' the TabellaAllegati table, keyed by the owning record's index and a type string taken from
' g_ChiChiamaFinestraAllegati. Load resolves that key, builds the icons and groups, then
' CaricaFile reads the rows into ListView1 and AggiornaFile groups them by file-name suffix. Files
' arrive by drag and drop or through the open-file dialog, pass size and type checks, and are
' written by Upload; a double-click runs Download, and the Delete key removes a row through
' Delete. After each change DimensioneTotaleFileAllegati refreshes the space bar and the
' SuperataDimensioneMaxMBAllegati flag, which blocks further additions when the database type is
' not MySql.
Imports System.Windows.Forms.ListView

Public Class F_Allegati

    ' Gruppi associati all elemento della lista
    Dim GruppoPDF As New ListViewGroup("File PDF")
    ''' <summary>
    ''' AggiornaFile assigns items to these groups by name suffix, and GruppoFILE takes any suffix
    ''' that is not listed.
    ''' </summary>
    Dim GruppoWord As New ListViewGroup("File Word")
    Dim GruppoImmagini As New ListViewGroup("File Immagini")
    Dim GruppoTXT As New ListViewGroup("File Testo")
    Dim GruppoEXCEL As New ListViewGroup("Foglio di calcolo")
    Dim GruppoXML As New ListViewGroup("File XML")
    Dim GruppoZIP As New ListViewGroup("File ZIP")
    Dim GruppoRAR As New ListViewGroup("File RAR")
    Dim GruppoFILE As New ListViewGroup("File sconosciuto")

    ' Array associato agli Icon
    Dim ListaIcone As New ImageList

    ''' <summary>
    ''' These limits are read from the globals once, when the form object is created. No single file
    ''' may exceed DimensioneMaxAllegato MB, and MaxMBAllegabili is both the total compared with
    ''' DimensioneTotaleFileAllegati and the progress bar maximum.
    ''' </summary>
    Dim DimensioneMaxAllegato As Double = g_DimensioneMaxMBAllegatoUtente
    Dim UploadAndatoABuonFine As Boolean
    Dim MaxMBAllegabili As Double = g_DimensioneMaxMBAllegatiUtente
    ''' <summary>
    ''' Set after Load, after Upload and after every key press in the list; it is true when the
    ''' total reaches MaxMBAllegabili. Both add paths refuse new files while it is true, but only
    ''' when g_TipoDatabase is not "MySql".
    ''' </summary>
    Dim SuperataDimensioneMaxMBAllegati As Boolean
    ''' <summary>
    ''' Record index of the owner, set in Load from the calling form's text box. Together with
    ''' g_ChiChiamaFinestraAllegati as Tipo, it selects this form's rows in every query. A caller
    ''' string that matches no Case leaves it unchanged.
    ''' </summary>
    Dim IndiceAssociato As Long

    ''' <summary>
    ''' Clears the list items and the selection list box when the form closes, ignoring any error,
    ''' so a reopened form starts empty and shows the disconnected status.
    ''' </summary>
    Private Sub F_Allegati_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ListView1.Clear()
        ListBox1.Items.Clear()
        StatoConnessioneFTP.Text = "Disconnesso"
        On Error GoTo 0
    End Sub

    Private Sub F_Allegati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SuperataDimensioneMaxMBAllegati = False

        ' The caller sets g_ChiChiamaFinestraAllegati before showing the form. The same string is
        ' stored as Tipo, so existing attachments are found only if it matches exactly, including
        ' case and spaces.
        Select Case g_ChiChiamaFinestraAllegati
            Case "Documenti"
                Me.Text = "Allegati documento"
                ' Val reads leading digits only, so "12abc" gives 12 and an empty or non-numeric
                ' box gives 0.
                IndiceAssociato = Val(F_Documenti.Indice.Text)
            Case "Anagrafiche"
                Me.Text = "Allegati anagrafica"
                IndiceAssociato = Val(F_SchedaAnagrafica.Indice.Text)
            Case "Articoli"
                Me.Text = "Allegati articolo"
                IndiceAssociato = Val(F_SchedaArticolo.Indice.Text)
            Case "Memo"
                Me.Text = "Allegati memo"
                IndiceAssociato = Val(F_Memo.IndiceMemo.Text)
            Case "Commesse"
                Me.Text = "Allegati commesse"
                IndiceAssociato = Val(F_Commessa.IndiceCommessa.Text)
            Case "Automezzi Aziendali"
                Me.Text = "Allegati automezzi"
                IndiceAssociato = Val(F_SchedaAutomezzo.Indice.Text)
            Case "Manutenzione Automezzi Aziendali"
                Me.Text = "Allegati manutenzioni automezzi"
                ' Maintenance attachments take the second index on the vehicle form and their own
                ' Tipo string, so they stay apart from the vehicle's own attachments.
                IndiceAssociato = Val(F_SchedaAutomezzo.IndiceManutenzione.Text)
            Case "Produzione"
                Me.Text = "Allegati produzione"
                IndiceAssociato = Val(F_SchedaProduzione.Indice.Text)
            Case "SchedaAssistenza"
                Me.Text = "Allegati assistenza"
                IndiceAssociato = Val(F_SchedaAssistenza.Indice.Text)
        End Select

        ' Larghezza del form
        Me.Width = 425

        ' Altezza del form
        Me.Height = 538

        ' Aggiunge le icone alla lista
        ListaIcone.Images.Add("PDF", Me.ImmaginePDF.Image)
        ' These keys must equal the category codes that InserisciInListView passes as ImageKey, so
        ' that each item finds its icon; "FILE" is the fallback for unknown codes.
        ListaIcone.Images.Add("TXT", Me.ImmagineTXT.Image)
        ListaIcone.Images.Add("WORD", Me.ImmagineWord.Image)
        ListaIcone.Images.Add("IMG", Me.ImmagineIMG.Image)
        ListaIcone.Images.Add("EXCEL", Me.ImmagineExcel.Image)
        ListaIcone.Images.Add("XML", Me.ImmagineXML.Image)
        ListaIcone.Images.Add("ZIP", Me.ImmagineZip.Image)
        ListaIcone.Images.Add("RAR", Me.ImmagineRar.Image)
        ListaIcone.Images.Add("FILE", Me.ImmagineFile.Image)

        ' Aggiunge i gruppi/elementi alla ListView1
        ListView1.Groups.Add(GruppoPDF)
        ListView1.Groups.Add(GruppoWord)
        ListView1.Groups.Add(GruppoImmagini)
        ListView1.Groups.Add(GruppoTXT)
        ListView1.Groups.Add(GruppoEXCEL)
        ListView1.Groups.Add(GruppoXML)
        ListView1.Groups.Add(GruppoZIP)
        ListView1.Groups.Add(GruppoRAR)
        ListView1.Groups.Add(GruppoFILE)

        ' Associa le icone al gruppo
        GruppoPDF.ListView.LargeImageList = ListaIcone
        ' Each group's ListView property is set only because the groups were added to ListView1
        ' just above. All nine lines set the same LargeImageList on ListView1.
        GruppoWord.ListView.LargeImageList = ListaIcone
        GruppoImmagini.ListView.LargeImageList = ListaIcone
        GruppoTXT.ListView.LargeImageList = ListaIcone
        GruppoEXCEL.ListView.LargeImageList = ListaIcone
        GruppoXML.ListView.LargeImageList = ListaIcone
        GruppoZIP.ListView.LargeImageList = ListaIcone
        GruppoRAR.ListView.LargeImageList = ListaIcone
        GruppoFILE.ListView.LargeImageList = ListaIcone

        ' Carico elenco dei file
        CaricaFile()

        ' The total is in MB, so with a limit of 500, a total of 480 leaves the flag false and a
        ' total of 500 or more sets it.
        If DimensioneTotaleFileAllegati() >= MaxMBAllegabili Then
            SuperataDimensioneMaxMBAllegati = True
        Else
            SuperataDimensioneMaxMBAllegati = False
        End If

        LabelDimensioneMaxFile.Text = "Dim. max file: " & DimensioneMaxAllegato & " MB"

        ' DESELEZIONA FILE
        DeselezionaFile()

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database for the current IndiceAssociato and Tipo. Each row
    ''' becomes one item whose image key is the stored Estensione category, so a stored raw
    ''' extension such as ".csv" falls to Case Else and gets the "FILE" icon. AggiornaFile then sets
    ''' the groups, and CopriVisualizzaListView sets the empty-list background.
    ''' </summary>
    Public Sub CaricaFile()

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim rs As MySql.Data.MySqlClient.MySqlDataReader

        ' Svuoto la lista
        ListView1.Clear()

        ' Imposta la connessione al database
        ' Carico i riferimenti dei file allegati al documento selezionato
        g_Comando = " select Estensione, Nome from TabellaAllegati where IndiceAssociato = " & IndiceAssociato & " and Tipo = '" & g_ChiChiamaFinestraAllegati & "'"
        ' Only the name and category are read here; Download fetches the Base64 content later, one
        ' file at a time.
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB_FILE
        rs = cmd.ExecuteReader

        If rs.HasRows = True Then

            While rs.Read

                Select Case rs("Estensione")

                    Case "XML"
                        InserisciInListView(rs("Nome"), "XML")

                    Case "TXT"
                        InserisciInListView(rs("Nome"), "TXT")

                    Case "IMG"
                        InserisciInListView(rs("Nome"), "IMG")

                    Case "PDF"
                        InserisciInListView(rs("Nome"), "PDF")

                    Case "WORD"
                        InserisciInListView(rs("Nome"), "WORD")

                    Case "EXCEL"
                        InserisciInListView(rs("Nome"), "EXCEL")

                    Case "ZIP"
                        InserisciInListView(rs("Nome"), "ZIP")

                    Case "RAR"
                        InserisciInListView(rs("Nome"), "RAR")

                    Case Else
                        InserisciInListView(rs("Nome"), "FILE")

                End Select

            End While

        End If

        ' The reader must be closed before the shared ConnessioneDB_FILE runs another command,
        ' because a MySQL connection allows only one open reader at a time.
        rs.Close()

        ' Aggiorno la ListView
        AggiornaFile()

        ' Copro la visualizzazione di default nella listview ed
        ' occupo tutto lo spazio
        CopriVisualizzaListView()

    End Sub

    ''' <summary>
    ''' Sums Dimensione, which is stored in bytes, over every row with Indice above 0, not only this
    ''' record's rows. It converts the sum to MB and, as a side effect, updates the status label and
    ''' progress bar before returning the MB total.
    ''' </summary>
    Public Function DimensioneTotaleFileAllegati() As Double

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim rs As MySql.Data.MySqlClient.MySqlDataReader
        Dim SommaDimensioni As Double
        Dim SommaDimensioniMB As Double

        ' Imposta la connessione al database
        ' Carico i riferimenti dei file allegati al documento selezionato
        g_Comando = "Select sum(Dimensione) as SommaDimensioni from TabellaAllegati where Indice > 0 "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB_FILE
        rs = cmd.ExecuteReader
        DimensioneTotaleFileAllegati = 0

        If rs.HasRows = True Then
            rs.Read()
            ' SUM over no rows still returns one row holding NULL, which this test turns into 0.
            If Not IsDBNull(rs("SommaDimensioni")) Then
                SommaDimensioni = rs("SommaDimensioni")
            Else
                SommaDimensioni = 0
            End If
        End If
        rs.Close()

        SommaDimensioniMB = ConvertiByteinMB(SommaDimensioni)

        ToolStripStatusLabel2.Text = SommaDimensioniMB & " di " & MaxMBAllegabili & " MB (" & ConvertiMBinGB(MaxMBAllegabili) & " GB)"
        ProgressBarSpazioOccupato.Maximum = MaxMBAllegabili
        ' The bar's Value may not exceed Maximum, so a total above the limit is shown as a full
        ' bar instead of being assigned.
        If SommaDimensioniMB > MaxMBAllegabili Then
            ProgressBarSpazioOccupato.Value = ProgressBarSpazioOccupato.Maximum
        Else
            ProgressBarSpazioOccupato.Value = SommaDimensioniMB
        End If

        DimensioneTotaleFileAllegati = SommaDimensioniMB

    End Function

    ''' <summary>
    ''' The item text is the stored file name, and the ImageKey is the category code that must match
    ''' a key in ListaIcone.
    ''' </summary>
    Public Sub InserisciInListView(ByVal NomeFileTMP As String, ByVal EstensioneTMP As String)
        ListView1.Items.AddRange(New ListViewItem() {New ListViewItem(NomeFileTMP, EstensioneTMP)})
    End Sub

    ''' <summary>
    ''' Shows the drag-hint image only while the list is empty and removes it as soon as there is at
    ''' least one item.
    ''' </summary>
    Public Sub CopriVisualizzaListView()
        ' Il colore di sfondo del listview è alcune volte trasparente, e
        ' di conseguenza visualizza l'immagine di default se presente.
        If ListView1.Items.Count > 0 Then
            ListView1.BackgroundImage = Nothing
        Else
            ListView1.BackgroundImage = ImmagineTrascinaFile.Image
        End If
    End Sub

    ''' <summary>
    ''' Every selected item is downloaded and opened in turn, so selecting several items opens
    ''' several files.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick

        ' Download del singolo documento associato
        For i As Integer = 0 To ListView1.Items.Count - 1

            If ListView1.Items(i).Selected Then

                Download(ListView1.Items(i).Text)

            End If
        Next i

    End Sub

    ''' <summary>
    ''' Accepts only file drops; any other data gets no effect, so the DragDrop handler does not run
    ''' for it.
    ''' </summary>
    Private Sub ListView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Attaches each dropped path in order. Thumbs.db is skipped silently, and a path with no
    ''' extension (such as a folder) or a .lnk shortcut shows a message and is skipped. A file over
    ''' the size limit or with the .exe extension stops the whole drop at that point, and files
    ''' earlier in the same drop stay uploaded.
    ''' </summary>
    Private Sub ListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop

        Dim DatiCaricati As String()
        Dim Infof As System.IO.FileInfo
        Dim ImportaFile As System.IO.FileInfo
        Dim ListaFileCaricati As ArrayList
        Dim DimensioneFileImporazione As Double

        ' FileDrop data is an array of full paths, one for each dropped item.
        DatiCaricati = CType(e.Data.GetData("FileDrop", False), String())
        ListaFileCaricati = New ArrayList()

        If g_TipoDatabase <> "MySql" Then
            If SuperataDimensioneMaxMBAllegati = True Then
                MsgBox("Dimensione max allegati raggiunta, impossibile allegare ulteriori file!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        For i As Integer = 0 To DatiCaricati.Length - 1
            Infof = New System.IO.FileInfo(DatiCaricati(i))
            If Infof.Name <> "Thumbs.db" Then
                ' Comparing with Nothing treats it as an empty string, so this condition requires
                ' a non-empty extension.
                If Infof.Extension <> Nothing And UCase(Infof.Extension) <> ".LNK" Then
                    ImportaFile = My.Computer.FileSystem.GetFileInfo(Infof.FullName)
                    ' The check is in megabytes: with a limit of 10, a 10.5 MB file is refused
                    ' while a file of exactly 10 MB is allowed.
                    DimensioneFileImporazione = ConvertiByteinMB(ImportaFile.Length)
                    If DimensioneFileImporazione > DimensioneMaxAllegato Then
                        MsgBox("File troppo grande!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    If LCase(ImportaFile.Extension) = ".exe" Then
                        MsgBox("Non è possibile allegare questo tipo di file!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    ListaFileCaricati.Insert(i, DatiCaricati(i))
                    ' Known extensions are stored as one of the category codes that CaricaFile and
                    ' the Delete key use. Any other extension is stored as it is, dot included,
                    ' such as ".csv".
                    Select Case LCase(Infof.Extension)
                        Case ".xml"
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, "XML", Infof.Length, Infof.FullName)
                        Case ".txt"
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, "TXT", Infof.Length, Infof.FullName)
                        Case ".jpg", ".jpeg", ".png", ".bmp", ".gif", ".psd"
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, "IMG", Infof.Length, Infof.FullName)
                        Case ".pdf"
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, "PDF", Infof.Length, Infof.FullName)
                        Case ".doc", ".docx"
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, "WORD", Infof.Length, Infof.FullName)
                        Case ".xls", ".xlsx"
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, "EXCEL", Infof.Length, Infof.FullName)
                        Case ".zip"
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, "ZIP", Infof.Length, Infof.FullName)
                        Case ".rar"
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, "RAR", Infof.Length, Infof.FullName)
                        Case Else
                            Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, Infof.Name, Infof.Extension, Infof.Length, Infof.FullName)
                    End Select
                Else
                    MsgBox("Attenzione, è possibile importare solo file!", MsgBoxStyle.Critical)
                End If
            End If
            ' ricarico la lista
            CaricaFile()
        Next

        ' Copro la visualizzazione di default nella listview ed
        ' occupo tutto lo spazio
        CopriVisualizzaListView()

        ' Aggiorno la ListView
        AggiornaFile()

        ' DESELEZIONA FILE
        DeselezionaFile()

        ' METTI IN PRIMO PIANO IL FOCO
        ListView1.Focus()

    End Sub

    ''' <summary>
    ''' Adds one file chosen in the dialog. If a file with the same name is already in the list,
    ''' nothing is uploaded and the list is only reloaded; otherwise the same size and .exe checks
    ''' as the drop path apply.
    ''' </summary>
    Private Sub SelezionaFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaFile.Click

        ' DESELEZIONA FILE
        DeselezionaFile()

        Dim FileInfo As System.IO.FileInfo
        Dim DimensioneFileImporazione As Double
        Dim EstensioneFile As String
        Dim vStringaXXXNOMEFILEXXX As String

        If g_TipoDatabase <> "MySql" Then
            If SuperataDimensioneMaxMBAllegati = True Then
                MsgBox("Dimensione max allegati raggiunta, impossibile allegare ulteriori file!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' Imposto il filtro x tutti i file
        OpenFileDialog1.Filter = "File|*.*|Tutti i file|*.*"""
        OpenFileDialog1.FileName = ""
        ' Imposto il titolo della finestra di selezione
        OpenFileDialog1.Title = "Seleziona il file da allegare ..."
        ' Imposto la directory predefinita
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' FileEsistente compares only the bare file name, so a file with the same name from a
            ' different folder counts as already attached.
            If FileEsistente(OpenFileDialog1.SafeFileName) = False Then
                FileInfo = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName)
                DimensioneFileImporazione = ConvertiByteinMB(FileInfo.Length)
                If DimensioneFileImporazione > DimensioneMaxAllegato Then
                    MsgBox("File troppo grande!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                If LCase(FileInfo.Extension) = ".exe" Then
                    MsgBox("Non è possibile allegare questo tipo di file!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' Takes the extension from the last four characters when the fourth character from
                ' the end is a dot, and from the last five otherwise: "a.pdf" gives ".pdf", while
                ' "b.docx" and "p.jpeg" give ".docx" and ".jpeg".
                If Mid(OpenFileDialog1.SafeFileName, Len(OpenFileDialog1.SafeFileName) - 3, 1) = "." Then
                    vStringaXXXNOMEFILEXXX = Mid(OpenFileDialog1.SafeFileName, Len(OpenFileDialog1.SafeFileName) - 3, 4)
                Else
                    vStringaXXXNOMEFILEXXX = Mid(OpenFileDialog1.SafeFileName, Len(OpenFileDialog1.SafeFileName) - 4, 5)
                End If

                EstensioneFile = LCase(vStringaXXXNOMEFILEXXX)
                Select Case EstensioneFile

                    Case ".xml"
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, "XML", FileInfo.Length, OpenFileDialog1.FileName)

                    Case ".txt"
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, "TXT", FileInfo.Length, OpenFileDialog1.FileName)

                    Case ".jpg", ".jpeg", ".png", ".bmp", ".gif", ".psd"
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, "IMG", FileInfo.Length, OpenFileDialog1.FileName)

                    Case ".pdf"
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, "PDF", FileInfo.Length, OpenFileDialog1.FileName)

                    Case ".doc", ".docx"
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, "WORD", FileInfo.Length, OpenFileDialog1.FileName)

                    Case ".xls", ".xlsx"
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, "EXCEL", FileInfo.Length, OpenFileDialog1.FileName)

                    Case ".zip"
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, "ZIP", FileInfo.Length, OpenFileDialog1.FileName)

                    Case ".rar"
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, "RAR", FileInfo.Length, OpenFileDialog1.FileName)

                    Case Else
                        ' Unknown types are stored with FileInfo.Extension in its original case,
                        ' unlike the lower-cased text used for matching above.
                        Upload(IndiceAssociato, g_ChiChiamaFinestraAllegati, OpenFileDialog1.SafeFileName, FileInfo.Extension, FileInfo.Length, OpenFileDialog1.FileName)

                End Select
            End If
            ' Ricarico la lista del file
            CaricaFile()
        End If

        ' Copro la visualizzazione di default nella listview ed
        ' occupo tutto lo spazio
        CopriVisualizzaListView()

        ' Aggiorno la ListView
        AggiornaFile()

        ' METTI IN PRIMO PIANO IL FOCO
        ListView1.Focus()

    End Sub

    ''' <summary>
    ''' Assigns each item to a group from the suffix of its own name, using the same
    ''' four-or-five-character rule as the dialog path. The group therefore follows the name, while
    ''' the icon follows the Estensione stored in the database.
    ''' </summary>
    Public Sub AggiornaFile()
        Dim EstensioneTMP As String
        Dim vStringaXXXNOMEFILEXXX As String
        Dim i As Integer
        For i = 0 To ListView1.Items.Count - 1

            If Mid(ListView1.Items(i).Text, Len(ListView1.Items(i).Text) - 3, 1) = "." Then
                vStringaXXXNOMEFILEXXX = Mid(ListView1.Items(i).Text, Len(ListView1.Items(i).Text) - 3, 4)
            Else
                vStringaXXXNOMEFILEXXX = Mid(ListView1.Items(i).Text, Len(ListView1.Items(i).Text) - 4, 5)
            End If

            EstensioneTMP = LCase(vStringaXXXNOMEFILEXXX)

            Select Case EstensioneTMP
                Case ".xml"
                    ListView1.Items(i).Group = GruppoXML
                Case ".txt"
                    ListView1.Items(i).Group = GruppoTXT
                Case ".jpg", ".jpeg", ".png", ".bmp", ".gif", ".psd"
                    ListView1.Items(i).Group = GruppoImmagini
                Case ".pdf"
                    ListView1.Items(i).Group = GruppoPDF
                Case ".doc", ".docx"
                    ListView1.Items(i).Group = GruppoWord
                Case ".xls", ".xlsx"
                    ListView1.Items(i).Group = GruppoEXCEL
                Case ".zip"
                    ListView1.Items(i).Group = GruppoZIP
                Case ".rar"
                    ListView1.Items(i).Group = GruppoRAR
                Case Else
                    ListView1.Items(i).Group = GruppoFILE
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Makes an exact, case-sensitive comparison with each item's text and scans the whole list
    ''' even after a match.
    ''' </summary>
    Public Function FileEsistente(ByVal NomeTMP As String) As Boolean
        Dim Esistente As Boolean = False
        Dim i As Integer
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).Text = NomeTMP Then
                Esistente = True
            End If
        Next
        FileEsistente = Esistente
    End Function

    ''' <summary>
    ''' On the Delete key, asks about the first selected item only and leaves the loop whatever the
    ''' answer; on Yes it removes the database row and the list item without reloading. The steps
    ''' after the If run on every key press and refresh the background, the total and the quota
    ''' flag.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        Dim i As Integer
        Dim vStringaXXXNOMEFILEXXX As String
        If e.KeyCode = Keys.Delete Then

            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Selected = True Then
                    If MsgBox("Cancellare il file selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim infoFile As System.IO.FileInfo
                        ' Only the extension of this FileInfo is read; the item text is a bare
                        ' name.
                        infoFile = My.Computer.FileSystem.GetFileInfo(ListView1.Items(i).Text)

                        vStringaXXXNOMEFILEXXX = LCase(infoFile.Extension)

                        ' The category computed here must equal the one Upload stored, because
                        ' Delete filters on Estensione as well as on the name.
                        Select Case vStringaXXXNOMEFILEXXX
                            Case ".xml"
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, "XML")
                            Case ".txt"
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, "TXT")
                            Case ".jpg", ".jpeg", ".png", ".bmp", ".gif", ".psd"
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, "IMG")
                            Case ".pdf"
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, "PDF")
                            Case ".doc", ".docx"
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, "WORD")
                            Case ".xls", ".xlsx"
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, "EXCEL")
                            Case ".zip"
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, "ZIP")
                            Case ".rar"
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, "RAR")
                            Case Else
                                Delete(IndiceAssociato, g_ChiChiamaFinestraAllegati, ListView1.Items(i).Text, infoFile.Extension)
                        End Select

                        ' Cancella FISICAMENTE il file dalla lista.
                        ListView1.Items(i).Remove()
                        LabelMessaggio.Visible = False
                        LabelMessaggio.Text = ""
                    End If
                    ' Leaving the loop here also stops it from reading an index past the end,
                    ' since the loop bound was fixed before an item was removed.
                    Exit For
                End If
            Next

        End If

        FileSelezionatoFTP.Text = ""

        ' Copro la visualizzazione di default nella listview ed
        ' occupo tutto lo spazio
        CopriVisualizzaListView()

        If DimensioneTotaleFileAllegati() >= MaxMBAllegabili Then
            SuperataDimensioneMaxMBAllegati = True
        Else
            SuperataDimensioneMaxMBAllegati = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the selection and the delete hint. It is called on load, after a drop and before the
    ''' dialog opens, so the Delete key cannot act on a file picked earlier.
    ''' </summary>
    Public Sub DeselezionaFile()
        ' Azzero il file selezionato
        FileSelezionatoFTP.Text = ""
        ' Deseleziono eventuali file
        For i As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).Selected = True Then
                ListView1.Items(i).Selected = False
            End If
        Next
        LabelMessaggio.Visible = False
        LabelMessaggio.Text = ""
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Cursor = Cursors.WaitCursor
        Me.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the delete hint while at least one item is selected and hides it otherwise.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        LabelMessaggio.Visible = False
        FileSelezionatoFTP.Text = ""
        For i As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).Selected = True Then
                LabelMessaggio.Text = "Tasto ""Canc"" per cancellare ..."
                LabelMessaggio.Visible = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes every row that matches all four values, so duplicate rows with the same name and
    ''' category are deleted together. Unless logging is disabled, it then writes a log line that
    ''' describes the owning record, read from the calling form's controls.
    ''' </summary>
    Public Sub Delete(ByVal IndiceDocumento As Long, ByVal Tipo As String, ByVal Nome As String, ByVal Estensione As String)
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        ' Cancella il riferimento dell'allegato alla tabella apposita
        g_Comando = "DELETE from TabellaAllegati where IndiceAssociato = " & Val(IndiceDocumento) & " and Tipo = '" & ConvertiInStringa(Tipo) & "' and Nome = '" & ConvertiInStringa(Nome) & "' and Estensione = '" & ConvertiInStringa(Estensione) & "'"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB_FILE
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        If g_DisabilitaLogOperazioni = False Then
            ' Scrivo gli eventi nel file di log
            Select Case g_ChiChiamaFinestraAllegati
                Case "Documenti"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in documento (" & F_Documenti.TipoDocumento.Text & " N° " & F_Documenti.NumeroDocumento.Text & " " & F_Documenti.SerieDocumento.Text & " del " & F_Documenti.DataDocumento.Text & ")", False)
                Case "Anagrafiche"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in scheda anagrafica (" & F_SchedaAnagrafica.Codice.Text & " - " & F_SchedaAnagrafica.RagioneSociale.Text & ")", False)
                Case "Articoli"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in scheda articolo (" & F_SchedaArticolo.Codice.Text & " - " & F_SchedaArticolo.Descrizione.Text & ")", False)
                Case "Memo"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in memo", False)
                Case "Commesse"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in commessa (" & F_Commessa.CodiceCommessa.Text & " - " & F_Commessa.DescrizioneCommessa.Text & ")", False)
                Case "Automezzi Aziendali"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in scheda automezzo (" & F_SchedaAutomezzo.Codice.Text & " - " & F_SchedaAutomezzo.Descrizione.Text & ")", False)
                Case "Manutenzione Automezzi Aziendali"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in scheda articolo (" & F_SchedaAutomezzo.TipoManutenzione.Text & " - " & F_SchedaAutomezzo.Data.Text & ")", False)
                Case "Produzione"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in scheda produzione (" & F_SchedaProduzione.TipoSchedaProduzione.Text & " N° " & F_SchedaProduzione.NumeroSchedaProduzione.Text & " del " & F_SchedaProduzione.DataSchedaProduzione.Text & ")", False)
                Case "SchedaAssistenza"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione allegato in scheda assistenza (" & F_SchedaAssistenza.TipoSchedaAssistenza.Text & " N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & " del " & F_SchedaAssistenza.DataSchedaAssistenza.Text & ")", False)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Fetches the first row with this name for the current owner and Tipo and decodes its Base64
    ''' text to bytes. It writes the bytes to the shared temporary folder and opens the file with
    ''' the application associated with its extension.
    ''' </summary>
    Public Sub Download(ByVal NomeFile As String)

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand

        Dim Bytes() As Byte = Nothing
        Dim rs As MySql.Data.MySqlClient.MySqlDataReader
        Dim NomeFileTMP As String = ""
        Dim stream As IO.FileStream

        Dim TipoTMP As String = ""

        ' Imposta la connessione al database
        ' Carico i file allegati al documento
        g_Comando = "Select Nome, AllegatoBase64 FROM TabellaAllegati where IndiceAssociato = " & Val(IndiceAssociato) & " and Tipo = @Tipo and Nome = @Nome "
        cmd.CommandText = g_Comando
        cmd.Parameters.AddWithValue("@Tipo", g_ChiChiamaFinestraAllegati)
        cmd.Parameters.AddWithValue("@Nome", NomeFile)
        cmd.Connection = ConnessioneDB_FILE
        rs = cmd.ExecuteReader

        If rs.HasRows = True Then
            rs.Read()
            Bytes = System.Convert.FromBase64String(rs("AllegatoBase64"))
            ' GetFileName removes any directory part of the stored name, so the file is written
            ' directly inside the temporary folder.
            NomeFileTMP = IO.Path.GetFileName(CStr(rs("Nome")))
        End If
        ' The bytes and the name are already copied into locals, so the reader can be closed and
        ' the connection freed.
        rs.Close()

        On Error Resume Next
        ' An older copy with the same name is deleted first and any error is ignored;
        ' FileMode.Create below overwrites an existing file in any case.
        If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTMP) = True Then
            System.IO.File.Delete(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTMP)
        End If
        On Error GoTo 0

        stream = New IO.FileStream(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTMP, IO.FileMode.Create)
        stream.Write(Bytes, 0, Bytes.Length)
        stream.Close()

        System.Diagnostics.Process.Start(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTMP)

    End Sub

    ''' <summary>
    ''' Stores the whole file as Base64 text in a single INSERT, together with today's date, the
    ''' owner index and Tipo, the name, the category or raw extension, and the size in bytes. Base64
    ''' text is about a third larger than the file: 3,000,000 bytes become 4,000,000 characters,
    ''' while Dimensione keeps 3,000,000. Afterwards it refreshes the quota flag and logs the
    ''' insert.
    ''' </summary>
    Public Sub Upload(ByVal IndiceDocumento As Long, ByVal Tipo As String, ByVal Nome As String, ByVal Estensione As String, ByVal Dimensione As Double, ByVal File As String)

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand

        Dim _Bytes() As Byte = My.Computer.FileSystem.ReadAllBytes(File)
        Dim strSerializedBinaryData As String = System.Convert.ToBase64String(_Bytes)

        Me.Cursor = Cursors.WaitCursor

        g_Comando = "INSERT INTO TabellaAllegati (Data, IndiceAssociato, Tipo, Nome, Estensione, Dimensione, AllegatoBase64)"
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "',"
        g_Comando = g_Comando & "" & Val(IndiceDocumento) & ","
        g_Comando = g_Comando & "'" & ConvertiInStringa(Tipo) & "',"
        g_Comando = g_Comando & "'" & ConvertiInStringa(Nome) & "',"
        g_Comando = g_Comando & "'" & ConvertiInStringa(Estensione) & "',"
        ' Str always uses a period as the decimal separator, so the number is written the same way
        ' under any regional settings; it adds a leading space for non-negative values.
        g_Comando = g_Comando & "" & Str(Dimensione) & ","
        g_Comando = g_Comando & "'" & strSerializedBinaryData & "'"
        g_Comando = g_Comando & ")"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB_FILE
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        ' The total is read again after the insert, so the next add attempt sees the new quota
        ' state.
        If DimensioneTotaleFileAllegati() >= MaxMBAllegabili Then
            SuperataDimensioneMaxMBAllegati = True
        Else
            SuperataDimensioneMaxMBAllegati = False
        End If

        If g_DisabilitaLogOperazioni = False Then
            ' Scrivo gli eventi nel file di log
            Select Case g_ChiChiamaFinestraAllegati
                Case "Documenti"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in documento (" & F_Documenti.TipoDocumento.Text & " N° " & F_Documenti.NumeroDocumento.Text & " " & F_Documenti.SerieDocumento.Text & " del " & F_Documenti.DataDocumento.Text & ")", False)
                Case "Anagrafiche"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in scheda anagrafica (" & F_SchedaAnagrafica.Codice.Text & " - " & F_SchedaAnagrafica.RagioneSociale.Text & ")", False)
                Case "Articoli"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in scheda articolo (" & F_SchedaArticolo.Codice.Text & " - " & F_SchedaArticolo.Descrizione.Text & ")", False)
                Case "Memo"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in memo", False)
                Case "Commesse"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in commessa (" & F_Commessa.CodiceCommessa.Text & " - " & F_Commessa.DescrizioneCommessa.Text & ")", False)
                Case "Automezzi Aziendali"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in scheda automezza (" & F_SchedaAutomezzo.Codice.Text & " - " & F_SchedaAutomezzo.Descrizione.Text & ")", False)
                Case "Manutenzione Automezzi Aziendali"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in scheda articolo (" & F_SchedaAutomezzo.TipoManutenzione.Text & " - " & F_SchedaAutomezzo.Data.Text & ")", False)
                Case "Produzione"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in scheda produzione (" & F_SchedaProduzione.TipoSchedaProduzione.Text & " N° " & F_SchedaProduzione.NumeroSchedaProduzione.Text & " del " & F_SchedaProduzione.DataSchedaProduzione.Text & ")", False)
                Case "SchedaAssistenza"
                    ScriviLog(g_Utente, My.Computer.Name, Now, "Inserimento allegato in scheda assistenza (" & F_SchedaAssistenza.TipoSchedaAssistenza.Text & " N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & " del " & F_SchedaAssistenza.DataSchedaAssistenza.Text & ")", False)
            End Select
        End If

        Me.Cursor = Cursors.Default

    End Sub

End Class
