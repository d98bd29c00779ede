' Reads the parameters of the document type whose code is in CodiceDocumento and copies them into
' the form's electronic-invoice type field and checkboxes. It uses the shared connection
' ConnessioneDB and the global g_Comando, and reads only the first row that matches.
Imports System.Windows
Imports System.IO.Directory
Imports System.IO.Path
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports Ionic.Zip

Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    Public Sub CaricaParametriDocumento()
        Dim cmd As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' The inner join returns a row only if the type has a parameter row; with no match, every
        ' control keeps its previous value.
        g_Comando = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice where Codice = @Codice "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        cmd.Parameters.AddWithValue("@Codice", CodiceDocumento.Text)
        Lettore = cmd.ExecuteReader
        If Lettore.HasRows Then

            Lettore.Read()

            If IsDBNull(Lettore("TipoDocumentoFatturaElettronica")) = False Then
                TipoDocumentoFatturaElettronica.Text = Lettore("TipoDocumentoFatturaElettronica")

                ' Only the first four characters are compared, so a value such as "TD08 something"
                ' still counts; a null value leaves FatturaSemplificata unchanged.
                If Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD09" Then
                    FatturaSemplificata.Checked = True
                Else
                    FatturaSemplificata.Checked = False
                End If

            End If

            CreaDebito.Checked = Converti10(Lettore("CreaDebito"))
            CreaCredito.Checked = Converti10(Lettore("CreaCredito"))
            DocumentoDaTerzi.Checked = Converti10(Lettore("DocumentoDaTerzi"))

            ' This flag and FatturaIntegrazione both come from Tipologia, so at most one of them
            ' ends up checked.
            If Lettore("Tipologia") = "Fattura Conto Terzi" Then
                FatturaContoTerzi.Checked = True
            Else
                FatturaContoTerzi.Checked = False
            End If

            ' A null value clears the box instead of keeping the old state.
            If IsDBNull(Lettore("DatiAccompagnatori")) = False Then
                DatiAccompagnatori.Checked = Converti10(Lettore("DatiAccompagnatori"))
            Else
                DatiAccompagnatori.Checked = False
            End If

            If Lettore("Tipologia") = "Integrazione" Then
                FatturaIntegrazione.Checked = True
            Else
                FatturaIntegrazione.Checked = False
            End If
        End If
        ' The connection holds only one open reader, so this must be closed before the next
        ' command on ConnessioneDB.
        Lettore.Close()
    End Sub

End Class
