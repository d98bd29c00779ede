' Holds event handlers and helpers of the statistics form, all sharing the global ConnessioneDB
' connection and the g_Comando string. Double-clicking either grid sets a global key and reopens
' the article card or document form, but only for the "Amministratore" user. The destination reset
' renumbers every destination and copies each new code into matching documents in one batched
' command, then reloads the combo and grid. TrovaDatiArticoloTelririo looks up figures already
' shown in GrigliaCalcoli. The CaricaCampo routines refill combo boxes with distinct database
' values while keeping the text the user has typed.
Imports MySql.Data.MySqlClient

Partial Public Class F_TelririoStatistiche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Error Resume Next makes an empty grid or a missing current row do nothing. Closing the
    ''' form before Show makes it open afresh, so it reads the new g_CodiceArticolo.
    ''' </summary>
    Private Sub GrigliaCalcoli_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaCalcoli.DoubleClick
        On Error Resume Next

        If g_Utente = "Amministratore" Then
            If GrigliaCalcoli.Rows(GrigliaCalcoli.CurrentRow.Index).Cells(0).FormattedValue <> "" Then
                g_CodiceArticolo = GrigliaCalcoli.Rows(GrigliaCalcoli.CurrentRow.Index).Cells(0).FormattedValue.ToString
                F_SchedaArticolo.Close()
                F_SchedaArticolo.Show()
            End If
        End If

        On Error GoTo 0
    End Sub

    Private Sub Griglia_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick
        On Error Resume Next

        If g_Utente = "Amministratore" Then
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue <> "" Then
                ' Column 0 holds the document index and is converted to Long for g_IndiceDocumento
                ' before F_Documenti is reopened.
                g_IndiceDocumento = CLng(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue)
                F_Documenti.Close()
                F_Documenti.Show()
            End If
        End If

        On Error GoTo 0
    End Sub

    'RESETTA I CODICI DESTINAZIONE IN BASE ALLA RAGIONE SOCIALE
    Private Sub ResetCodiciDestinazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCodiciDestinazioni.Click    'RESETTA I CODICI DESTINAZIONE IN BASE ALLA RAGIONE SOCIALE
        ' Rows are numbered in the order the reader returns them. Each row adds two UPDATE
        ' statements to one batch. The first sets the destination's own code. The second sets the
        ' same code on documents whose address and company name both match. For example, the third
        ' row gets "D0003" and parameters @Indice3, @Indirizzo3 and @RagioneSociale3.
        Dim CmdOrd As New MySqlCommand
        Dim CmdAggiorna As New MySqlCommand
        Dim ProgressivoCodice As Integer
        Dim Stringa As String
        Dim Rilevatore1 As MySqlDataReader

        If MsgBox("OPERAZIONE IRREVERSIBILE! Attenzione, questa operazione resetterà tutti i codici destinazioni esistenti!", CType(MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, MsgBoxStyle)) = vbCancel Then
            Exit Sub
        End If

        ' DefaultButton2 makes No the default, so pressing Enter does not start the reset.
        If MsgBox("Procedere con il reset dei codici destinazione?", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, MsgBoxStyle)) = vbNo Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Stringa = ""

        g_Comando = "Select Indice, IndirizzoDestinazione, RagioneSocialeDestinazione from TabellaDestinazioniAnagrafica where Indice > 0 "

        CmdOrd.CommandText = g_Comando
        CmdOrd.Connection = ConnessioneDB

        Rilevatore1 = CmdOrd.ExecuteReader()

        ProgressivoCodice = 1

        If Rilevatore1.HasRows Then
            While Rilevatore1.Read

                Stringa = Stringa + "UPDATE TabellaDestinazioniAnagrafica SET "
                ' The "0000" format pads to four digits, for example 12 becomes "D0012". From
                ' 10000 on, the code has five digits.
                Stringa = Stringa + "CodiceDestinazione = '" & "D" & Format(ProgressivoCodice, "0000") & "' "
                Stringa = Stringa + " WHERE Indice = @Indice" & ProgressivoCodice & "; "

                Stringa = Stringa + "UPDATE TabellaDocumenti SET "
                Stringa = Stringa + "CodiceDestinazione = '" & "D" & Format(ProgressivoCodice, "0000") & "' "
                Stringa = Stringa + " WHERE IndirizzoDestinazione = @Indirizzo" & ProgressivoCodice & " and RagioneSocialeDestinazione = @RagioneSociale" & ProgressivoCodice & ";"

                ' The counter suffix keeps parameter names unique, because every row's values go
                ' into the same command.
                CmdAggiorna.Parameters.AddWithValue("@Indice" & ProgressivoCodice, Rilevatore1.Item("Indice"))
                CmdAggiorna.Parameters.AddWithValue("@Indirizzo" & ProgressivoCodice, Convert.ToString(Rilevatore1.Item("IndirizzoDestinazione")))
                CmdAggiorna.Parameters.AddWithValue("@RagioneSociale" & ProgressivoCodice, Convert.ToString(Rilevatore1.Item("RagioneSocialeDestinazione")))

                ProgressivoCodice += 1
            End While
        End If
        ' The reader must be closed before CmdAggiorna runs, because the connection allows only
        ' one open reader.
        Rilevatore1.Close()

        ' With no destination rows, the batch stays empty and nothing is executed.
        If Stringa <> "" Then
            CmdAggiorna.CommandText = Stringa
            CmdAggiorna.Connection = ConnessioneDB
            CmdAggiorna.ExecuteNonQuery()
            CmdAggiorna.Dispose()
            CmdOrd.Dispose()
        End If

        ' The combo and the grid are reloaded so they show the new codes.
        CaricaComboRagioneSocialeDestinazione()

        AggiornaGriglia()


        Cursor = Cursors.Default

        F_MsgBox.Show()
    End Sub

    ''' <summary>
    ''' Works as a one-shot timer: it clears the progress bar and stops itself.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the value from the first GrigliaCalcoli row whose column 0 equals the code and whose
    ''' column 3 equals the year. "Fatturato" reads column 2 and "Pezzi" reads column 1. Any other
    ''' type, or no matching row, returns 0. The comparisons are made on the displayed text of the
    ''' cells.
    ''' </summary>
    Public Function TrovaDatiArticoloTelririo(ByVal CodiceTMP As String, ByVal TipoDatoTMP As String, ByVal AnnoTMP As String) As Double
        Dim Cont As Integer
        Dim Dato As Double
        Dim Scelta As String

        Dato = 0

        For Cont = 0 To GrigliaCalcoli.RowCount - 1
            If GrigliaCalcoli.Rows(Cont).Cells(0).FormattedValue = CodiceTMP And GrigliaCalcoli.Rows(Cont).Cells(3).FormattedValue = AnnoTMP Then
                Scelta = TipoDatoTMP
                Select Case Scelta
                    Case "Fatturato"
                        Dato = ConvertiInNumero(GrigliaCalcoli.Rows(Cont).Cells(2).FormattedValue)
                        Exit For
                    Case "Pezzi"
                        Dato = ConvertiInNumero(GrigliaCalcoli.Rows(Cont).Cells(1).FormattedValue)
                        Exit For
                    ' An unknown type does not exit the loop, so the search goes on without
                    ' changing Dato.
                    Case Else
                End Select
            End If
        Next

        Return Dato

    End Function

    ''' <summary>
    ''' Refills the Campo1 combo with each distinct non-empty Campo1 value from TabellaAnagrafiche,
    ''' sorted. Errors are ignored, so a failed query leaves only the blank entry.
    ''' </summary>
    Public Sub CaricaCampo1()
        On Error Resume Next

        Dim Cmd1 As New MySqlCommand
        Dim Rilevatore1 As MySqlDataReader
        Dim Appoggio As String

        Appoggio = Campo1.Text

        ' The text is saved before the items are cleared and restored afterwards, so what the user
        ' typed survives the rebuild.
        Campo1.Text = ""
        Campo1.Items.Clear()

        Campo1.Text = Appoggio

        ' The blank first item lets the user choose an empty value.
        Campo1.Items.Add("")

        ' Group by returns each value once, and order by sorts the list.
        g_Comando = "Select Campo1 FROM TabellaAnagrafiche WHERE Campo1 <> '' group by Campo1 order by Campo1 "

        Cmd1.CommandText = g_Comando
        Cmd1.Connection = ConnessioneDB

        Rilevatore1 = Cmd1.ExecuteReader()
        If Rilevatore1.HasRows Then
            While Rilevatore1.Read
                Campo1.Items.Add(Rilevatore1.Item("Campo1"))
            End While
        End If
        Rilevatore1.Close()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same refill pattern as CaricaCampo1, applied to the Campo4 column and combo.
    ''' </summary>
    Public Sub CaricaCampo4()
        On Error Resume Next

        Dim Cmd1 As New MySqlCommand
        Dim Rilevatore1 As MySqlDataReader
        Dim Appoggio As String

        Appoggio = Campo4.Text

        Campo4.Text = ""
        Campo4.Items.Clear()

        Campo4.Text = Appoggio

        Campo4.Items.Add("")

        g_Comando = "Select Campo4 FROM TabellaAnagrafiche WHERE Campo4 <> '' group by Campo4 order by Campo4 "

        Cmd1.CommandText = g_Comando
        Cmd1.Connection = ConnessioneDB

        Rilevatore1 = Cmd1.ExecuteReader()
        If Rilevatore1.HasRows Then
            While Rilevatore1.Read
                Campo4.Items.Add(Rilevatore1.Item("Campo4"))
            End While
        End If
        Rilevatore1.Close()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same refill pattern as CaricaCampo1, applied to the Campo6 column and combo.
    ''' </summary>
    Public Sub CaricaCampo6()
        On Error Resume Next

        Dim Cmd1 As New MySqlCommand
        Dim Rilevatore1 As MySqlDataReader
        Dim Appoggio As String

        Appoggio = Campo6.Text

        Campo6.Text = ""
        Campo6.Items.Clear()

        Campo6.Text = Appoggio

        Campo6.Items.Add("")

        g_Comando = "Select Campo6 FROM TabellaAnagrafiche WHERE Campo6 <> '' group by Campo6 order by Campo6 "

        Cmd1.CommandText = g_Comando
        Cmd1.Connection = ConnessioneDB

        Rilevatore1 = Cmd1.ExecuteReader()
        If Rilevatore1.HasRows Then
            While Rilevatore1.Read
                Campo6.Items.Add(Rilevatore1.Item("Campo6"))
            End While
        End If
        Rilevatore1.Close()

        On Error GoTo 0
    End Sub

End Class
