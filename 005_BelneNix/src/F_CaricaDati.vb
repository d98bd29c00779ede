' Loads the company logo and the two document-footer images, which are stored as Base64 text in
' TabellaImmagini, into the globals g_LogoAzienda, g_ImmagineFineDocumenti and
' g_ImmagineFineDocumentiA5. The form then closes itself as soon as loading ends. On any error it
' shows a warning, closes its connection and resumes at the next statement.
Imports System.IO
Imports MySql.Data.MySqlClient
Public Class F_CaricaDati

    Private ConnessioneDBTMP As New MySqlConnection

    Private Sub F_CaricaDati_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub F_CaricaDati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo ErroreLogoAziende

        Dim CmdTmp As New MySqlCommand

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        ' Scarico i loghi delle aziende
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB_FILE
        ConnessioneDBTMP.Open()
        ' The three globals are reset first, so any image type with no row in the table is left as
        ' Nothing.
        g_LogoAzienda = Nothing
        g_ImmagineFineDocumenti = Nothing
        g_ImmagineFineDocumentiA5 = Nothing
        g_Comando = "Select * FROM TabellaImmagini Where Tipo = 'LogoAzienda' or Tipo = 'ImmagineFinePaginaDocumenti' or Tipo = 'ImmagineFinePaginaDocumentiA5' "
        CmdTmp.CommandText = g_Comando
        CmdTmp.Connection = ConnessioneDB_FILE
        Dim drTMP As MySqlDataReader
        drTMP = CmdTmp.ExecuteReader()
        If drTMP.HasRows = True Then
            While drTMP.Read()

                ' If several rows have the same Tipo, the one read last overwrites the earlier
                ' ones.
                Select Case drTMP.Item("Tipo")
                    Case "LogoAzienda"
                        ' The MemoryStream is left open because Image.FromStream needs its stream
                        ' for as long as the image is used.
                        Dim PictureLogoTMP As MemoryStream = New MemoryStream(ConvertiBase64InByte(drTMP.Item("ImmagineBase64")))
                        g_LogoAzienda = Image.FromStream(PictureLogoTMP)
                    Case "ImmagineFinePaginaDocumenti"
                        Dim PictureLogoTMP As MemoryStream = New MemoryStream(ConvertiBase64InByte(drTMP.Item("ImmagineBase64")))
                        g_ImmagineFineDocumenti = Image.FromStream(PictureLogoTMP)
                    Case "ImmagineFinePaginaDocumentiA5"
                        Dim PictureLogoTMP As MemoryStream = New MemoryStream(ConvertiBase64InByte(drTMP.Item("ImmagineBase64")))
                        g_ImmagineFineDocumentiA5 = Image.FromStream(PictureLogoTMP)
                End Select
            End While
        End If
        drTMP.Close()
        ConnessioneDBTMP.Close()
        Me.Close() '05.08.2021 In caso di loghi corrotti bisogna comunque chiudere questo form
        On Error GoTo 0
        Exit Sub

ErroreLogoAziende:
        MsgBox("Errore nel caricamento dei loghi salvati in configurazioni." & Chr(13) & "Si consiglia di chiudere e riaprire Sollerix!", MsgBoxStyle.Exclamation)
        ConnessioneDBTMP.Close()
        ' Resume Next continues after the failing statement, so later steps, including Me.Close,
        ' can still run.
        Resume Next
    End Sub

End Class
