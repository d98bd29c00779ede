' Validates and imports the electronic invoices loaded into TreeView1, where each root node is one
' document and its children are found by element name (FatturaElettronicaHeader,
' FatturaElettronicaBody and so on), with a leaf value stored as the Text of the element's first
' child. Importa_Click checks the license, the file path, the selections and the due dates, then
' calls SegnalaErrori on every root node. Only if ListBoxErrori stays empty does it run
' ImportaDocumentiSemplificati or ImportaDocumenti, chosen by Formato. SegnalaErrori shares
' ListBoxErrori, NumeroErroriPresenti and the grid colors with the handler. The other routines
' fill the article-code combo for the document chosen in FattureInXml and copy header values into
' the form's XML_ variables.
Imports System.Windows.Forms
Imports System.Xml
Imports System.IO
Imports ActiveReports.Viewer
Imports System.data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class F_ImportazioneDocumentiXML
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills SelezioneCodiceArticoloDocumentoDaImportare with the distinct CodiceTipo values found
    ''' in the line details of the body whose label matches the text selected in FattureInXml. The
    ''' label is rebuilt as TrovaTipoDocumentoXML(TipoDocumento) &amp; " n° " &amp; Numero &amp; "
    ''' del " &amp; Data. For example, if TrovaTipoDocumentoXML returns "Fattura" and Numero is
    ''' "12", the selection must read "Fattura n° 12 del " followed by the Data text.
    ''' </summary>
    Public Sub CaricaCodiciArticoloInCombo()

        ' Nodes("name") returns Nothing when a child is absent, so a missing element raises here.
        ' Resume Next skips the failing statement instead of aborting, which lets one malformed
        ' body leave the rest of the scan running.
        On Error Resume Next

        SelezioneCodiceArticoloDocumentoDaImportare.Items.Clear()
        ' The blank first entry lets the user choose no code. It is also why a Count of 1 below
        ' means that no codes were found.
        SelezioneCodiceArticoloDocumentoDaImportare.Items.Add("")

        ' With nothing selected the combo keeps only the blank entry. This exit happens before the
        ' Enabled state is updated, so the combo keeps its previous enabled setting.
        If FattureInXml.Text = "" Then
            Exit Sub
        End If

        'recupero le body
        Dim ListaTMPBody As TreeNode() = TreeView1.Nodes.Find("FatturaElettronicaBody", True)
        ' Find with searchAllChildren True matches node names anywhere in the tree, so bodies from
        ' every root document are scanned. Only the label comparison picks the one that is wanted.
        For CountBody As Integer = 0 To ListaTMPBody.Length - 1
            If FattureInXml.Text = TrovaTipoDocumentoXML(ListaTMPBody(CountBody).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("TipoDocumento").Nodes(0).Text) + " n° " + ListaTMPBody(CountBody).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Numero").Nodes(0).Text + " del " + ListaTMPBody(CountBody).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes(0).Text Then
                ' DettaglioLinee is searched recursively under DatiBeniServizi, so every line of
                ' the chosen body is visited.
                Dim ListaTMPLinee As TreeNode() = ListaTMPBody(CountBody).Nodes("DatiBeniServizi").Nodes.Find("DettaglioLinee", True)
                For Linea As Integer = 0 To ListaTMPLinee.Length - 1
                    'recupero codici articolo
                    If ListaTMPLinee(Linea).Nodes.Contains(ListaTMPLinee(Linea).Nodes("CodiceArticolo")) Then
                        ' The check above only tests for a direct CodiceArticolo child. Find then
                        ' gathers every CodiceArticolo under the line, so a line carrying several
                        ' codes contributes each of them.
                        Dim ListaCodiceArticolo As TreeNode() = ListaTMPLinee(Linea).Nodes.Find("CodiceArticolo", True)
                        For CodiceArticolo As Integer = 0 To ListaCodiceArticolo.Length - 1
                            ' Only the CodiceTipo text is listed, and EsistenzaCodiceInCombo keeps
                            ' a type that repeats across lines from being added twice.
                            If EsistenzaCodiceInCombo(ListaCodiceArticolo(CodiceArticolo).Nodes("CodiceTipo").Nodes(0).Text) = False Then
                                SelezioneCodiceArticoloDocumentoDaImportare.Items.Add(ListaCodiceArticolo(CodiceArticolo).Nodes("CodiceTipo").Nodes(0).Text)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' One item means only the blank entry is present, so there is nothing to choose and the
        ' combo is disabled.
        If SelezioneCodiceArticoloDocumentoDaImportare.Items.Count = 1 Then
            SelezioneCodiceArticoloDocumentoDaImportare.Enabled = False
        Else
            SelezioneCodiceArticoloDocumentoDaImportare.Enabled = True
        End If

        ' Restores normal error raising so later code in the caller is not affected by Resume
        ' Next.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Linear scan of the combo items comparing each item to CodiceTMP. It stops at the first match
    ''' and returns True, otherwise False. An empty CodiceTMP matches the blank first entry, so a
    ''' blank code is never added a second time.
    ''' </summary>
    Public Function EsistenzaCodiceInCombo(CodiceTMP As String) As Boolean
        Dim TrovatoCodice As Boolean = False

        For CountIstruzioneSQL As Integer = 0 To SelezioneCodiceArticoloDocumentoDaImportare.Items.Count - 1
            If SelezioneCodiceArticoloDocumentoDaImportare.Items(CountIstruzioneSQL) = CodiceTMP Then
                TrovatoCodice = True
                Exit For
            End If
        Next CountIstruzioneSQL

        Return TrovatoCodice
    End Function

    ''' <summary>
    ''' NumeroDocumento is the zero-based index of a root node in TreeView1. The routine copies
    ''' transmission, supplier (CedentePrestatore) and customer (CessionarioCommittente) header
    ''' fields into the form-level XML_ variables.
    ''' </summary>
    Public Sub ValorizzaVariabili(NumeroDocumento As Integer)

        ' Any field whose element is absent, such as an omitted PECDestinatario, raises and the
        ' assignment is skipped. That variable then keeps whatever value it held before this call,
        ' possibly from an earlier document.
        On Error Resume Next

        XML_IdTrasmittente_IdPaese = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("DatiTrasmissione").Nodes("IdTrasmittente").Nodes("IdPaese").Nodes(0).Text
        XML_IdTrasmittente_IdCodice = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("DatiTrasmissione").Nodes("IdTrasmittente").Nodes("IdCodice").Nodes(0).Text
        XML_DatiTrasmissione_ProgressivoInvio = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("DatiTrasmissione").Nodes("ProgressivoInvio").Nodes(0).Text
        XML_DatiTrasmissione_FormatoTrasmissione = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("DatiTrasmissione").Nodes("FormatoTrasmissione").Nodes(0).Text
        XML_DatiTrasmissione_CodiceDestinatario = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("DatiTrasmissione").Nodes("CodiceDestinatario").Nodes(0).Text
        XML_DatiTrasmissione_PECDestinatario = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("DatiTrasmissione").Nodes("PECDestinatario").Nodes(0).Text

        XML_CedentePrestatore_IdPaese = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdPaese").Nodes(0).Text
        XML_CedentePrestatore_IdCodice = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text
        XML_CedentePrestatore_CodiceFiscale = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).Text
        XML_CedentePrestatore_Denominazione = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Denominazione").Nodes(0).Text
        XML_CedentePrestatore_RegimeFiscale = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("RegimeFiscale").Nodes(0).Text
        XML_CedentePrestatore_Sede_Indirizzo = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Indirizzo").Nodes(0).Text
        XML_CedentePrestatore_Sede_CAP = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("CAP").Nodes(0).Text
        XML_CedentePrestatore_Sede_Comune = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Comune").Nodes(0).Text
        XML_CedentePrestatore_Sede_Nazione = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Nazione").Nodes(0).Text
        ' The four StabileOrganizzazione fields are overwritten only when that element exists.
        ' Otherwise they keep their earlier values.
        If TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("StabileOrganizzazione") IsNot Nothing Then
            XML_CedentePrestatore_StabileOrganizzazione_Indirizzo = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("StabileOrganizzazione").Nodes("Indirizzo").Nodes(0).Text
            XML_CedentePrestatore_StabileOrganizzazione_CAP = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("StabileOrganizzazione").Nodes("CAP").Nodes(0).Text
            XML_CedentePrestatore_StabileOrganizzazione_Comune = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("StabileOrganizzazione").Nodes("Comune").Nodes(0).Text
            XML_CedentePrestatore_StabileOrganizzazione_Nazione = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("StabileOrganizzazione").Nodes("Nazione").Nodes(0).Text
        End If

        ' The customer tax identifiers are read here only from the DatiAnagrafici path, which is
        ' the layout SegnalaErrori checks for formats other than FSM10.
        XML_CessionarioCommittente_IdPaese = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdPaese").Nodes(0).Text
        XML_CessionarioCommittente_IdCodice = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text
        XML_CessionarioCommittente_CodiceFiscale = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).Text
        XML_CessionarioCommittente_Denominazione = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Denominazione").Nodes(0).Text
        XML_CessionarioCommittente_Sede_Indirizzo = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Indirizzo").Nodes(0).Text
        XML_CessionarioCommittente_Sede_CAP = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("Sede").Nodes("CAP").Nodes(0).Text
        XML_CessionarioCommittente_Sede_Comune = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Comune").Nodes(0).Text
        XML_CessionarioCommittente_Sede_Nazione = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("Sede").Nodes("Nazione").Nodes(0).Text
        ' Same rule as for the supplier: without a StabileOrganizzazione element the four customer
        ' fields are left untouched.
        If TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("StabileOrganizzazione") IsNot Nothing Then
            XML_CessionarioCommittente_StabileOrganizzazione_Indirizzo = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("StabileOrganizzazione").Nodes("Indirizzo").Nodes(0).Text
            XML_CessionarioCommittente_StabileOrganizzazione_CAP = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("StabileOrganizzazione").Nodes("CAP").Nodes(0).Text
            XML_CessionarioCommittente_StabileOrganizzazione_Comune = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("StabileOrganizzazione").Nodes("Comune").Nodes(0).Text
            XML_CessionarioCommittente_StabileOrganizzazione_Nazione = TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("StabileOrganizzazione").Nodes("Nazione").Nodes(0).Text
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Checks one root document and records every problem in three ways: it increments
    ''' NumeroErroriPresenti, adds a line to ListBoxErrori prefixed "ID(n)" with n equal to index
    ''' plus one (index 0 gives "ID(1)"), and usually colors the offending node DarkRed. The routine
    ''' has no error handler, and it never resets NumeroErroriPresenti or ListBoxErrori itself.
    ''' </summary>
    Public Sub SegnalaErrori(NumeroDocumento As Integer)

        Dim Esistenza As Boolean = False

        'controllo presenza iva cessionario
        If Formato.Text = "FSM10" Then
            ' The FSM10 format keeps the customer identifiers under IdentificativiFiscali, while
            ' other formats use DatiAnagrafici. A VAT number that is present must pass
            ' ControllaPIVA and must also equal g_PartitaIvaInseritaInConfigurazioni.
            If Not (TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("IdFiscaleIVA") Is Nothing) Then
                If ControllaPIVA(TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text) = True Then
                    If g_PartitaIvaInseritaInConfigurazioni <> TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text Then
                        TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).ForeColor = Color.DarkRed
                        TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).EnsureVisible()
                        NumeroErroriPresenti += 1
                        ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Partita iva cessionario diversa da quella impostata nelle configurazioni")
                        Esistenza = True
                    End If
                Else
                    ' When the VAT number fails ControllaPIVA, the error is listed but the tree
                    ' node is not colored.
                    NumeroErroriPresenti += 1
                    ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Partita iva cessionario non valida")
                    Esistenza = True
                End If
            Else
                ' The tax code is checked only when no IdFiscaleIVA element exists. If both
                ' elements are absent, no customer error is reported at all.
                If Not (TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("CodiceFiscale") Is Nothing) Then
                    ' A tax code counts as valid if either ControllaCF or ControllaPIVA accepts
                    ' it. It must then equal g_CodiceFiscaleInseritoInConfigurazioni.
                    If ControllaCF(TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("CodiceFiscale").Nodes(0).Text) = True Or ControllaPIVA(TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("CodiceFiscale").Nodes(0).Text) = True Then
                        If g_CodiceFiscaleInseritoInConfigurazioni <> TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("CodiceFiscale").Nodes(0).Text Then
                            TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("CodiceFiscale").Nodes(0).ForeColor = Color.DarkRed
                            TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("IdentificativiFiscali").Nodes("CodiceFiscale").Nodes(0).EnsureVisible()
                            NumeroErroriPresenti += 1
                            ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Partita Iva cessionario non presente nel documento e Codice Fiscale cessionario diverso da quello impostato nelle configurazioni")
                            Esistenza = True
                        End If
                    Else
                        NumeroErroriPresenti += 1
                        ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Partita Iva cessionario non presente nel documento e Codice Fiscale cessionario non valido")
                        Esistenza = True
                    End If
                End If
            End If
        Else
            ' Same VAT and tax code rules as the FSM10 branch, read from
            ' CessionarioCommittente/DatiAnagrafici instead.
            If Not (TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA") Is Nothing) Then
                If ControllaPIVA(TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text) = True Then
                    If g_PartitaIvaInseritaInConfigurazioni <> TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text Then
                        TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).ForeColor = Color.DarkRed
                        TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).EnsureVisible()
                        NumeroErroriPresenti += 1
                        ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Partita iva cessionario diversa da quella impostata nelle configurazioni")
                        Esistenza = True
                    End If
                Else
                    NumeroErroriPresenti += 1
                    ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Partita iva cessionario non valida")
                    Esistenza = True
                End If
            Else
                ' As in the FSM10 branch, a document carrying neither a VAT number nor a tax code
                ' for the customer passes this check.
                If Not (TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale") Is Nothing) Then
                    If ControllaCF(TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).Text) = True Or ControllaPIVA(TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).Text) = True Then
                        If g_CodiceFiscaleInseritoInConfigurazioni <> TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).Text Then
                            TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).ForeColor = Color.DarkRed
                            TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaHeader").Nodes("CessionarioCommittente").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).EnsureVisible()
                            NumeroErroriPresenti += 1
                            ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Partita Iva cessionario non presente nel documento e Codice Fiscale cessionario diverso da quello impostato nelle configurazioni")
                            Esistenza = True
                        End If
                    Else
                        NumeroErroriPresenti += 1
                        ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Partita Iva cessionario non presente nel documento e Codice Fiscale cessionario non valido")
                        Esistenza = True
                    End If
                End If
            End If
        End If

        'controllo presenza valuta EUR
        If TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaBody").Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Divisa").Nodes(0).Text <> "EUR" Then
            ' Divisa is compared exactly with "EUR", so for example "eur" or "USD" both produce
            ' the currency error.
            TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaBody").Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Divisa").Nodes(0).ForeColor = Color.DarkRed
            TreeView1.Nodes(NumeroDocumento).Nodes("FatturaElettronicaBody").Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Divisa").Nodes(0).EnsureVisible()
            NumeroErroriPresenti += 1
            ListBoxErrori.Items.Add("ID(" + CStr(NumeroDocumento + 1) + ") - Valuta documento non valida")
            Esistenza = True
        End If

        'controllo denominazione file
        If Esistenza = True Then
            ' Runs only when this document produced at least one error. It marks in GrigliaFile
            ' the file rows that belong to it.
            Dim EsisteTMPCedente As Boolean
            For CountGrigliaFile As Integer = 0 To GrigliaFile.RowCount - 1
                ' The root node's Text is matched against the file name in column 1 with its
                ' extension removed and trimmed. For example, a cell holding "ABC.xml" gives "ABC"
                ' and matches a root node whose Text is "ABC".
                EsisteTMPCedente = Trim(Path.GetFileNameWithoutExtension(GrigliaFile.Rows(CountGrigliaFile).Cells(1).FormattedValue)) = TreeView1.Nodes(NumeroDocumento).Text
                If EsisteTMPCedente = True Then
                    GrigliaFile.Item(1, CountGrigliaFile).Style.ForeColor = Color.DarkRed
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' The checks run in a fixed order, and each one exits early on failure: license, file path,
    ''' document selected in FattureInXml, document type in Doc, due-date selection, and finally
    ''' per-document validation. Import starts only after all of them pass.
    ''' </summary>
    Private Sub Importa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Importa.Click

        Dim RitornoFunzioneCoerenza As String
        Dim MessaggioImportaErrori As String

        ' This license type does not allow importing, so the handler stops before touching any
        ' data.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' If the path is not an existing file, the user picks one and AggiornaTreeview reloads the
        ' tree. The handler then exits anyway, so importing needs a second click after the new
        ' file has loaded.
        If File.Exists(PercorsoFile.Text) = False Then
            MsgBox("Attenzione, selezionare il file da importare!", MsgBoxStyle.Critical)

            OpenFileDialog1.Filter = "File |*.xml"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Seleziona file xml da importare ..."
            OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PercorsoFile.Text = OpenFileDialog1.FileName
                AggiornaTreeview()
            End If

            Exit Sub
        End If

        ' A document must be chosen in FattureInXml. The label is turned red and the list is
        ' dropped down to point the user at it.
        If FattureInXml.Text = "" Then
            MsgBox("Selezionare il documento da importare!", MsgBoxStyle.Exclamation)
            LabelLottoDiFatture.ForeColor = Color.Red
            FattureInXml.Focus()
            FattureInXml.DroppedDown = True
            Exit Sub
        End If

        If Doc.Text = "" Then
            MsgBox("Attenzione, selezionare il documento da creare!", MsgBoxStyle.Exclamation)
            Doc.Focus()
            Doc.DroppedDown = True
            Exit Sub
        End If

        'controllo scadenze
        If Griglia.RowCount > 0 Then
            ' CoerenzaSelezioneScadenze returns a status string. "Nessuna Selezione" asks for
            ' confirmation, with No as the default button. "Non Coerente" aborts. Any other value
            ' lets the import continue.
            RitornoFunzioneCoerenza = CoerenzaSelezioneScadenze()
            If RitornoFunzioneCoerenza = "Nessuna Selezione" Then
                If MsgBox("Attenzione, non è stata selezionata alcuna scadenza, continuare?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            ElseIf RitornoFunzioneCoerenza = "Non Coerente" Then
                MsgBox("Attenzione, selezione scadenze non coerente!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' Clearing the list first makes the error count checked after the loop reflect only this
        ' run. NumeroErroriPresenti is not cleared here.
        ListBoxErrori.Items.Clear()
        'controllo errori
        For CountTreeViewTMP As Integer = 0 To TreeView1.Nodes.Count - 1
            ' Every root node is validated, not only the document selected in FattureInXml. An
            ' error in any loaded document therefore blocks the import.
            SegnalaErrori(CountTreeViewTMP)
        Next

        MessaggioImportaErrori = ""

        ' With no errors, Formato decides the routine: FSM10 goes to ImportaDocumentiSemplificati,
        ' and every other value goes to ImportaDocumenti.
        If ListBoxErrori.Items.Count = 0 Then
            If Formato.Text = "FSM10" Then
                ImportaDocumentiSemplificati()
            Else
                ImportaDocumenti()
            End If
        Else
            For CountErrori As Integer = 0 To ListBoxErrori.Items.Count - 1
                ' Each error is appended followed by a line feed and a carriage return, building
                ' the text shown in the message box below.
                MessaggioImportaErrori = MessaggioImportaErrori + ListBoxErrori.Items(CountErrori).ToString() + ControlChars.Lf + ControlChars.Cr
            Next
            MsgBox("Impossibile importare, errori presenti:" + ControlChars.Lf + ControlChars.Cr + ControlChars.Lf + ControlChars.Cr + MessaggioImportaErrori, MsgBoxStyle.Critical)
            ' After the error message, the import still runs when the startup path or g_PIva
            ' matches one of the fixed values tested here. In every other case nothing is
            ' imported.
            If LCase(Application.StartupPath) = LCase("F:\SVILUPPO\BelneNix\Progetto\bin\Debug") Or g_PIva = "01234567890" Or g_PIva = "09876543210" Or g_PIva = "22222222220" Then
                If Formato.Text = "FSM10" Then
                    ImportaDocumentiSemplificati()
                Else
                    ImportaDocumenti()
                End If
            End If

        End If

    End Sub

End Class
