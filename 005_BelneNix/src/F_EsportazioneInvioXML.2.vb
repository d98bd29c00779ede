#Region "Imports"
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Xml.XPath
Imports BelneNix.FunzioniGestioneStampe
Imports BelneNix.GeneraQR
#End Region

Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

#Region "Evento Chiudi_Click"
    ''' <summary>
    ''' Closing raises FormClosing, so the pending-invoice reset and the preference saving happen
    ''' there.
    ''' </summary>
    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
#End Region
#Region "Evento F_EsportazioneInvioXML_Activated"
    Private Sub F_EsportazioneInvioXML_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus, so this flag limits the company data
        ' load and error check to one run until the flag is set to True again.
        If CaricaDatiAziendali = True Then
            CaricaDatiAziendaliFE()
            ' The flag is cleared before ControllaErrori, so a focus change caused during the
            ' error check does not reload the data.
            CaricaDatiAziendali = False

            ControllaErrori()
        End If
    End Sub
#End Region

#Region "Evento F_EsportazioneInvioXML_FormClosing"
    Private Sub F_EsportazioneInvioXML_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The association window, if open, saves its links under this invoice as it closes: it closes
        ' before the index is reset (it closed afterwards, with the references grid, under invoice 0).
        ' Mono closes no window while a modal one is the active window (Windows does): this one, closing,
        ' counts as closed from here, as Mono's Close marks it once this event is over.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then GetType(Form).GetField("closed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, True)
        F_AssociazioneDocumentiFatturaPA.Close()
        ' The export preferences below are saved only when no invoice was pending; a form opened
        ' for a specific invoice closes without writing them.
        If g_InviaEsportaFattura <> "" Then
            g_IndiceFatturaDaEsportareInviare = 0
            g_InviaEsportaFattura = ""
            ' The description is reset only in this branch; the other branch leaves it as it is.
            g_DescrizionwFatturaDaEsportareInviare = ""
        Else
            g_IndiceFatturaDaEsportareInviare = 0
            g_InviaEsportaFattura = ""


            ' Boolean.GetHashCode gives 1 for True and 0 for False, so each checkbox is stored as
            ' an integer 1 or 0.
            ScriviVarInteger("F_EsportazioneXML_NonEsportareCodiciArticolo", NonEsportareCodiciArticolo.Checked.GetHashCode)
            ScriviVarInteger("F_EsportazioneXML_NonEsportareImportoBollo", NonEsportareImportoBollo.Checked.GetHashCode)
            ScriviVarInteger("F_EsportazioneXML_EsportaRigheDescrittive", EsportaRigheDescrittive.Checked.GetHashCode)

            ' The label is stored under a key ending in "_" plus the customer code, so each
            ' customer keeps its own value; with no customer code there is no key to write.
            If CodiceAnagrafica.Text <> "" Then
                ' A label equal to "CodArt" after trimming is not saved, but any other label is
                ' saved as typed, including its spaces.
                If Trim(EtichettaCodiceArticoloCliente.Text) <> "CodArt" Then
                    ScriviVarString("F_EsportazioneXML_EtichettaCodiceArticoloCliente" & "_" & CodiceAnagrafica.Text, EtichettaCodiceArticoloCliente.Text)
                End If
            End If

        End If
    End Sub
#End Region

End Class
