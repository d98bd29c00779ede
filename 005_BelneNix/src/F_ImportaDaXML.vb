' Imports invoice or spreadsheet lines into the rows of F_Documenti, from either an electronic
' invoice XML (plain or wrapped in a .p7m signed envelope) or an Excel .xls sheet. For XML, the
' file is copied into the temporary folder, cleaned and mirrored into TreeView1. The tree, not the
' XmlDocument, is then searched by node key to fill the article-code combo and the eight-column
' preview grid Griglia. For Excel, sheet names come from the OLE DB schema, the chosen sheet fills
' GrigliaAnteprimaExcel, and seven mapping combos decide which sheet column feeds each Griglia
' column. The import button copies Griglia into F_Documenti.Righe and can also carry the customer
' data from the invoice header. For this reason AggiornaTreeview must run before the XML grid fill
' and before the import.
Imports Ionic.Zip
Imports System.ComponentModel.ComponentResourceManager
Imports System.Math
Imports System.IO
Imports System.Data.OleDb
Imports System.Xml
Imports System.Security.Cryptography.Pkcs

Public Class F_ImportaDaXML
#Region "Caricamento e chiusura Form"
    ''' <summary>
    ''' Disposing on close releases the controls at once, so the tree, grids and combos filled here
    ''' do not outlive the window.
    ''' </summary>
    Private Sub F_ImportaDaXML_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        ' The base call runs first, so Size already includes the scaling factor when it is copied
        ' into both limits.
        MyBase.ScaleControl(factor, specified)
        MinimumSize = Size : MaximumSize = Size
    End Sub
    Private Sub F_ImportaDaXML_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        GrigliaAnteprimaExcel.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAnteprimaExcel.DefaultCellStyle.ForeColor = Color.Black
        GrigliaAnteprimaExcel.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaAnteprimaExcel.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        ' Griglia gets its eight headers before any file is chosen, so the empty preview already
        ' shows the column layout.
        DimensionaGriglia()
    End Sub
#End Region

#Region "Procedure e funzioni utili per il trattamento del file XML"
    ''' <summary>
    ''' Holds the trimmed base name of the chosen file, set once the cleaned copy exists in the
    ''' temporary folder; it becomes the text of the tree's root node.
    ''' </summary>
    Private NomeFileXML_TMP As String
    ''' <summary>
    ''' Loads the selected invoice and rebuilds TreeView1 from it. Two files are written to the
    ''' temporary folder: a timestamped raw copy and a cleaned copy named after the original file.
    ''' The tree is built from the cleaned copy. Any runtime error jumps to L0, which reports it and
    ''' closes the form.
    ''' </summary>
    Sub AggiornaTreeview()
        On Error GoTo L0
        Dim XML As New XmlDocument
        Dim stringa As String
        Dim NomeFileTMP As String
        Dim TMP As String
        Dim NodoRadice As TreeNode

        ' The name has one-second resolution, for example XMLTemp- followed by day, month, year,
        ' hour, minute and second. File.Copy does not overwrite, so an existing file with the same
        ' name makes the copy raise and control goes to L0.
        NomeFileTMP = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmss") & ".xml"

        ' The tree stays hidden while it is rebuilt and is shown again only at the end; on the
        ' early exit for a non-invoice file it stays hidden and empty.
        TreeView1.Visible = False
        TreeView1.Nodes.Clear()
        If Not File.Exists(PercorsoFile.Text) Then Me.Close()

        ' The extension test is an exact string match. A .p7m file is a CMS signed envelope:
        ' SignedCms.Decode parses it, and ContentInfo.Content holds the embedded payload bytes,
        ' which are written out as the raw copy.
        If Path.GetExtension(PercorsoFile.Text) = ".p7m" Then
            Dim msg As New SignedCms
            If File.Exists(PercorsoFile.Text) Then
                msg.Decode(File.ReadAllBytes(PercorsoFile.Text))
            End If
            ' GetFileNameWithoutExtension removes only the last extension, so "fattura.xml.p7m"
            ' gives "fattura.xml" and the cleaned copy is saved as "fattura.xml.xml".
            TMP = Path.GetFileNameWithoutExtension(PercorsoFile.Text)
            File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTMP, msg.ContentInfo.Content)
        Else
            TMP = Path.GetFileNameWithoutExtension(PercorsoFile.Text)
            File.Copy(PercorsoFile.Text, g_CartellaCondivisaFileTemporanei & "\" & NomeFileTMP)
        End If

        Dim MyXML As XmlDocument
        MyXML = New System.Xml.XmlDocument()
        ' With no resolver, Load does not fetch external DTDs or entities referenced by the file.
        MyXML.XmlResolver = Nothing
        MyXML.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTMP)
        stringa = MyXML.InnerXml
        ' The cleaned text is what gets checked and saved. MyXML itself is not used again.
        stringa = PulisciTestoFatturaXML(stringa)

        ' This is a plain substring test over the whole text, so any file containing that element
        ' name anywhere passes.
        If Not stringa.Contains("FatturaElettronicaHeader") Then
            MsgBox("Attenzione, il file selezionato non è una fattura elettronica.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' WriteAllText overwrites a copy left by an earlier load of the same file, and the second
        ' XmlDocument is built from this cleaned file.
        File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & TMP & ".xml", stringa)
        XML.XmlResolver = Nothing
        XML.Load(g_CartellaCondivisaFileTemporanei & "\" & TMP & ".xml")

        If File.Exists(g_CartellaCondivisaFileTemporanei & "\" & TMP & ".xml") Then
            NomeFileXML_TMP = Trim(TMP)
        End If


        ' The root is keyed "NomeFile" and the document element becomes its child. Later Find
        ' calls with searchAllChildren therefore still reach the invoice nodes below it.
        NodoRadice = TreeView1.Nodes.Add("NomeFile", NomeFileXML_TMP)
        NodoRadice.NodeFont = New Font("Arial", 9, FontStyle.Bold)
        NodoRadice.ForeColor = Color.Blue

        AddTreeViewChildNodes(NodoRadice.Nodes, XML.DocumentElement)
        TreeView1.ExpandAll()

        If TreeView1.Nodes.Count > 0 Then
            TreeView1.TopNode = TreeView1.Nodes(0)
            TreeView1.Focus()
        End If

        TreeView1.SelectedNode = Nothing
        ' Runs after the tree is complete because it reads it. When it auto-selects the only code
        ' type, the combo's SelectedIndexChanged handler also fills Griglia.
        CaricaCodiciArticoloInCombo()

        TreeView1.Visible = True

        On Error GoTo 0
        Exit Sub
L0:
        ' The cursor is reset here because an error can interrupt a grid fill that had set the
        ' wait cursor.
        Cursor = Cursors.Default
        MsgBox("Attenzione, si è verificato un errore durante la procedura di importazione, impossibile continuare!" & vbCrLf &
               "Errore: " & Err.Description, MsgBoxStyle.Critical)
        Close()
    End Sub
    ''' <summary>
    ''' Copies the XML tree into TreeView nodes recursively. Elements become nodes whose key and
    ''' text are both the tag name. Text and CDATA nodes become children keyed "#text" or
    ''' "#cdata-section" whose text is the trimmed value. For example, an element holding "2.00"
    ''' under the tag Quantita becomes node "Quantita" with one child whose text is "2.00". That is
    ''' why callers read values as .Nodes("Tag").Nodes(0).Text. Attributes are not part of
    ''' ChildNodes, so they do not appear.
    ''' </summary>
    Private Sub AddTreeViewChildNodes(ByVal parent_nodes As TreeNodeCollection, ByVal xml_node As XmlNode)
        Dim child_node As TreeNode
        For Each child_xml_node As XmlNode In xml_node.ChildNodes
            If child_xml_node.NodeType = XmlNodeType.Text Then
                child_node = parent_nodes.Add(Trim(child_xml_node.Name), Trim(child_xml_node.InnerText))
                child_node.NodeFont = New Font("Arial", 9, FontStyle.Bold)
            ElseIf child_xml_node.NodeType = XmlNodeType.CDATA Then
                child_node = parent_nodes.Add(Trim(child_xml_node.Name), Trim(child_xml_node.Value))
                child_node.NodeFont = New Font("Arial", 9, FontStyle.Bold)
            Else
                child_node = parent_nodes.Add(Trim(child_xml_node.Name), Trim(child_xml_node.Name))
            End If
            ' Called for every child. Text and CDATA nodes have no children, so the recursion ends
            ' there.
            AddTreeViewChildNodes(child_node.Nodes, child_xml_node)
        Next child_xml_node
    End Sub
    ''' <summary>
    ''' Empties Griglia and rebuilds its fixed eight columns. The fill and import code address cells
    ''' by index: 0 code, 1 description, 2 unit, 3 quantity, 4 price, 5 discount, 6 VAT, 7 total.
    ''' Changing this order shifts every one of those reads and writes.
    ''' </summary>
    Sub DimensionaGriglia()
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        ' Setting ColumnCount to zero drops every column together with its rows, so the grid
        ' starts from nothing before the columns are inserted.
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        Dim NewColumn1, NewColumn2, NewColumn3, NewColumn4, NewColumn5, NewColumn6, NewColumn7, NewColumn8 As DataGridViewTextBoxColumn
        NewColumn1 = New DataGridViewTextBoxColumn()
        NewColumn1.HeaderText = "Codice"
        NewColumn1.Width = 80
        NewColumn2 = New DataGridViewTextBoxColumn()
        NewColumn2.HeaderText = "Descrizione"
        NewColumn2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        NewColumn3 = New DataGridViewTextBoxColumn()
        NewColumn3.HeaderText = "UM"
        NewColumn3.Width = 30
        NewColumn4 = New DataGridViewTextBoxColumn()
        NewColumn4.HeaderText = "Q.tà"
        NewColumn4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        NewColumn4.Width = 70
        NewColumn5 = New DataGridViewTextBoxColumn()
        NewColumn5.HeaderText = "Prezzo"
        NewColumn5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        NewColumn5.Width = 80
        NewColumn6 = New DataGridViewTextBoxColumn()
        NewColumn6.HeaderText = "Sc."
        NewColumn6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        NewColumn6.Width = 40
        NewColumn7 = New DataGridViewTextBoxColumn()
        NewColumn7.HeaderText = "Iva"
        NewColumn7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        NewColumn7.Width = 30
        NewColumn8 = New DataGridViewTextBoxColumn()
        NewColumn8.HeaderText = "Totale"
        NewColumn8.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        NewColumn8.Width = 80

        Griglia.Columns.Insert(0, NewColumn1)
        Griglia.Columns.Insert(1, NewColumn2)
        Griglia.Columns.Insert(2, NewColumn3)
        Griglia.Columns.Insert(3, NewColumn4)
        Griglia.Columns.Insert(4, NewColumn5)
        Griglia.Columns.Insert(5, NewColumn6)
        Griglia.Columns.Insert(6, NewColumn7)
        Griglia.Columns.Insert(7, NewColumn8)
        ' With sorting disabled, the rows keep the order of the source lines, which is the order
        ' in which they are imported.
        For ColonnaCorrente As Integer = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(ColonnaCorrente).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True
        Griglia.ClearSelection()
    End Sub
    ''' <summary>
    ''' Every refresh starts from an empty Griglia, then fills it from whichever source the radio
    ''' buttons select.
    ''' </summary>
    Sub AggiornaGriglia()
        DimensionaGriglia()
        If FileXML.Checked Then
            AggiornaGrigliaXML()
        Else
            AggiornaGrigliaExcel()
        End If
    End Sub
#End Region

#Region "Procedure e funzioni per il caricamento della griglia in anteprima XML"
    ''' <summary>
    ''' Loads the selected sheet of the .xls file into GrigliaAnteprimaExcel through the Jet OLE DB
    ''' provider. The sheet name gets a "$" suffix as its table name, so sheet "Listino" is read
    ''' with select * from [Listino$]. Jet takes the first row as column names by default, and these
    ''' become the header texts offered by the mapping combos.
    ''' </summary>
    Sub AggiornaGrigliaExcel()
        On Error GoTo L0

        Cursor = Cursors.WaitCursor
        GrigliaAnteprimaExcel.Visible = False
        GrigliaAnteprimaExcel.DataSource = Nothing
        GrigliaAnteprimaExcel.RowCount = 1
        GrigliaAnteprimaExcel.CurrentCell = Nothing
        GrigliaAnteprimaExcel.ColumnCount = 0
        GrigliaAnteprimaExcel.Refresh()

        ' With no file on disk, the preview is left empty but visible and no error is shown. This
        ' is the case right after PreparaForm has cleared the path.
        If Not File.Exists(PercorsoFile.Text) Then
            GrigliaAnteprimaExcel.Visible = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim MyConnect As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & PercorsoFile.Text & " '; Extended Properties=Excel 8.0;")
        Dim da As New OleDbDataAdapter("select * from [" & NomeFoglio.Text & "$]", MyConnect)
        Dim ds As New DataSet
        da.Fill(ds)
        GrigliaAnteprimaExcel.DataSource = ds.Tables(0).DefaultView
        MyConnect.Close()

        GrigliaAnteprimaExcel.Visible = True
        ' Every column except the last is set to 95 pixels; the last keeps its automatic width.
        For ColonnaCorrente As Integer = 0 To GrigliaAnteprimaExcel.ColumnCount - 1
            If ColonnaCorrente <> GrigliaAnteprimaExcel.ColumnCount - 1 Then
                GrigliaAnteprimaExcel.Columns(ColonnaCorrente).Width = 95
            End If
        Next
        ' Blank rows are removed before the header names are loaded, so a later column mapping
        ' works only on rows that hold data.
        EliminaRigheVuote()
        CaricaNomiColonne()

        GrigliaAnteprimaExcel.ClearSelection()
        Cursor = Cursors.Default

        Exit Sub
L0:
        Cursor = Cursors.Default
        MsgBox("Errore in apertura file!", MsgBoxStyle.Critical)
        MyConnect.Close()
        Me.Close()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Fills Griglia from TreeView1, adding one row for each DettaglioLinee under the
    ''' DatiBeniServizi of every FatturaElettronicaBody, so an invoice file with several bodies
    ''' gives all their lines in sequence. The code cell takes the CodiceValore of the first
    ''' CodiceArticolo whose CodiceTipo equals the combo text, or "CodArt" when the combo is blank.
    ''' The value is skipped when it is "#CC" or "#RI". A missing required element such as
    ''' Descrizione, PrezzoUnitario, AliquotaIva or PrezzoTotale raises, and L0 closes the form.
    ''' </summary>
    Sub AggiornaGrigliaXML()
        On Error GoTo L0

        LabelTotaleRighe.Text = ""
        Cursor = Cursors.WaitCursor

        Dim NodoFatturaElettronicaBody As TreeNode() = TreeView1.Nodes.Find("FatturaElettronicaBody", True)
        Dim ContatoreNodoBody As Integer
        Dim ContatoreNodoDettaglioLinee As Integer
        Dim CodiceTipoDaImportare As String
        Dim PrezzoUnitarioArrotondato As String
        Dim TestoDaMostrare As String
        Dim DettaglioLinee() As TreeNode
        Dim NodoFiglioCodiceArticolo As Integer
        Dim CodiceTipoDaControllare As TreeNode()
        Dim Sconto As Double
        Dim Tot, ScontoUnitario, Qta As Double

        For ContatoreNodoBody = 0 To NodoFatturaElettronicaBody.Length - 1
            DettaglioLinee = NodoFatturaElettronicaBody(ContatoreNodoBody).Nodes("DatiBeniServizi").Nodes.Find("DettaglioLinee", True)
            TestoDaMostrare = ""

            If Trim(SelezioneCodiceArticoloDocumentoDaImportare.Text) <> "" Then
                CodiceTipoDaImportare = Trim(SelezioneCodiceArticoloDocumentoDaImportare.Text)
            Else
                CodiceTipoDaImportare = "CodArt"
            End If

            For ContatoreNodoDettaglioLinee = 0 To DettaglioLinee.Length - 1
                Griglia.Rows.Add()

                ' Nodes(key) returns Nothing when no child has that key, and Contains(Nothing) is
                ' False, so this idiom tests whether the child element exists.
                If DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes.Contains(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("CodiceArticolo")) Then
                    ' Find searches all descendants, so every CodiceArticolo of the line is
                    ' examined. Exit For keeps the first one whose type matches.
                    CodiceTipoDaControllare = DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes.Find("CodiceArticolo", True)
                    For NodoFiglioCodiceArticolo = 0 To CodiceTipoDaControllare.Length - 1
                        If CodiceTipoDaControllare(NodoFiglioCodiceArticolo).Nodes("CodiceTipo").Nodes(0).Text = CodiceTipoDaImportare Then
                            If CodiceTipoDaControllare(NodoFiglioCodiceArticolo).Nodes("CodiceValore").Nodes(0).Text <> "#CC" _
                                And CodiceTipoDaControllare(NodoFiglioCodiceArticolo).Nodes("CodiceValore").Nodes(0).Text <> "#RI" Then
                                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = CodiceTipoDaControllare(NodoFiglioCodiceArticolo).Nodes("CodiceValore").Nodes(0).Text
                            End If
                            Exit For
                        End If
                    Next
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ""
                End If

                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = PulisciStringaDaCaratteriSpeciali(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("Descrizione").Nodes(0).Text)
                If DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes.Contains(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("UnitaMisura")) Then
                    ' The unit is lowercased and written only when EsistenzaUM accepts it.
                    ' Otherwise the unit cell stays empty.
                    If EsistenzaUM(LCase(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("UnitaMisura").Nodes(0).Text)) Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = LCase(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("UnitaMisura").Nodes(0).Text)
                    End If
                End If

                If DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes.Contains(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("Quantita")) Then
                    ' Invoice amounts use "." as decimal mark. ConvertiImportoXMLInNormale turns
                    ' "2.50" into "2,50" before the numeric conversion, and the result is shown
                    ' with g_DecimaliQta decimals. A line without Quantita shows 1.
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = FormatNumber(ConvertiInNumero(ConvertiImportoXMLInNormale(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("Quantita").Nodes(0).Text)), g_DecimaliQta)
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = FormatNumber(1, g_DecimaliQta)
                End If
                PrezzoUnitarioArrotondato = FormatNumber(ConvertiInNumero(ConvertiImportoXMLInNormale(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("PrezzoUnitario").Nodes(0).Text)), g_DecimaliPrezzo)
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = PrezzoUnitarioArrotondato

                ' The discount is derived, not read. The unit price is compared with the line
                ' total divided by the quantity. For example, PrezzoUnitario 10.00, Quantita 2.00
                ' and PrezzoTotale 18.00 compare 10 with 9. A quantity is taken as 1 when absent.
                If DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes.Contains(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("ScontoMaggiorazione")) Then
                    If DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes.Contains(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("Quantita")) Then
                        Qta = ConvertiInNumero(ConvertiImportoXMLInNormale(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("Quantita").Nodes(0).Text))
                    Else
                        Qta = 1
                    End If
                    ' Despite its name, ScontoUnitario holds the undiscounted unit price here.
                    ScontoUnitario = ConvertiInNumero(ConvertiImportoXMLInNormale(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("PrezzoUnitario").Nodes(0).Text))
                    Tot = ConvertiInNumero(ConvertiImportoXMLInNormale(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("PrezzoTotale").Nodes(0).Text))
                    Sconto = CalcolaPercentualeSconto(ScontoUnitario, Tot / Qta)
                    ' Only a positive percentage is shown, formatted "#0.##" with no trailing
                    ' zeros, so 12.5 shows as 12.5 and 10 as 10.
                    If Sconto > 0 Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = Format(Sconto, "#0.##")
                    End If
                End If
                ' The rate text is mapped through TrovaCodiceIvaDaInserire, so any rate it does
                ' not list leaves the VAT cell empty.
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = TrovaCodiceIvaDaInserire(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("AliquotaIva").Nodes(0).Text)
                ' The total column takes the invoice's own PrezzoTotale with g_DecimaliValuta
                ' decimals. It is not computed from quantity and price.
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = FormatNumber(ConvertiInNumero(ConvertiImportoXMLInNormale(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("PrezzoTotale").Nodes(0).Text)), g_DecimaliValuta)
                TestoDaMostrare = ""
            Next
        Next


        ' Setting the label text also toggles its visibility through LabelTotaleRighe_TextChanged.
        If Griglia.RowCount > 0 Then LabelTotaleRighe.Text = "Totale linee: " & Griglia.RowCount
        Cursor = Cursors.Default
        Griglia.ClearSelection()

        On Error GoTo 0
        Exit Sub
L0:
        Cursor = Cursors.Default
        MsgBox("Attenzione, si è verificato un errore durante la procedura di importazione, impossibile continuare!" & vbCrLf &
               "Errore: " & Err.Description, MsgBoxStyle.Critical)
        Close()
    End Sub
    ''' <summary>
    ''' Together with the SelectionChanged handler, this clears any selection as soon as it appears,
    ''' so Griglia never shows a highlighted row.
    ''' </summary>
    Private Sub Griglia_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        Griglia.ClearSelection()
    End Sub
    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()
    End Sub
#End Region

#Region "Procedure e funzioni per la determinazione dell'iva e dell'unità di misura"
    ''' <summary>
    ''' Linear scan of the code-type combo. It returns True on the first item equal to the given
    ''' text and False when none matches, including on an empty combo.
    ''' </summary>
    Public Function EsistenzaCodiceInCombo(ByVal CodiceTMP As String) As Boolean
        EsistenzaCodiceInCombo = False

        For ContatoreCombo As Integer = 0 To SelezioneCodiceArticoloDocumentoDaImportare.Items.Count - 1
            If SelezioneCodiceArticoloDocumentoDaImportare.Items(ContatoreCombo) = CodiceTMP Then
                EsistenzaCodiceInCombo = True
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Only swaps "." for ",": "1234.50" becomes "1234,50". The text is otherwise left as it is.
    ''' </summary>
    Public Function ConvertiImportoXMLInNormale(ByVal Importo As String) As String
        ConvertiImportoXMLInNormale = Replace(Importo, ".", ",")
    End Function
    ''' <summary>
    ''' Maps an invoice rate to a VAT code only for the exact texts listed, and only when
    ''' EsistenzaCodiceIva accepts that code. Any other text, such as "5.00" or "22.0", returns an
    ''' empty string.
    ''' </summary>
    Function TrovaCodiceIvaDaInserire(ByVal CodiceTMP As String) As String
        TrovaCodiceIvaDaInserire = ""
        Select Case CodiceTMP
            Case "22.00"
                If EsistenzaCodiceIva("22") Then
                    TrovaCodiceIvaDaInserire = "22"
                End If
            Case "10.00"
                If EsistenzaCodiceIva("10") Then
                    TrovaCodiceIvaDaInserire = "10"
                End If
            Case "4.00", "04.00"
                If EsistenzaCodiceIva("4") Then
                    TrovaCodiceIvaDaInserire = "4"
                End If
            Case "0.00"
                If EsistenzaCodiceIva("0") Then
                    TrovaCodiceIvaDaInserire = "0"
                End If
        End Select
    End Function
#End Region

#Region "Procedure e funzioni per il riempimento delle combo"
    ''' <summary>
    ''' Collects the distinct CodiceTipo values found under any CodiceArticolo in every line of
    ''' every body, after a leading blank item. With On Error Resume Next, a failing lookup skips
    ''' its statement and the scan carries on.
    ''' </summary>
    Sub CaricaCodiciArticoloInCombo()
        On Error Resume Next

        SelezioneCodiceArticoloDocumentoDaImportare.Items.Clear()
        SelezioneCodiceArticoloDocumentoDaImportare.Items.Add("")

        Dim NodoFatturaElettronicaBody() As TreeNode = TreeView1.Nodes.Find("FatturaElettronicaBody", True)
        Dim ContatoreNodoBody As Integer
        Dim ContatoreNodoDettaglioLinee As Integer
        Dim NodoFiglioCodiceArticolo As Integer
        Dim DettaglioLinee() As TreeNode
        Dim CodiceTipoDaControllare() As TreeNode

        For ContatoreNodoBody = 0 To NodoFatturaElettronicaBody.Length - 1
            DettaglioLinee = NodoFatturaElettronicaBody(ContatoreNodoBody).Nodes("DatiBeniServizi").Nodes.Find("DettaglioLinee", True)
            For ContatoreNodoDettaglioLinee = 0 To DettaglioLinee.Length - 1
                If DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes.Contains(DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes("CodiceArticolo")) Then
                    CodiceTipoDaControllare = DettaglioLinee(ContatoreNodoDettaglioLinee).Nodes.Find("CodiceArticolo", True)
                    For NodoFiglioCodiceArticolo = 0 To CodiceTipoDaControllare.Length - 1
                        If EsistenzaCodiceInCombo(CodiceTipoDaControllare(NodoFiglioCodiceArticolo).Nodes("CodiceTipo").Nodes(0).Text) = False Then
                            SelezioneCodiceArticoloDocumentoDaImportare.Items.Add(CodiceTipoDaControllare(NodoFiglioCodiceArticolo).Nodes("CodiceTipo").Nodes(0).Text)
                        End If
                    Next
                End If
            Next
        Next

        ' One item means only the blank, so no code types exist and the combo is disabled. Two
        ' items mean exactly one type, which is preselected and so fills the grid. With more
        ' items, for example "", "EAN" and "CodArt", nothing is selected and the user must choose.
        If SelezioneCodiceArticoloDocumentoDaImportare.Items.Count = 1 Then
            SelezioneCodiceArticoloDocumentoDaImportare.Enabled = False
        Else
            SelezioneCodiceArticoloDocumentoDaImportare.Enabled = True
            If SelezioneCodiceArticoloDocumentoDaImportare.Items.Count = 2 Then
                SelezioneCodiceArticoloDocumentoDaImportare.SelectedIndex = 1
            End If
        End If

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Sets the dialog filter for the current mode, then loads the chosen file. In Excel mode a
    ''' single sheet is selected automatically, which also fires NomeFoglio_SelectedIndexChanged. In
    ''' XML mode the grid is filled directly only when no code types exist, because then no combo
    ''' selection event will fire.
    ''' </summary>
    Private Sub SelezionaFile_Click(sender As System.Object, e As System.EventArgs) Handles SelezionaFile.Click
        If FileExcel.Checked Then
            OpenFileDialog1.Filter = "File Excel (*.xls)|*.xls"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Seleziona file Excel ..."
        Else
            OpenFileDialog1.Filter = "Fattura Elettronica (*.xml,*.p7m)|*.xml;*.p7m"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Seleziona fattura elettronica ..."
        End If

        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            PercorsoFile.Text = OpenFileDialog1.FileName
            If FileExcel.Checked Then
                CaricaNomiFogli()
                If NomeFoglio.Items.Count = 1 Then
                    NomeFoglio.SelectedIndex = 0
                    AggiornaGriglia()
                End If
            Else
                AggiornaTreeview()
                If SelezioneCodiceArticoloDocumentoDaImportare.Items.Count = 1 Then
                    AggiornaGriglia()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists the workbook's sheets through the OLE DB schema with the "TABLE" restriction. Sheet
    ''' table names end in "$", which Mid drops, so "Foglio1$" is shown as "Foglio1". On Error
    ''' Resume Next skips any failing statement instead of raising.
    ''' </summary>
    Sub CaricaNomiFogli()
        On Error Resume Next

        Dim MyConnect As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & PercorsoFile.Text & " '; Extended Properties=Excel 8.0;")
        MyConnect.Open()
        Dim MyDataTable As DataTable = MyConnect.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        MyConnect.Close()

        Dim TMP As String
        TMP = ""
        NomeFoglio.Items.Clear()
        For CicloFogli As Integer = 0 To MyDataTable.Rows.Count - 1
            TMP = MyDataTable.Rows(CicloFogli)("TABLE_NAME").ToString
            NomeFoglio.Items.Add(Mid(TMP, 1, TMP.Length - 1))
        Next
        ' The sheet combo is usable only when at least one sheet was listed.
        If NomeFoglio.Items.Count > 0 Then
            NomeFoglio.Enabled = True
        Else
            NomeFoglio.Enabled = False
        End If

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Each of the seven mapping combos gets a blank item followed by every preview header. Any
    ''' target field can therefore be mapped to any sheet column or left unmapped.
    ''' </summary>
    Sub CaricaNomiColonne()
        ColonnaCodice.Items.Add("")
        ColonnaDescrizione.Items.Add("")
        ColonnaUM.Items.Add("")
        ColonnaQuantita.Items.Add("")
        ColonnaPrezzo.Items.Add("")
        ColonnaSconto.Items.Add("")
        ColonnaIva.Items.Add("")

        For ContatoreColonna As Integer = 0 To GrigliaAnteprimaExcel.ColumnCount - 1
            ColonnaCodice.Items.Add(GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText)
            ColonnaDescrizione.Items.Add(GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText)
            ColonnaUM.Items.Add(GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText)
            ColonnaQuantita.Items.Add(GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText)
            ColonnaPrezzo.Items.Add(GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText)
            ColonnaSconto.Items.Add(GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText)
            ColonnaIva.Items.Add(GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText)
        Next
    End Sub
    ''' <summary>
    ''' Choosing another code type rebuilds the grid, because the code column depends on it.
    ''' </summary>
    Private Sub SelezioneCodiceArticoloDocumentoDaImportare_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SelezioneCodiceArticoloDocumentoDaImportare.SelectedIndexChanged
        AggiornaGriglia()
    End Sub
#End Region

#Region "Procedure e funzioni per il caricamento della griglia in anteprima Excel"
    ''' <summary>
    ''' Removes preview rows whose cells' formatted values join to an empty string. The loop runs
    ''' from the last row upward so that a removal never shifts rows not yet visited. The
    ''' accumulator is reset only after a non-empty row, because an empty row leaves it empty
    ''' anyway.
    ''' </summary>
    Sub EliminaRigheVuote()
        On Error Resume Next

        Dim TestoVuoto As String = ""

        If GrigliaAnteprimaExcel.Rows.Count > 0 Then
            For CicloRiga As Integer = GrigliaAnteprimaExcel.RowCount - 1 To 0 Step -1
                For CicloColonna As Integer = 0 To GrigliaAnteprimaExcel.ColumnCount - 1
                    TestoVuoto = TestoVuoto & GrigliaAnteprimaExcel.Rows(CicloRiga).Cells(CicloColonna).FormattedValue
                Next

                If TestoVuoto = "" Then
                    GrigliaAnteprimaExcel.Rows.Remove(GrigliaAnteprimaExcel.Rows(CicloRiga))
                Else
                    TestoVuoto = ""
                End If
            Next
        End If

        On Error GoTo 0
    End Sub
#End Region

#Region "Gestione delle combo per il caricamento della griglia in anteprima Excel"
    ''' <summary>
    ''' A change of mode resets the paths and combos, then refreshes. PreparaForm does not clear
    ''' TreeView1, so in XML mode the grid is refilled from any tree already loaded, with the
    ''' default "CodArt" type.
    ''' </summary>
    Private Sub FileExcel_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles FileExcel.MouseUp
        PreparaForm()
        AggiornaGriglia()
    End Sub
    Private Sub FileXML_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles FileXML.MouseUp
        PreparaForm()
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Both radio handlers test FileExcel, so the label and button image stay correct whichever of
    ''' the pair raises the event.
    ''' </summary>
    Private Sub FileXML_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FileXML.CheckedChanged
        If FileExcel.Checked Then
            Label4.Text = "Seleziona File Excel"
            ImportaInDocumento.Image = ImmagineImportaDaExcel.Image
        Else
            Label4.Text = "Seleziona Fattura XML"
            ImportaInDocumento.Image = ImmagineImportaDaXML.Image
        End If
    End Sub
    Private Sub FileExcel_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles FileExcel.CheckedChanged
        If FileExcel.Checked Then
            Label4.Text = "Seleziona File Excel"
            ImportaInDocumento.Image = ImmagineImportaDaExcel.Image
        Else
            Label4.Text = "Seleziona Fattura XML"
            ImportaInDocumento.Image = ImmagineImportaDaXML.Image
        End If
    End Sub
    ''' <summary>
    ''' A blank sheet name, as left by Items.Clear, does not trigger a refresh.
    ''' </summary>
    Private Sub NomeFoglio_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles NomeFoglio.SelectedIndexChanged
        If NomeFoglio.Text <> "" Then
            AggiornaGriglia()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Griglia from GrigliaAnteprimaExcel using the seven mapping combos, and leaves it
    ''' empty when none is set. Each mapped value is filtered. The unit must be at most 5 characters
    ''' and accepted by EsistenzaUM. Quantity and price must be at most 12 characters; quantity must
    ''' be above zero and price non-zero, so negative prices pass. The discount is copied as raw
    ''' text. VAT must be at most 5 characters and accepted by EsistenzaCodiceIva.
    ''' </summary>
    Sub AggiornaGrigliaExcelInBaseAllaSelezione()
        LabelTotaleRighe.Text = ""
        Dim IndiceColonnaCodice As Integer
        Dim IndiceColonnaDescrizione As Integer
        Dim IndiceColonnaUM As Integer
        Dim IndiceColonnaQuantita As Integer
        Dim IndiceColonnaPrezzo As Integer
        Dim IndiceColonnaSconto As Integer
        Dim IndiceColonnaIva As Integer
        Dim ValoreDouble As Double = 0
        Dim PrimoGiro As Integer

        DimensionaGriglia()

        If ColonnaCodice.Text = "" And ColonnaDescrizione.Text = "" And ColonnaUM.Text = "" And ColonnaQuantita.Text = "" And ColonnaPrezzo.Text = "" And ColonnaSconto.Text = "" And ColonnaIva.Text = "" Then
            Exit Sub
        End If

        IndiceColonnaCodice = TrovaColonnaAnteprimaExcel(ColonnaCodice.Text)
        IndiceColonnaDescrizione = TrovaColonnaAnteprimaExcel(ColonnaDescrizione.Text)
        IndiceColonnaUM = TrovaColonnaAnteprimaExcel(ColonnaUM.Text)
        IndiceColonnaQuantita = TrovaColonnaAnteprimaExcel(ColonnaQuantita.Text)
        IndiceColonnaPrezzo = TrovaColonnaAnteprimaExcel(ColonnaPrezzo.Text)
        IndiceColonnaSconto = TrovaColonnaAnteprimaExcel(ColonnaSconto.Text)
        IndiceColonnaIva = TrovaColonnaAnteprimaExcel(ColonnaIva.Text)

        Cursor = Cursors.WaitCursor

        ' Griglia was just emptied by DimensionaGriglia, so the row added on each pass has index
        ' PrimoGiro and matches the preview row with the same index.
        For PrimoGiro = 0 To GrigliaAnteprimaExcel.RowCount - 1
            Griglia.Rows.Add()
            If ColonnaCodice.Text <> "" Then Griglia.Rows(PrimoGiro).Cells(0).Value = Trim(GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaCodice).FormattedValue)
            If ColonnaDescrizione.Text <> "" Then Griglia.Rows(PrimoGiro).Cells(1).Value = Trim(GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaDescrizione).FormattedValue)
            If ColonnaUM.Text <> "" And GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaUM).FormattedValue.ToString.Length <= 5 Then
                If EsistenzaUM(Trim(GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaUM).FormattedValue)) Then
                    Griglia.Rows(PrimoGiro).Cells(2).Value = Trim(GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaUM).FormattedValue)
                End If
            End If
            If ColonnaQuantita.Text <> "" And GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaQuantita).FormattedValue.ToString.Length <= 12 Then
                ValoreDouble = ConvertiInNumero(GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaQuantita).FormattedValue)
                If ValoreDouble > 0 Then Griglia.Rows(PrimoGiro).Cells(3).Value = FormatNumber(ValoreDouble, g_DecimaliQta)
            End If
            If ColonnaPrezzo.Text <> "" And GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaPrezzo).FormattedValue.ToString.Length <= 12 Then
                ValoreDouble = ConvertiInNumero(GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaPrezzo).FormattedValue)
                If ValoreDouble <> 0 Then Griglia.Rows(PrimoGiro).Cells(4).Value = FormatNumber(ValoreDouble, g_DecimaliPrezzo)
            End If
            If ColonnaSconto.Text <> "" Then Griglia.Rows(PrimoGiro).Cells(5).Value = GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaSconto).FormattedValue
            If ColonnaIva.Text <> "" And GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaIva).FormattedValue.ToString.Length <= 5 Then
                If EsistenzaCodiceIva(GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaIva).FormattedValue) Then
                    Griglia.Rows(PrimoGiro).Cells(6).Value = GrigliaAnteprimaExcel.Rows(PrimoGiro).Cells(IndiceColonnaIva).FormattedValue
                End If
            End If
        Next

        Cursor = Cursors.Default
        If Griglia.RowCount > 0 Then LabelTotaleRighe.Text = "Totale linee: " & Griglia.RowCount
    End Sub
    ''' <summary>
    ''' Returns the index of the first preview column whose header equals the given name. When none
    ''' matches, including for a blank name, the function returns 0, its default. For that reason
    ''' callers check the combo text before using the index.
    ''' </summary>
    Public Function TrovaColonnaAnteprimaExcel(ByVal NomeColonna As String) As Integer
        For ContatoreColonna As Integer = 0 To GrigliaAnteprimaExcel.ColumnCount - 1
            If GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText = NomeColonna Then
                TrovaColonnaAnteprimaExcel = ContatoreColonna
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Every mapping combo rebuilds the whole grid on change, so the result always reflects all
    ''' seven current choices together.
    ''' </summary>
    Private Sub ColonnaCodice_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ColonnaCodice.SelectedIndexChanged
        AggiornaGrigliaExcelInBaseAllaSelezione()
    End Sub
    Private Sub ColonnaDescrizione_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ColonnaDescrizione.SelectedIndexChanged
        AggiornaGrigliaExcelInBaseAllaSelezione()
    End Sub
    Private Sub ColonnaUM_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ColonnaUM.SelectedIndexChanged
        AggiornaGrigliaExcelInBaseAllaSelezione()
    End Sub
    Private Sub ColonnaQuantita_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ColonnaQuantita.SelectedIndexChanged
        AggiornaGrigliaExcelInBaseAllaSelezione()
    End Sub
    Private Sub ColonnaPrezzo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ColonnaPrezzo.SelectedIndexChanged
        AggiornaGrigliaExcelInBaseAllaSelezione()
    End Sub
    Private Sub ColonnaSconto_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ColonnaSconto.SelectedIndexChanged
        AggiornaGrigliaExcelInBaseAllaSelezione()
    End Sub
    Private Sub ColonnaIva_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ColonnaIva.SelectedIndexChanged
        AggiornaGrigliaExcelInBaseAllaSelezione()
    End Sub
#End Region

#Region "Gestione mouse"
    Private Sub LabelTotaleRighe_TextChanged(sender As Object, e As System.EventArgs) Handles LabelTotaleRighe.TextChanged
        ' The count label is visible exactly while it has text, so clearing it hides it.
        If LabelTotaleRighe.Text = "" Then LabelTotaleRighe.Visible = False Else LabelTotaleRighe.Visible = True
    End Sub
#End Region

#Region "Preparazione form"
    ''' <summary>
    ''' Clears the file path, the seven mapping combos, the code-type combo and the sheet combo. It
    ''' then places the group boxes for the chosen mode at the same two spots, so only one set is
    ''' visible. Clearing the path also shows the cover label through PercorsoFile_TextChanged.
    ''' </summary>
    Sub PreparaForm()
        PercorsoFile.Text = ""
        ColonnaCodice.Items.Clear()
        ColonnaCodice.Text = ""
        ColonnaDescrizione.Items.Clear()
        ColonnaDescrizione.Text = ""
        ColonnaUM.Items.Clear()
        ColonnaUM.Text = ""
        ColonnaQuantita.Items.Clear()
        ColonnaQuantita.Text = ""
        ColonnaPrezzo.Items.Clear()
        ColonnaPrezzo.Text = ""
        ColonnaSconto.Items.Clear()
        ColonnaSconto.Text = ""
        ColonnaIva.Items.Clear()
        ColonnaIva.Text = ""
        SelezioneCodiceArticoloDocumentoDaImportare.Items.Clear()
        SelezioneCodiceArticoloDocumentoDaImportare.Text = ""
        NomeFoglio.Items.Clear()
        NomeFoglio.Text = ""

        If FileXML.Checked Then
            GroupBoxAnteprimaXML.Location = New Point(4, 146)
            GroupBoxAnteprimaXML.Visible = True
            GroupBoxCodiceArticolo.Location = New Point(495, 99)
            GroupBoxCodiceArticolo.Visible = True
            GroupBoxAnteprimaExcel.Visible = False
            GroupBoxNomeFoglio.Visible = False
        Else
            GroupBoxAnteprimaExcel.Location = New Point(4, 146)
            GroupBoxAnteprimaExcel.Visible = True
            GroupBoxNomeFoglio.Location = New Point(495, 99)
            GroupBoxNomeFoglio.Visible = True
            GroupBoxAnteprimaXML.Visible = False
            GroupBoxCodiceArticolo.Visible = False
        End If
    End Sub
#End Region

#Region "Gestione menu sopra"
    ''' <summary>
    ''' Together with RowsRemoved, this keeps the import button enabled exactly while Griglia holds
    ''' at least one row.
    ''' </summary>
    Private Sub Griglia_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles Griglia.RowsAdded
        If Griglia.RowCount > 0 Then
            ImportaInDocumento.Enabled = True
        Else
            ImportaInDocumento.Enabled = False
        End If
    End Sub
    Private Sub Griglia_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles Griglia.RowsRemoved
        If Griglia.RowCount > 0 Then
            ImportaInDocumento.Enabled = True
        Else
            ImportaInDocumento.Enabled = False
        End If
    End Sub
#End Region

#Region "Etichetta sopra PercorsoFile"
    ''' <summary>
    ''' The label covering the path box acts as a second file-picker button. The selection handler
    ''' does not use its arguments, so placeholders are passed.
    ''' </summary>
    Private Sub LabelCopriPercorsoFile_Click(sender As System.Object, e As System.EventArgs) Handles LabelCopriPercorsoFile.Click
        LabelCopriPercorsoFile.Visible = False
        SelezionaFile_Click("", AcceptButton)
    End Sub
    Private Sub PercorsoFile_GotFocus(sender As System.Object, e As System.EventArgs) Handles PercorsoFile.GotFocus
        LabelCopriPercorsoFile.Visible = False
    End Sub
    Private Sub PercorsoFile_TextChanged(sender As System.Object, e As System.EventArgs) Handles PercorsoFile.TextChanged
        ' The cover label is shown whenever the path is empty and hidden once a file is chosen.
        If PercorsoFile.Text = "" Then LabelCopriPercorsoFile.Visible = True Else LabelCopriPercorsoFile.Visible = False
    End Sub
#End Region

#Region "Importazione righe nel documento"
    ''' <summary>
    ''' Appends every Griglia row to F_Documenti.Righe. A code known as an article is expanded by
    ''' InserisciArticoloInRiga; otherwise code, description and unit are copied as they are.
    ''' Quantity, price, discount text, a value derived from the discount, and VAT are copied into
    ''' fixed target cells. Griglia's total column is not carried over, because the row total is
    ''' recomputed by F_Documenti.TotaleRiga. CalcolaTotali runs once after all rows are added.
    ''' </summary>
    Private Sub ImportaInDocumento_Click(sender As System.Object, e As System.EventArgs) Handles ImportaInDocumento.Click
        Dim ContatoreGriglia As Integer
        Dim NodoFatturaBeniServiziTouple As TreeNode()
        Dim Cognome, Nome, RagioneSociale, CodiceFiscale, PartitaIva As String
        Dim Indirizzo, Comune, Cap, Provincia, Nazione, CodiceDestinatario, PEC As String

        ' Import is refused for the licence type "SollerixRead".
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        For ContatoreGriglia = 0 To Griglia.RowCount - 1
            ' The target index RowCount - 2 assumes Righe keeps a trailing entry row below the row
            ' just added.
            F_Documenti.Righe.Rows.Add()
            If Trim(Griglia.Rows(ContatoreGriglia).Cells(0).FormattedValue) <> "" Then
                If EsistenzaCodice(Trim(Griglia.Rows(ContatoreGriglia).Cells(0).FormattedValue), "Articolo") Then
                    F_Documenti.InserisciArticoloInRiga(Trim(Griglia.Rows(ContatoreGriglia).Cells(0).FormattedValue), F_Documenti.Righe.RowCount - 2, "")
                Else
                    F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(0).Value = Griglia.Rows(ContatoreGriglia).Cells(0).FormattedValue
                    F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = Griglia.Rows(ContatoreGriglia).Cells(1).FormattedValue
                    F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(2).Value = Griglia.Rows(ContatoreGriglia).Cells(2).FormattedValue
                End If
            Else
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(0).Value = Griglia.Rows(ContatoreGriglia).Cells(0).FormattedValue
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = Griglia.Rows(ContatoreGriglia).Cells(1).FormattedValue
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(2).Value = Griglia.Rows(ContatoreGriglia).Cells(2).FormattedValue
            End If
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(3).Value = Griglia.Rows(ContatoreGriglia).Cells(3).FormattedValue
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(4).Value = Griglia.Rows(ContatoreGriglia).Cells(4).FormattedValue
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(6).Value = Griglia.Rows(ContatoreGriglia).Cells(5).FormattedValue
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(7).Value = CalcolaValorePercentualeDaTesto(Griglia.Rows(ContatoreGriglia).Cells(5).FormattedValue)
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(8).Value = ""
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(9).Value = Griglia.Rows(ContatoreGriglia).Cells(6).FormattedValue
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(10).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)
        Next
        F_Documenti.CalcolaTotali()

        ' Customer data is read from the first FatturaElettronicaHeader only when a tree has been
        ' loaded. Optional elements are guarded with Contains. Indirizzo, Cap, Comune and Nazione
        ' are read directly, so they must be present in Sede.
        If TreeView1.Nodes.Count > 0 Then
            NodoFatturaBeniServiziTouple = TreeView1.Nodes.Find("FatturaElettronicaHeader", True)
            CodiceDestinatario = ""
            RagioneSociale = ""
            Cognome = ""
            Nome = ""
            Indirizzo = ""
            Cap = ""
            Comune = ""
            Provincia = ""
            PEC = ""
            Nazione = ""
            CodiceFiscale = ""
            PartitaIva = ""

            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes.Contains(NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA")) Then
                If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text <> "" Then PartitaIva = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text
            End If

            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes.Contains(NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale")) Then
                If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).Text <> "" Then CodiceFiscale = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).Text
            End If

            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes.Contains(NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Denominazione")) Then
                If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Denominazione").Nodes(0).Text <> "" Then RagioneSociale = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Denominazione").Nodes(0).Text
            End If

            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes.Contains(NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Cognome")) Then
                If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Cognome").Nodes(0).Text <> "" Then Cognome = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Cognome").Nodes(0).Text
            End If

            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes.Contains(NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Nome")) Then
                If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Nome").Nodes(0).Text <> "" Then Nome = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Nome").Nodes(0).Text
            End If

            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Indirizzo").Nodes(0).Text <> "" Then Indirizzo = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Indirizzo").Nodes(0).Text
            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Cap").Nodes(0).Text <> "" Then Cap = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Cap").Nodes(0).Text
            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Comune").Nodes(0).Text <> "" Then Comune = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Comune").Nodes(0).Text

            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes.Contains(NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Provincia")) Then
                If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Provincia").Nodes(0).Text <> "" Then Provincia = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Provincia").Nodes(0).Text
            End If

            If NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Nazione").Nodes(0).Text <> "" Then Nazione = NodoFatturaBeniServiziTouple(0).Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Nazione").Nodes(0).Text

            If NodoFatturaBeniServiziTouple(0).Nodes("DatiTrasmissione").Nodes.Contains(NodoFatturaBeniServiziTouple(0).Nodes("DatiTrasmissione").Nodes("CodiceDestinatario")) Then
                If NodoFatturaBeniServiziTouple(0).Nodes("DatiTrasmissione").Nodes("CodiceDestinatario").Nodes(0).Text <> "" Then CodiceDestinatario = NodoFatturaBeniServiziTouple(0).Nodes("DatiTrasmissione").Nodes("CodiceDestinatario").Nodes(0).Text
            End If

            If NodoFatturaBeniServiziTouple(0).Nodes("DatiTrasmissione").Nodes.Contains(NodoFatturaBeniServiziTouple(0).Nodes("DatiTrasmissione").Nodes("PECDestinatario")) Then
                If NodoFatturaBeniServiziTouple(0).Nodes("DatiTrasmissione").Nodes("PECDestinatario").Nodes(0).Text <> "" Then PEC = NodoFatturaBeniServiziTouple(0).Nodes("DatiTrasmissione").Nodes("PECDestinatario").Nodes(0).Text
            End If

            ' The prompt appears only when a company name or a surname was found. The existing
            ' record is then looked up by VAT number, or by fiscal code when there is no VAT
            ' number.
            If RagioneSociale <> "" Or Cognome <> "" Then
                If MsgBox("Importare anche i dati del cessionario presenti nel documento XML?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    F_Documenti.ResetCampiAnagrafica_Click("", AcceptButton)
                    If PartitaIva <> "" Then
                        F_Documenti.PartitaIva.Text = PartitaIva
                        F_Documenti.CaricaDatiAnagrafica("PartitaIva")
                    Else
                        F_Documenti.CodiceFiscale.Text = CodiceFiscale
                        F_Documenti.CaricaDatiAnagrafica("CodiceFiscale")
                    End If

                    ' The invoice values are written into the customer fields only when
                    ' IndiceAnagrafica evaluates to 0 after the lookup. Otherwise the lookup's
                    ' data stays. An empty company name selects the private-person layout with
                    ' surname and name.
                    If Val(F_Documenti.IndiceAnagrafica.Text) = 0 Then
                        If RagioneSociale = "" Then
                            F_Documenti.UtentePrivato.Checked = True
                            F_Documenti.RagioneSociale.Text = ""
                            F_Documenti.Cognome.Text = Cognome
                            F_Documenti.Nome.Text = Nome
                            F_Documenti.Indirizzo.Text = Indirizzo
                            F_Documenti.Cap.Text = Cap
                            F_Documenti.Comune.Text = Comune
                            F_Documenti.Provincia.Text = Provincia
                            F_Documenti.CodiceUfficio.Text = CodiceDestinatario
                            F_Documenti.PEC.Text = PEC
                            F_Documenti.PartitaIva.Text = PartitaIva
                            F_Documenti.CodiceFiscale.Text = CodiceFiscale
                            F_Documenti.Stato.Text = Nazione
                        Else
                            F_Documenti.AziendaPrivata.Checked = True
                            F_Documenti.RagioneSociale.Text = RagioneSociale
                            F_Documenti.Cognome.Text = ""
                            F_Documenti.Nome.Text = ""
                            F_Documenti.Indirizzo.Text = Indirizzo
                            F_Documenti.Cap.Text = Cap
                            F_Documenti.Comune.Text = Comune
                            F_Documenti.Provincia.Text = Provincia
                            F_Documenti.CodiceUfficio.Text = CodiceDestinatario
                            F_Documenti.PEC.Text = PEC
                            F_Documenti.PartitaIva.Text = PartitaIva
                            F_Documenti.CodiceFiscale.Text = CodiceFiscale
                            F_Documenti.Stato.Text = Nazione
                        End If
                    End If
                End If
            End If
        End If

        Cursor = Cursors.Default
        ' The form closes before focus moves, so the document grid receives focus and ends with
        ' its current cell in column 0 of the last row.
        Me.Close()

        F_Documenti.Righe.Focus()
        F_Documenti.Righe.CurrentCell = F_Documenti.Righe.Item(0, F_Documenti.Righe.RowCount - 1)
    End Sub
#End Region

End Class
