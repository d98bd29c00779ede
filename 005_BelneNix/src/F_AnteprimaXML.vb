''' <summary>
''' Shows an XML file in an embedded browser after transforming it with an XSLT stylesheet, and lets
''' the user print or close the view. The file and stylesheet paths are read from the
''' FileDaVisualizzare and CSS controls, so both must be set before Load and before CaricaXML is
''' called. CaricaXML shows an error and closes the form when either path is unusable; otherwise it
''' writes the HTML result into the browser. Closing disposes the form, so each preview needs a new
''' instance.
''' </summary>
Public Class F_AnteprimaXML
    Private Sub F_AnteprimaXML_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Stampa.Enabled = True
    End Sub
    Private Sub F_AnteprimaXML_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub F_AnteprimaXML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        LabelFile.Text = System.IO.Path.GetFileName(FileDaVisualizzare.Text)
    End Sub
    ''' <summary>
    ''' Both paths must name existing files and be non-empty. The transform output is gathered in
    ''' memory as one string, then written into a freshly opened browser document.
    ''' </summary>
    Sub CaricaXML()
        If Not System.IO.File.Exists(FileDaVisualizzare.Text) Or Not System.IO.File.Exists(CSS.Text) Then
            MsgBox("Errore di visualizzazione!", MsgBoxStyle.Critical)
            Me.Close()
        Else 'Se invece il file esiste
            If FileDaVisualizzare.Text = "" Or CSS.Text = "" Then
                MsgBox("Errore di visualizzazione!", MsgBoxStyle.Critical)
                Me.Close()
            Else
                Dim xmlDoc As New System.Xml.XmlDocument
                xmlDoc.Load(FileDaVisualizzare.Text)
                Dim xpn As System.Xml.XPath.XPathNavigator = xmlDoc.CreateNavigator()
                Dim xslt As New System.Xml.Xsl.XslCompiledTransform
                xslt.Load(CSS.Text)
                Dim html As New System.IO.StringWriter
                ' Nothing means no stylesheet parameters are passed.
                xslt.Transform(xpn, Nothing, html)
                WebBrowser1.DocumentText = "0"
                WebBrowser1.Document.OpenNew(True)
                WebBrowser1.Document.Write(html.ToString)
                WebBrowser1.Refresh()
            End If
        End If
    End Sub
    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click
        WebBrowser1.ShowPrintDialog()
        Dim _result As DialogResult
        If _result = DialogResult.OK Then
            WebBrowser1.Print()
        End If
    End Sub
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
End Class
