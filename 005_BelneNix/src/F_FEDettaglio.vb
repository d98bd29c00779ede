' Shows an electronic invoice XML file as a tree and lets the user open its embedded attachments.
' Every method reads the file path from FileXMLSelezionato.Text, so that path must be set before
' AggiornaTreeview or ControllaPresenzaAllegato is called. AggiornaTreeview loads the XML and
' walks it recursively through AddTreeViewChildNodes, which skips signature elements and shortens
' displayed values with StringaTagliata. ControllaPresenzaAllegato fills the Allegati list from
' the same file, and double-clicking an entry decodes that attachment into the shared temporary
' folder and opens it.
Imports System.IO

Public Class F_FEDettaglio

    Private Sub F_FEDettaglio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Imposta l'icona del programma
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    FE Dettaglio Fattura"
    End Sub

    Public Sub AggiornaTreeview()
        Dim XMLRisposta As New Xml.XmlDocument
        Dim oNode As TreeNode
        Dim NomeNodoPrincipale As String = ""
        ' The tree is hidden while it is rebuilt and shown again on every exit path, including
        ' when the file is missing.
        TreeView1.Visible = False
        TreeView1.Nodes.Clear()
        If File.Exists(FileXMLSelezionato.Text) = False Then
            TreeView1.Visible = True
            Exit Sub
        End If
        ' With no resolver, loading does not fetch external resources referenced by the document.
        XMLRisposta.XmlResolver = Nothing
        XMLRisposta.Load(FileXMLSelezionato.Text)
        If File.Exists(FileXMLSelezionato.Text) Then NomeNodoPrincipale = Trim(Path.GetFileNameWithoutExtension(FileXMLSelezionato.Text))
        oNode = TreeView1.Nodes.Add("NomeFile", NomeNodoPrincipale)
        oNode.NodeFont = New Font("Arial", 9, FontStyle.Bold)
        oNode.ForeColor = Color.Blue
        AddTreeViewChildNodes(oNode.Nodes, XMLRisposta.DocumentElement)
        TreeView1.ExpandAll()
        If TreeView1.Nodes.Count > 0 Then
            TreeView1.TopNode = TreeView1.Nodes(0)
            TreeView1.Focus()
        End If
        ' Clears the selection so that no node appears selected after each rebuild.
        TreeView1.SelectedNode = Nothing
        TreeView1.Visible = True
    End Sub

    Private Sub AddTreeViewChildNodes(ByVal parent_nodes As TreeNodeCollection, _
      ByVal xml_node As Xml.XmlNode)

        Dim child_node As TreeNode
        Dim NumeroDocumento As String = ""
        For Each sub_node As Xml.XmlNode In xml_node.ChildNodes
            ' Signature elements and everything under them are left out of the tree.
            If sub_node.Name <> "ds:Signature" Then
                ' Text and CDATA nodes show their content in bold. Other nodes show their own
                ' name, so element tags appear as headings above their values.
                If sub_node.NodeType = Xml.XmlNodeType.Text Then
                    child_node = parent_nodes.Add(Trim(sub_node.Name), StringaTagliata(Trim(sub_node.InnerText), 50))
                    child_node.NodeFont = New Font("Arial", 9, FontStyle.Bold)
                ElseIf sub_node.NodeType = Xml.XmlNodeType.CDATA Then
                    child_node = parent_nodes.Add(Trim(sub_node.Name), StringaTagliata(Trim(sub_node.Value), 50))
                    child_node.NodeFont = New Font("Arial", 9, FontStyle.Bold)
                Else
                    child_node = parent_nodes.Add(Trim(sub_node.Name), StringaTagliata(Trim(sub_node.Name), 50))
                End If
                If sub_node.Name = "FatturaElettronicaHeader" Then
                    child_node.Text = "Dati Generali"
                End If
                ' NumeroDocumento is local to each call, so it counts bodies only among siblings.
                ' The first body is labelled "Documento " with no number, then Val("") + 1 gives
                ' 1, so the second is "Documento 1" and the third "Documento 2".
                If sub_node.Name = "FatturaElettronicaBody" Then
                    child_node.Text = "Documento " & NumeroDocumento
                    NumeroDocumento = Val(NumeroDocumento) + 1
                End If
                AddTreeViewChildNodes(child_node.Nodes, sub_node)
            End If
        Next sub_node

    End Sub

    ''' <summary>
    ''' With a cut length of 50, a 60-character string becomes its first 50 characters plus " ...",
    ''' while a 50-character string is returned unchanged.
    ''' </summary>
    Function StringaTagliata(ByVal Stringa As String, ByVal LunghezzaTaglio As Integer) As String
        If Stringa.Length > LunghezzaTaglio Then
            StringaTagliata = Mid(Stringa, 1, LunghezzaTaglio) & " ..."
        Else
            StringaTagliata = Stringa
        End If
    End Function

    Sub ControllaPresenzaAllegato()
        Dim ds As New DataSet
        Dim Byt() As Byte = Nothing

        ' ReadXml infers tables from the element structure, so repeated Allegati elements become
        ' the "Allegati" table with one column per child element.
        ds.ReadXml(FileXMLSelezionato.Text)

        'Carico l'elenco degli allegati
        Dim i As Integer
        Dim conta As Integer = 0
        Allegati.Items.Clear()
        If ds.Tables.Contains("Allegati") Then
            For i = 0 To ds.Tables("Allegati").Rows.Count - 1
                Allegati.Items.Add(ds.Tables("Allegati").Rows(i).Item("NomeAttachment"))
                conta = conta + 1
            Next
        End If

        ' The list is enabled only when at least one attachment name was found.
        If conta > 0 Then
            Allegati.Enabled = True
        Else
            Allegati.Enabled = False
        End If

        ds.Dispose()
    End Sub

    Private Sub Allegati_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Allegati.DoubleClick
        On Error GoTo errDoubleClick
        Dim ds As New DataSet
        Dim Byt() As Byte = Nothing
        Dim Allegato As String
        If File.Exists(FileXMLSelezionato.Text) = False Then
            Exit Sub
        Else
            If Allegati.SelectedItem = "" Then Exit Sub
            ds.ReadXml(FileXMLSelezionato.Text)
            Allegato = ""
            Dim I As Integer
            Dim NomeFile As String = ""
            If ds.Tables.Contains("Allegati") Then
                For I = 0 To ds.Tables("Allegati").Rows.Count - 1
                    ' The first row whose name matches the selected item is used.
                    If ds.Tables("Allegati").Rows(I).Item("NomeAttachment") = Allegati.SelectedItem Then
                        Allegato = ds.Tables("Allegati").Rows(I).Item("Attachment")
                        NomeFile = ds.Tables("Allegati").Rows(I).Item("NomeAttachment")
                        Exit For
                    End If
                Next
            End If
            If Allegato <> "" Then
                ' Only the file name part is kept, so the decoded file is written directly into
                ' the temporary folder.
                NomeFile = Path.GetFileName(NomeFile)
                Byt = Convert.FromBase64String(Allegato)
                ' A failed delete is ignored, since FileMode.Create below overwrites an existing
                ' file anyway.
                On Error Resume Next
                If File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFile) Then File.Delete(g_CartellaCondivisaFileTemporanei & "\" & NomeFile)
                On Error GoTo 0
                Dim fs As New FileStream(g_CartellaCondivisaFileTemporanei & "\" & NomeFile, FileMode.Create)
                fs.Write(Byt, 0, Byt.Length)
                fs.Close()
                ' Opens the written file with whatever application the system associates with its
                ' extension.
                Process.Start(g_CartellaCondivisaFileTemporanei & "\" & NomeFile)
            End If
        End If
        ds.Dispose()
        On Error GoTo 0
        Exit Sub

' Any error after the handler is set, such as invalid base64 or a write failure, is reported with
' its description in a message box.
errDoubleClick:
        MsgBox(Err.Description)
    End Sub

End Class
