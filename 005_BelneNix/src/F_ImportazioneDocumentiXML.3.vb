' Loads Italian electronic invoices (plain .xml or CMS-signed .p7m) and shows their element
' structure in TreeView1; files are picked one at a time into PercorsoFile or gathered from a
' folder into GrigliaFile. AggiornaTreeview is the hub: it copies or unwraps the file named in
' PercorsoFile into the shared temp folder and passes its text through PulisciTestoFatturaXML. It
' then rebuilds the tree with AddTreeViewChildNodes, calls SegnalaErrori and finally
' CaricaDocumentiInCombo. That lists every FatturaElettronicaBody in the invoice pickers and loads
' the selected body's payment details into Griglia. CodiceDocumento and Doc are kept
' index-aligned, and NonFareSelectChangeCodiceDocumento holds back that sync while CaricaDocumenti
' refills them.
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Drawing.Printing
Imports System.IO
Imports MySql.Data

Partial Public Class F_ImportazioneDocumentiXML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DimensionaGrigliaFile must build the file grid's columns before any row is added.
    ''' CaricaDocumenti runs with the flag set so that clearing and refilling CodiceDocumento does
    ''' not push selection changes into Doc. Doc.Text is restored only afterwards because
    ''' CaricaDocumenti blanks Doc.
    ''' </summary>
    Private Sub F_ImportazioneDocumentiXML_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        GrigliaFile.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaFile.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        GrigliaFile.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaFile.DefaultCellStyle.ForeColor = Color.Black

        ImportaFile.TabStop = False
        ImportaPiuFile.TabStop = False

        DimensionaGrigliaFile()
        NonFareSelectChangeCodiceDocumento = True
        CaricaDocumenti()
        NonFareSelectChangeCodiceDocumento = False
        Doc.Text = LeggiVarString("F_ImportazioneDocumentiXML_Doc")

        ' Saved settings are stored as integers and turned into check states through Converti10.
        ImportaSoloRigheConPrezzoValorizzato.Checked = Converti10(LeggiVarInteger("F_ImportazioneDocumentiXML_ImportaSoloRigheConPrezzoValorizzato"))
        UtilizzaLaDataDiRicezione.Checked = Converti10(LeggiVarInteger("F_ImportazioneDocumentiXML_UtilizzaLaDataDiRicezione"))
        ' When SelezionaFile is enabled, which AggiornaStatoCheck does for single-file mode, the
        ' received-date option is forced off and disabled whatever value was stored.
        If SelezionaFile.Enabled = True Then
            UtilizzaLaDataDiRicezione.Enabled = False
            UtilizzaLaDataDiRicezione.Checked = False
        Else
            UtilizzaLaDataDiRicezione.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Refills both combos with active document types flagged DocumentoDaTerzi, joined with their
    ''' parameters and sorted by Ordinamento. Each combo first gets a blank item, so index 0 means
    ''' no selection in both. Item k in Doc then describes item k in CodiceDocumento: a row with
    ''' code X and name Y yields X in one list and "Y  (X)" in the other.
    ''' </summary>
    Sub CaricaDocumenti()
        ' If the query fails, the error is swallowed and both combos hold only the blank item.
        On Error Resume Next
        Dim Str As String
        Dim Trovato As Boolean
        Dim MyCom As New MySqlCommand
        Dim ObjTrovato As MySqlDataReader

        ' The typed text of CodiceDocumento survives Items.Clear and is put back, while Doc is
        ' left blank.
        Str = CodiceDocumento.Text
        CodiceDocumento.Text = ""
        CodiceDocumento.Items.Clear()
        CodiceDocumento.Text = Str

        Doc.Text = ""
        Doc.Items.Clear()

        CodiceDocumento.Items.Add("")
        Doc.Items.Add("")

        g_Comando = "Select * FROM TabellaTipiDiDocumenti INNER JOIN " _
        & "TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice " _
        & "WHERE Attivo = 1 and DocumentoDaTerzi = 1 order by Ordinamento "

        MyCom.CommandText = g_Comando
        MyCom.Connection = ConnessioneDB

        ObjTrovato = MyCom.ExecuteReader
        Trovato = ObjTrovato.HasRows

        If Trovato = True Then
            Do While ObjTrovato.Read = True
                CodiceDocumento.Items.Add(ObjTrovato("Codice"))
                Doc.Items.Add(ObjTrovato("Documento") & "  (" & ObjTrovato("Codice") & ")")
            Loop
        End If
        ObjTrovato.Close()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Skipped while the lists are being refilled. Otherwise the index is copied to Doc, whose
    ''' handler sets the same index back here; that raises no further change because the index is
    ''' already equal.
    ''' </summary>
    Private Sub CodiceDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDocumento.SelectedIndexChanged
        If NonFareSelectChangeCodiceDocumento = True Then
            Exit Sub
        End If
        Doc.SelectedIndex = CodiceDocumento.SelectedIndex
    End Sub

    Private Sub Doc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Doc.SelectedIndexChanged
        CodiceDocumento.SelectedIndex = Doc.SelectedIndex
    End Sub

    ''' <summary>
    ''' The folder browser starts at the typed folder when it exists, otherwise at the desktop.
    ''' </summary>
    Private Sub SelezionaCartella_Click(sender As Object, e As EventArgs) Handles SelezionaCartella.Click
        FolderBrowserDialog1.ShowNewFolderButton = False
        If Directory.Exists(Trim(PercorsoCartella.Text)) = True Then
            FolderBrowserDialog1.SelectedPath = Trim(PercorsoCartella.Text)
        Else
            FolderBrowserDialog1.SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If
        FolderBrowserDialog1.ShowDialog()

        ' SelectedPath is tested rather than the dialog result, so cancelling with a non-empty
        ' preset path still reloads the grid from that path.
        If FolderBrowserDialog1.SelectedPath <> "" Then
            PercorsoCartella.Text = FolderBrowserDialog1.SelectedPath
            ' Cleared first because ProcessFile only appends rows.
            GrigliaFile.Rows.Clear()
            CaricaFileTrovatiInCartella(".xml")
            AggiornaTreeview()
            TreeView1.Focus()
            TreeView1.SelectedNode = Nothing
        End If
    End Sub

    Sub CaricaFileTrovatiInCartella(EstensioneFile As String)
        'Parametri: 
        ' ".pdf", ".xls", ".xlsx", ".txt", ".bmp", ".tif", ".jpg", ".jpeg", ".png", ".gif", ".xml"
        'Cerca i file in cartella con l'estensione specificata
        On Error Resume Next
        ' Errors from ProcessDir, such as a missing or unreadable folder, are swallowed and leave
        ' the grid as it was cleared.
        ProcessDir(PercorsoCartella.Text, EstensioneFile)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Only the top level of the folder is scanned; subfolders are not visited.
    ''' </summary>
    Sub ProcessDir(ByVal Dir As String, EstensioneFileTMP As String)
        Dim FilePath As String
        For Each FilePath In Directory.GetFiles(Dir)
            ProcessFile(FilePath, EstensioneFileTMP)
        Next FilePath
    End Sub

    ''' <summary>
    ''' The extension test is an exact, case-sensitive match, so "A.XML" is skipped when filtering
    ''' on ".xml". A file named "Database" plus the extension is always excluded, and an empty
    ''' extension adds nothing. Column 3 shows its fixed button text, and column 4 takes the
    ''' PulsantePerImmagine image.
    ''' </summary>
    Sub ProcessFile(ByVal FilePath As String, EstensioneFileTMP As String)
        'Permette di caricre nella griglia il path dei file trovati
        Dim MyInfo As FileInfo
        Dim HaErrore As Boolean

        If System.IO.File.Exists(FilePath) = True Then
            MyInfo = New FileInfo(FilePath)

            If EstensioneFileTMP <> "" Then
                'Filtra i file in base all'estensione
                If MyInfo.Extension = EstensioneFileTMP And MyInfo.Name <> "Database" & EstensioneFileTMP Then
                    GrigliaFile.Rows.Add()
                    GrigliaFile.Rows(GrigliaFile.RowCount - 1).Cells(0).Value = FilePath
                    GrigliaFile.Rows(GrigliaFile.RowCount - 1).Cells(1).Value = MyInfo.Name
                    GrigliaFile.Rows(GrigliaFile.RowCount - 1).Cells(2).Value = ""
                    GrigliaFile.Rows(GrigliaFile.RowCount - 1).Cells(4).Value = PulsantePerImmagine.Image
                End If
            End If
        End If
        GrigliaFile.ClearSelection()
    End Sub

    ''' <summary>
    ''' Switches between single-file mode (ImportaFile checked) and folder mode. ApriFileSelezionato
    ''' is enabled only in single-file mode and only when a path is set. The tree is rebuilt every
    ''' time the mode changes.
    ''' </summary>
    Sub AggiornaStatoCheck()
        GrigliaFile.ClearSelection()
        If ImportaFile.Checked = True Then
            ImportaFile.ForeColor = Color.Black
            ImportaPiuFile.ForeColor = Color.Gray
            SelezionaFile.Enabled = True
            SelezionaCartella.Enabled = False
            GrigliaFile.Enabled = False
            PercorsoFile.Enabled = True
            If PercorsoFile.Text <> "" Then
                ApriFileSelezionato.Enabled = True
            Else
                ApriFileSelezionato.Enabled = False
            End If
        Else
            ImportaFile.ForeColor = Color.Gray
            ImportaPiuFile.ForeColor = Color.Black
            SelezionaFile.Enabled = False
            SelezionaCartella.Enabled = True
            GrigliaFile.Enabled = True
            PercorsoFile.Enabled = False
            ApriFileSelezionato.Enabled = False
        End If
        ImportaFile.TabStop = False
        ImportaPiuFile.TabStop = False
        AggiornaTreeview()
    End Sub

    Private Sub ImportaFile_CheckedChanged(sender As Object, e As EventArgs) Handles ImportaFile.CheckedChanged
        AggiornaStatoCheck()
    End Sub

    Private Sub ImportaPiuFile_CheckedChanged(sender As Object, e As EventArgs) Handles ImportaPiuFile.CheckedChanged
        AggiornaStatoCheck()
    End Sub

    Private Sub SelezionaFile_Click(sender As Object, e As EventArgs) Handles SelezionaFile.Click
        ' Only .xml and signed .p7m invoices are offered.
        OpenFileDialog1.Filter = "Fattura Elettronica (*.xml,*.p7m)|*.xml;*.p7m"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona fattura elettronica da importare ..."
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Setting the path fires PercorsoFile_TextChanged, which disables FattureInXml.
            ' AggiornaTreeview then re-enables it through CaricaDocumentiInCombo when the file
            ' holds more than one body.
            PercorsoFile.Text = OpenFileDialog1.FileName
            AggiornaTreeview()
        End If
    End Sub

    ''' <summary>
    ''' Other code relies on these column indices: 0 is the hidden full path, read when opening; 1
    ''' the name; 2 a blank legend; 3 the "«" button that opens the file; 4 the image that removes
    ''' the row.
    ''' </summary>
    Sub DimensionaGrigliaFile()
        'Imposta le colonne della griglia di importazione
        Dim ImmagineCol As DataGridViewImageColumn
        Dim EliminaCol As DataGridViewButtonColumn
        Dim PercorsoDocumentoCol As DataGridViewTextBoxColumn
        Dim NomeDocumentoCol As DataGridViewTextBoxColumn
        Dim LegendaDocumentoCol As DataGridViewTextBoxColumn

        ' Setting RowCount to 1 and then ColumnCount to 0 empties the grid before the columns are
        ' inserted again; it stays hidden during the rebuild.
        GrigliaFile.Visible = False
        GrigliaFile.DataSource = Nothing
        GrigliaFile.RowCount = 1
        GrigliaFile.CurrentCell = Nothing
        GrigliaFile.ColumnCount = 0
        GrigliaFile.Refresh()

        PercorsoDocumentoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        PercorsoDocumentoCol.HeaderText = "PercorsoFile"
        PercorsoDocumentoCol.Width = 80

        NomeDocumentoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        NomeDocumentoCol.HeaderText = "File"
        NomeDocumentoCol.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        NomeDocumentoCol.Width = 210

        LegendaDocumentoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        LegendaDocumentoCol.HeaderText = ""
        LegendaDocumentoCol.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        LegendaDocumentoCol.Width = 120

        EliminaCol = New System.Windows.Forms.DataGridViewButtonColumn()
        EliminaCol.Text = "«"
        EliminaCol.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        EliminaCol.DataPropertyName = ""
        EliminaCol.UseColumnTextForButtonValue = True
        EliminaCol.HeaderText = ""
        EliminaCol.Name = ""
        EliminaCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        EliminaCol.Width = 25

        ImmagineCol = New DataGridViewImageColumn
        ImmagineCol.HeaderText = ""
        ImmagineCol.Width = 30

        GrigliaFile.Columns.Insert(0, PercorsoDocumentoCol)
        GrigliaFile.Columns.Insert(1, NomeDocumentoCol)
        GrigliaFile.Columns.Insert(2, LegendaDocumentoCol)
        GrigliaFile.Columns.Insert(3, EliminaCol)
        GrigliaFile.Columns.Insert(4, ImmagineCol)

        GrigliaFile.Columns(0).Visible = False
        For i = 0 To GrigliaFile.ColumnCount - 1
            GrigliaFile.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaFile.Visible = True
        GrigliaFile.ClearSelection()

    End Sub

    ''' <summary>
    ''' The action depends on the column of the current cell: column 3 opens the file with its
    ''' default program, and column 4 removes the row from the grid only, leaving the file on disk.
    ''' </summary>
    Private Sub GrigliaFile_Click(sender As Object, e As EventArgs) Handles GrigliaFile.Click
        On Error Resume Next

        ' Nothing happens without a selected row or before the columns exist.
        If GrigliaFile.SelectedRows.Count = 0 Or GrigliaFile.ColumnCount <= 1 Then Exit Sub

        Dim MiaChiave As Integer
        Dim Trovato As Boolean
        Dim Contatore As Integer

        With GrigliaFile.CurrentCellAddress
            If .X = 3 Then
                If MsgBox("Aprire il documento selezionato?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
                    On Error Resume Next
                    ' The stylesheets for both names are refreshed in the file's folder first;
                    ' errors there are ignored so the file still opens.
                    AggiornaCSSPerVisualizzazioneXML(Path.GetDirectoryName(GrigliaFile.Rows(GrigliaFile.CurrentRow.Index).Cells(0).FormattedValue), "FatturaPA")
                    AggiornaCSSPerVisualizzazioneXML(Path.GetDirectoryName(GrigliaFile.Rows(GrigliaFile.CurrentRow.Index).Cells(0).FormattedValue), "FatturaPR")
                    On Error GoTo 0
                    System.Diagnostics.Process.Start(GrigliaFile.Rows(GrigliaFile.CurrentRow.Index).Cells(0).FormattedValue)
                End If
            End If
        End With


        With GrigliaFile.CurrentCellAddress
            If .X = 4 Then
                ' The default button is No, so pressing Enter does not remove the row.
                If MsgBox("Cancellare il file selezionato?", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2) = MsgBoxResult.Yes Then
                    GrigliaFile.Rows.RemoveAt(GrigliaFile.CurrentRow.Index)
                    AggiornaTreeview()
                End If
                GrigliaFile.ClearSelection()
            End If
        End With
        On Error GoTo 0
    End Sub

    Private Sub GrigliaFile_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaFile.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaFile_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaFile.CellMouseMove
        ' The hand cursor marks the two clickable columns, open and remove.
        If e.ColumnIndex = 3 Or e.ColumnIndex = 4 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GrigliaFile_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaFile.KeyDown
        On Error Resume Next
        Dim MiaChiave As Integer
        Dim Trovato As Boolean
        Dim Contatore As Integer

        ' Enter is suppressed so the grid does not move to the next row.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
        ' Removes the current row after confirmation; unlike the click path, the tree is not
        ' rebuilt here.
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Cancellare il file selezionato?", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2) = MsgBoxResult.Yes Then
                GrigliaFile.Rows.RemoveAt(GrigliaFile.CurrentRow.Index)
                GrigliaFile.ClearSelection()
            End If
        End If
        On Error GoTo 0
    End Sub

    Private Sub GrigliaFile_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles GrigliaFile.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        ' Character code 27 is Escape.
        If key = 27 Then
            GrigliaFile.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Any path change greys the batch label and disables the invoice picker until
    ''' CaricaDocumentiInCombo runs again. The label drops only the last extension, so
    ''' "C:\in\fattura.xml.p7m" shows "fattura.xml".
    ''' </summary>
    Private Sub PercorsoFile_TextChanged(sender As Object, e As EventArgs) Handles PercorsoFile.TextChanged
        LabelLottoDiFatture.ForeColor = Color.FromArgb(230, 230, 230)
        FattureInXml.Enabled = False
        If PercorsoFile.Text <> "" Then
            LabelNomeFile.Text = Trim(Path.GetFileNameWithoutExtension(PercorsoFile.Text))
        Else
            LabelNomeFile.Text = ""
        End If
    End Sub

    Private Sub ApriFileSelezionato_Click(sender As Object, e As EventArgs) Handles ApriFileSelezionato.Click
        ' Same open sequence as column 3 of GrigliaFile: refresh both stylesheets, ignoring
        ' errors, then start the file.
        If MsgBox("Aprire il documento selezionato?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
            On Error Resume Next
            AggiornaCSSPerVisualizzazioneXML(Path.GetDirectoryName(PercorsoFile.Text), "FatturaPA")
            AggiornaCSSPerVisualizzazioneXML(Path.GetDirectoryName(PercorsoFile.Text), "FatturaPR")
            On Error GoTo 0
            System.Diagnostics.Process.Start(PercorsoFile.Text)
        End If
    End Sub

    ''' <summary>
    ''' The temp name embeds a 14-digit ddMMyyyyHHmmss timestamp, so two calls within the same
    ''' second reuse one name; File.Copy overwrites it.
    ''' </summary>
    Sub AggiornaTreeview()
        Dim XMLTemp As String = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmss") & ".xml"
        Dim XMLPath As String
        Dim x As Integer
        Dim MyNode As TreeNode
        Dim DataXml As New XmlDocument
        Dim D As Date

        Dim NomeFileTXT As String
        Dim Testo As String
        Dim i As Integer

        Dim MyXML As XDocument
        Dim xDoc As XmlDocument
        Dim xRoot As XmlElement

        ' The tree stays hidden while it is rebuilt. It is shown again on the early exit and at
        ' the end of the Else branch, so after the "not an invoice" warning it stays hidden.
        TreeView1.Visible = False

        FattureInXml.Items.Clear()
        FattureInXml.Items.Add("")

        IndiceFattureInXml.Items.Clear()
        IndiceFattureInXml.Items.Add("")

        TreeView1.Nodes.Clear()

        LabelErroriPresenti.Text = "Errori riscontrati ..."
        ' White text on the error label hides it until SegnalaErrori reports something.
        LabelErroriPresenti.ForeColor = Color.White

        ListBoxErrori.Items.Clear()

        ' Every picker, the tree and the error list are reset before this test, so a missing file
        ' leaves an empty tree.
        If System.IO.File.Exists(PercorsoFile.Text) = False Then
            TreeView1.Visible = True
            Exit Sub
        End If

        Dim xmlDoc As Xml.XmlDocument
        Dim signedCms As System.Security.Cryptography.Pkcs.SignedCms

        ' For a .p7m file (the one in PercorsoFile, chosen or preset), SignedCms.Decode parses the
        ' CMS envelope and ContentInfo.Content holds the embedded invoice XML bytes, which are
        ' written out as the temp file; plain XML is copied as is.
        If Path.GetExtension(PercorsoFile.Text) = ".p7m" Then
            signedCms = New System.Security.Cryptography.Pkcs.SignedCms()
            If System.IO.File.Exists(PercorsoFile.Text) = True Then
                signedCms.Decode(System.IO.File.ReadAllBytes(PercorsoFile.Text))
            End If

            NomeFileTXT = Path.GetFileNameWithoutExtension(PercorsoFile.Text)
            System.IO.File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & XMLTemp, signedCms.ContentInfo.Content)
        Else
            NomeFileTXT = Path.GetFileNameWithoutExtension(PercorsoFile.Text)
            ' Plain XML is copied unchanged; True overwrites an earlier temp file.
            File.Copy(PercorsoFile.Text, g_CartellaCondivisaFileTemporanei & "\" & XMLTemp, True)
        End If

        xmlDoc = New Xml.XmlDocument
        ' With no resolver, external DTDs or entities referenced by the file are not fetched
        ' during Load.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(g_CartellaCondivisaFileTemporanei & "\" & XMLTemp)
        Testo = xmlDoc.InnerXml

        ' From here on only the cleaned text is used, both for the tests below and for the tree.
        Testo = PulisciTestoFatturaXML(Testo)

        ' This is a plain substring test on the cleaned text, not a schema check.
        If Testo.Contains("FatturaElettronicaHeader") = False Then
            'Potrebbe essere una fattura senza il codice verticale!!!
            MsgBox("Attenzione, il file selezionato non è una fattura elettronica.", vbExclamation)
        Else
            ' Formato is filled only when empty, so a value already chosen is kept.
            If Formato.Text = "" Then
                If Testo.Contains("FSM10") = True Then
                    Formato.Text = "FSM10"
                End If
            End If


            ' The cleaned text is written under the original base name, overwriting any earlier
            ' copy, and reloaded so the tree reflects the cleaned content.
            System.IO.File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTXT & ".xml", Testo)
            DataXml.XmlResolver = Nothing
            DataXml.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTXT & ".xml")

            If File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTXT & ".xml") = True Then
                ' NomeFileXML_TMP is form-level state and labels the single root node, whose key
                ' is "NomeFile".
                NomeFileXML_TMP = Trim(NomeFileTXT)
            End If
            MyNode = TreeView1.Nodes.Add("NomeFile", NomeFileXML_TMP)

            MyNode.NodeFont = New Font("Arial", 9, FontStyle.Bold)
            MyNode.ForeColor = Color.Blue
            ' The whole document element hangs under that one root, so TreeView1.Nodes holds one
            ' node and the loop below calls SegnalaErrori once, with x = 0.
            AddTreeViewChildNodes(MyNode.Nodes, DataXml.DocumentElement)

            TreeView1.ExpandAll()

            If TreeView1.Nodes.Count > 0 Then
                TreeView1.TopNode = TreeView1.Nodes(0)
                TreeView1.Focus()
            End If

            TreeView1.SelectedNode = Nothing

            ' The error counter is reset before SegnalaErrori runs.
            NumeroErroriPresenti = 0
            For x = 0 To TreeView1.Nodes.Count - 1
                SegnalaErrori(x)
            Next

            TreeView1.Visible = True
            CaricaDocumentiInCombo()
        End If
    End Sub

    ''' <summary>
    ''' Recursive walk over ChildNodes only, so attributes never appear. Text and CDATA nodes become
    ''' bold leaves labelled with their trimmed content; other nodes are labelled and keyed by name.
    ''' &lt;Numero&gt;12&lt;/Numero&gt; thus becomes node "Numero" with one child "12", which is why
    ''' the form reads values as .Nodes("Name").Nodes(0).Text.
    ''' </summary>
    Private Sub AddTreeViewChildNodes(parent_nodes As TreeNodeCollection, xml_node As XmlNode)
        ' Add the nodes.
        For Each child_node As XmlNode In xml_node.ChildNodes

            Dim new_node As TreeNode
            If child_node.NodeType = XmlNodeType.Text Then
                new_node = parent_nodes.Add(Trim(child_node.Name), Trim(child_node.InnerText))
                new_node.NodeFont = New Font("Arial", 9, FontStyle.Bold)
            Else
                If child_node.NodeType = XmlNodeType.CDATA Then
                    new_node = parent_nodes.Add(Trim(child_node.Name), Trim(child_node.Value))
                    new_node.NodeFont = New Font("Arial", 9, FontStyle.Bold)
                Else
                    new_node = parent_nodes.Add(Trim(child_node.Name), Trim(child_node.Name))
                End If
            End If

            If child_node.Name = "FatturaElettronicaBody" Then
            End If

            AddTreeViewChildNodes(new_node.Nodes, child_node)
        Next child_node
    End Sub

    Private Sub ChiudiNodi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles ChiudiNodi.LinkClicked
        ' Hiding the tree during CollapseAll means it is redrawn once at the end.
        TreeView1.Visible = False
        If TreeView1.Nodes.Count > 0 Then TreeView1.CollapseAll()
        TreeView1.Visible = True
        TreeView1.Focus()
        TreeView1.SelectedNode = Nothing
    End Sub

    Private Sub EspandiNodi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles EspandiNodi.LinkClicked
        TreeView1.Visible = False
        If TreeView1.Nodes.Count > 0 Then
            TreeView1.ExpandAll()
            ' After expanding, the view scrolls back to the root node.
            TreeView1.TopNode = TreeView1.Nodes(0)
        End If
        TreeView1.Visible = True
        TreeView1.Focus()
        TreeView1.SelectedNode = Nothing
    End Sub


    ''' <summary>
    ''' Works only on the body whose 1-based position equals Val(IndiceFattureInXml.Text). A blank
    ''' index gives 0, matches no body, and leaves Griglia as DimensionaGriglia prepared it.
    ''' </summary>
    Sub CaricaModalitaDiPagamentoInGriglia()
        Dim x As Integer
        Dim i As Integer
        Dim MN As TreeNode() = TreeView1.Nodes.Find("FatturaElettronicaBody", True)

        DimensionaGriglia()
        Dim MyPagato As String = ""
        Dim Tot As Double = 0
        Dim TotalePagamenti As Double = 0
        For x = 0 To MN.Length - 1
            If x = Val(IndiceFattureInXml.Text) - 1 Then
                ' Nodes.Contains(Nodes("Name")) tests for presence: the key indexer returns
                ' Nothing for a missing child, and Contains(Nothing) is False.
                If MN(x).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes.Contains(MN(x).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("ImportoTotaleDocumento")) Then
                    ' TotalePagamenti stays 0 when ImportoTotaleDocumento is absent, and the total
                    ' label is then not updated.
                    TotalePagamenti = ConvertiInNumero(ConvertiImportoXMLInNormale(MN(x).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("ImportoTotaleDocumento").Nodes(0).Text))
                End If

                If TotalePagamenti > 0 Then
                    LabelTotaleDocumento.Text = "Totale documento: " & FormatNumber(TotalePagamenti, g_DecimaliValuta, , , ) & " €"
                    LabelTotaleDocumento.Visible = True
                End If

                If MN(x).Nodes.Contains(MN(x).Nodes("DatiPagamento")) = True Then
                    ' Find searches recursively, so DettaglioPagamento nodes under every
                    ' DatiPagamento block of this body are collected.
                    Dim MyNodePag As TreeNode() = MN(x).Nodes.Find("DettaglioPagamento", True)

                    For i = 0 To MyNodePag.Length - 1

                        Griglia.Rows.Add()
                        ' The payment code is shown together with the description looked up for
                        ' it.
                        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = MyNodePag(i).Nodes("ModalitaPagamento").Nodes(0).Text & " - " & TrovaDescrizionePagamentoInXML(MyNodePag(i).Nodes("ModalitaPagamento").Nodes(0).Text)

                        If MyNodePag(i).Nodes.Contains(MyNodePag(i).Nodes("IBAN")) = True Then
                            Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = MyNodePag(i).Nodes("IBAN").Nodes(0).Text
                        Else
                            Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                        End If

                        If MyNodePag(i).Nodes.Contains(MyNodePag(i).Nodes("IstitutoFinanziario")) = True Then
                            ' Errors while reading the bank name are ignored, leaving the cell
                            ' unset.
                            On Error Resume Next
                            Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = MyNodePag(i).Nodes("IstitutoFinanziario").Nodes(0).Text
                            On Error GoTo 0
                        Else
                            Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = ""
                        End If

                        If MyNodePag(i).Nodes.Contains(MyNodePag(i).Nodes("DataScadenzaPagamento")) = True Then
                            Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = ConvertiDataXMLInNormale(MyNodePag(i).Nodes("DataScadenzaPagamento").Nodes(0).Text)
                        Else
                            Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = ""
                        End If

                        If MyNodePag(i).Nodes.Contains(MyNodePag(i).Nodes("ImportoPagamento")) = True Then

                            Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = FormatNumber(ConvertiImportoXMLInNormale(MyNodePag(i).Nodes("ImportoPagamento").Nodes(0).Text), g_DecimaliValuta,,,)
                            ' Tot sums the instalment amounts for the check below.
                            Tot = Tot + ConvertiInNumero(ConvertiImportoXMLInNormale(MyNodePag(i).Nodes("ImportoPagamento").Nodes(0).Text))
                        Else
                            Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = ""
                        End If

                        ' Column 5 is the selection flag, cleared by default.
                        Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = False
                    Next
                End If

                ' Every row is flagged when the grid has one row or the instalments do not exceed
                ' the document total. A total of 1000 with 500 + 500 flags all rows; 600 + 500
                ' flags none. With no total, 0, several instalments flag none.
                If Griglia.RowCount = 1 Or Tot <= TotalePagamenti Then
                    For i = 0 To Griglia.RowCount - 1
                        Griglia.Rows(i).Cells(5).Value = True
                    Next
                End If
                Griglia.ClearSelection()
                ' Only the selected body is processed.
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' For each body, the index combo gets i + 1 and FattureInXml gets "type n° number del date",
    ''' both after the blank item so the two lists stay aligned.
    ''' </summary>
    Sub CaricaDocumentiInCombo()
        Dim i As Integer

        Dim MN As TreeNode() = TreeView1.Nodes.Find("FatturaElettronicaBody", True)
        For i = 0 To MN.Length - 1
            IndiceFattureInXml.Items.Add(i + 1)
            FattureInXml.Items.Add(TrovaTipoDocumentoXML(MN(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("TipoDocumento").Nodes(0).Text) _
            & " n° " & MN(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Numero").Nodes(0).Text & " del " & MN(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes(0).Text)
        Next

        ' After the loop, i equals MN.Length, so i = 1 means exactly one body. That body is then
        ' selected automatically and the picker is locked; with zero bodies the picker stays
        ' enabled and nothing is selected.
        If i = 1 Then
            IndiceFattureInXml.Text = 1
            FattureInXml.Enabled = False
        Else
            FattureInXml.Enabled = True
        End If

        LabelLottoDiFatture.ForeColor = Color.Gray
        ' The payment grid loads last so that it sees the index set above.
        CaricaCodiciArticoloInCombo()
        CaricaModalitaDiPagamentoInGriglia()

    End Sub
End Class
