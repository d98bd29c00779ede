''' <summary>
''' Reads a scanned company QR code typed into QrCodeLetto and copies its fields into the shared
''' g_*QRCode variables.
''' </summary>
Public Class F_QrCode

    Private Sub F_QrCode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then Icon = g_IconaForm

        ' Cleared on open so a window closed without a scan leaves every field empty instead of
        ' the previous company's data.
        g_RagioneSocialeQRCode = ""
        g_IndirizzoQRCode = ""
        g_CapQRCode = ""
        g_ComuneQRCode = ""
        g_ProvinciaQRCode = ""
        g_PartitaIvaQRCode = ""
        g_CodiceFiscaleQRCode = ""
        g_CodiceDestinatarioQRCode = ""
        g_PECQRCode = ""

    End Sub

    Private Sub QrCodeLetto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles QrCodeLetto.KeyPress
        Dim nAscii As Int16
        'assegno a nAscii il codice del tasto premuto
        nAscii = Asc(e.KeyChar)
        ' The scanner ends its input with Enter (13); only then is the whole text parsed and the
        ' form closed.
        If nAscii = 13 Then
            Loading.Visible = True

            AnalizzaStringaLetta(QrCodeLetto.Text)

            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fields are cleared first, so a key absent from the text leaves its field "". Each key is
    ''' searched from the start of the string, so the order of keys in the code does not matter.
    ''' </summary>
    Public Sub AnalizzaStringaLetta(ByVal StringaLetta As String)
        Dim R As Integer
        Me.Cursor = Cursors.WaitCursor

        g_RagioneSocialeQRCode = ""
        g_IndirizzoQRCode = ""
        g_CapQRCode = ""
        g_ComuneQRCode = ""
        g_ProvinciaQRCode = ""
        g_PartitaIvaQRCode = ""
        g_CodiceFiscaleQRCode = ""
        g_CodiceDestinatarioQRCode = ""
        g_PECQRCode = ""

        'La denominazione è tra denom":" e "
        Dim strPatternRicercato As String = "denom"":"""
        ' A value starts right after its key and ends at the next double quote, so a value
        ' containing a quote is cut there. With no closing quote it runs to the end of the text.
        ' If the key is missing, IndexOf gives -1 and scanning starts at the pattern length minus
        ' one, e.g. index 7 for denom.
        Dim Posizione As Integer = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico la denominazione
                g_RagioneSocialeQRCode = g_RagioneSocialeQRCode + StringaLetta(R)

            Else
                GoTo RiempoIndirizzo
            End If
        Next

RiempoIndirizzo:    'L'indirizzo è tra ind":" e "
        strPatternRicercato = "ind"":"""
        Posizione = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico l'Indirizzo
                g_IndirizzoQRCode = g_IndirizzoQRCode + StringaLetta(R)

            Else
                GoTo RiempoCap
            End If
        Next

RiempoCap:    'Il cap è tra cap":" e "
        strPatternRicercato = "cap"":"""
        Posizione = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico il Cap
                g_CapQRCode = g_CapQRCode + StringaLetta(R)

            Else
                GoTo RiempoComune
            End If
        Next

RiempoComune:    'Il comune è tra com":" e "
        strPatternRicercato = "com"":"""
        Posizione = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico il Comune
                g_ComuneQRCode = g_ComuneQRCode + StringaLetta(R)

            Else
                GoTo RiempoProvincia
            End If
        Next

RiempoProvincia:    'La provincia è tra prov":" e "
        strPatternRicercato = "prov"":"""
        Posizione = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico la Provincia
                g_ProvinciaQRCode = g_ProvinciaQRCode + StringaLetta(R)

            Else
                GoTo RiempoPartitaIva
            End If
        Next

RiempoPartitaIva:    'La partita iva è tra piva":" e "
        strPatternRicercato = "piva"":"""
        Posizione = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico di volta in volta la Partita IVA
                g_PartitaIvaQRCode = g_PartitaIvaQRCode + StringaLetta(R)

            Else
                ' The VAT number is checked only when its closing quote is reached; a number
                ' rejected by ControllaPIVA is dropped.
                If Not ControllaPIVA(g_PartitaIvaQRCode) Then g_PartitaIvaQRCode = ""
                GoTo RiempoCodiceFiscale
            End If
        Next

RiempoCodiceFiscale:    'Il Codice Fiscale è tra cf":" e "
        strPatternRicercato = "cf"":"""
        Posizione = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico di volta in volta il Codice Fiscale
                g_CodiceFiscaleQRCode = g_CodiceFiscaleQRCode + StringaLetta(R)

            Else
                GoTo RiempoCodice
            End If
        Next

RiempoCodice:    'Il Codice è tra cod":" e "
        strPatternRicercato = "cod"":"""
        Posizione = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico di volta in volta il Codice Destinatario
                g_CodiceDestinatarioQRCode = g_CodiceDestinatarioQRCode + StringaLetta(R)

            Else
                GoTo RiempoPec
            End If
        Next

RiempoPec:    'La PEC è tra pec":" e "
        strPatternRicercato = "pec"":"""
        Posizione = StringaLetta.IndexOf(strPatternRicercato) + strPatternRicercato.Length

        For R = Posizione To StringaLetta.Length - 1
            If StringaLetta(R) <> """" Then
                'Carico di volta in volta la PEC
                g_PECQRCode = g_PECQRCode + StringaLetta(R)

            Else
                GoTo Fine
            End If
        Next

Fine:
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub QrCodeLetto_TextChanged(sender As Object, e As System.EventArgs) Handles QrCodeLetto.TextChanged
        ' Any change, including the first scanned character, switches the title to show that input
        ' is being received.
        Me.Text = "Elaborazione ..."
    End Sub

End Class
