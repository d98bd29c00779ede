' Reads a semicolon-delimited job file from the shared temporary folder and copies each row's
' three shift readings and state into the matching TabellaLavorazioniLorvoTia records. A second
' routine walks the grid of jobs to send and moves every record shown with Stato1 to Stato2,
' matched by index. Both routines reuse one MySqlCommand and the shared g_Comando text. Both run
' their statements on ConnessioneDB, which must already be open. A click handler re-enables the
' parameter group box.
Imports MySql.Data.MySqlClient
Partial Public Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column map, 1-based: 1 job number, 2–6 shift 1 (entry, exit, square metres, hours, minutes),
    ''' 7–11 shift 2, 12–16 shift 3, 19 state. Columns 17, 18 and any after 19 are ignored.
    ''' </summary>
    Public Sub AggiornaDBInBaseAlCSV()
        Dim c_Comando As New MySqlCommand
        ' Counts rows parsed without error. While it is 0 the row is treated as the header and
        ' skipped.
        Dim Contatore As Integer = 0
        ' Position of the current field within the row, starting at 1 to match the column map.
        Dim ContaCampi As Integer = 0
        Dim Tmp_Commessa As String = "", Tmp_EntrataTurno1 As String = "", Tmp_UscitaTurno1 As String = "", Tmp_MQProdottiTurno1 As String = "", Tmp_OreLavorateTurno1 As String = "", Tmp_MinutiLavoratiTurno1 As String = ""
        Dim Tmp_EntrataTurno2 As String = "", Tmp_UscitaTurno2 As String = "", Tmp_MQProdottiTurno2 As String = "", Tmp_OreLavorateTurno2 As String = "", Tmp_MinutiLavoratiTurno2 As String = ""
        Dim Tmp_EntrataTurno3 As String = "", Tmp_UscitaTurno3 As String = "", Tmp_MQProdottiTurno3 As String = "", Tmp_OreLavorateTurno3 As String = "", Tmp_MinutiLavoratiTurno3 As String = "", Tmp_Stato As String = ""
        ' The parser is opened outside the per-row Try, so a missing or unreadable file raises an
        ' exception out of this method.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(g_CartellaCondivisaFileTemporanei & "\" & FileCommesseLettura)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(";")

            Dim currentRow As String()

            'Loop through all fields in the file. 
            'If any lines are corrupt, report an error and continue parsing. 
            While Not MyReader.EndOfData
                ' Only MalformedLineException is caught here. A database error on an update ends
                ' the whole import, and rows already updated stay updated.
                Try
                    currentRow = MyReader.ReadFields()

                    Dim currentField As String

                    ContaCampi = 1

                    ' Every field is reset per row, so a short row cannot inherit values from the
                    ' row before it.
                    Tmp_Commessa = ""
                    Tmp_EntrataTurno1 = ""
                    Tmp_UscitaTurno1 = ""
                    Tmp_MQProdottiTurno1 = ""
                    Tmp_OreLavorateTurno1 = ""
                    Tmp_MinutiLavoratiTurno1 = ""

                    Tmp_EntrataTurno2 = ""
                    Tmp_UscitaTurno2 = ""
                    Tmp_MQProdottiTurno2 = ""
                    Tmp_OreLavorateTurno2 = ""
                    Tmp_MinutiLavoratiTurno2 = ""

                    Tmp_EntrataTurno3 = ""
                    Tmp_UscitaTurno3 = ""
                    Tmp_MQProdottiTurno3 = ""
                    Tmp_OreLavorateTurno3 = ""
                    Tmp_MinutiLavoratiTurno3 = ""

                    Tmp_Stato = ""

                    ' Skips the first successfully parsed row. If that header line is malformed,
                    ' the first data row is skipped in its place.
                    If (Contatore > 0) Then

                        For Each currentField In currentRow

                            ' A row with 10 fields fills the job number, all of shift 1 and shift
                            ' 2 up to its hours. Shift-2 minutes, shift 3 and the state stay
                            ' empty.
                            If (ContaCampi = 1) Then Tmp_Commessa = currentField
                            If (ContaCampi = 2) Then Tmp_EntrataTurno1 = currentField
                            If (ContaCampi = 3) Then Tmp_UscitaTurno1 = currentField
                            If (ContaCampi = 4) Then Tmp_MQProdottiTurno1 = currentField
                            If (ContaCampi = 5) Then Tmp_OreLavorateTurno1 = currentField
                            If (ContaCampi = 6) Then Tmp_MinutiLavoratiTurno1 = currentField

                            If (ContaCampi = 7) Then Tmp_EntrataTurno2 = currentField
                            If (ContaCampi = 8) Then Tmp_UscitaTurno2 = currentField
                            If (ContaCampi = 9) Then Tmp_MQProdottiTurno2 = currentField
                            If (ContaCampi = 10) Then Tmp_OreLavorateTurno2 = currentField
                            If (ContaCampi = 11) Then Tmp_MinutiLavoratiTurno2 = currentField

                            If (ContaCampi = 12) Then Tmp_EntrataTurno3 = currentField
                            If (ContaCampi = 13) Then Tmp_UscitaTurno3 = currentField
                            If (ContaCampi = 14) Then Tmp_MQProdottiTurno3 = currentField
                            If (ContaCampi = 15) Then Tmp_OreLavorateTurno3 = currentField
                            If (ContaCampi = 16) Then Tmp_MinutiLavoratiTurno3 = currentField

                            If (ContaCampi = 19) Then Tmp_Stato = currentField

                            ContaCampi = ContaCampi + 1

                        Next

                        ' Missing shift values are written as "0" instead of an empty string. The
                        ' job number and state get no such default, so a missing state writes an
                        ' empty one.
                        If (Tmp_EntrataTurno1 = "") Then Tmp_EntrataTurno1 = "0"
                        If (Tmp_UscitaTurno1 = "") Then Tmp_UscitaTurno1 = "0"
                        If (Tmp_MQProdottiTurno1 = "") Then Tmp_MQProdottiTurno1 = "0"
                        If (Tmp_OreLavorateTurno1 = "") Then Tmp_OreLavorateTurno1 = "0"
                        If (Tmp_MinutiLavoratiTurno1 = "") Then Tmp_MinutiLavoratiTurno1 = "0"

                        If (Tmp_EntrataTurno2 = "") Then Tmp_EntrataTurno2 = "0"
                        If (Tmp_UscitaTurno2 = "") Then Tmp_UscitaTurno2 = "0"
                        If (Tmp_MQProdottiTurno2 = "") Then Tmp_MQProdottiTurno2 = "0"
                        If (Tmp_OreLavorateTurno2 = "") Then Tmp_OreLavorateTurno2 = "0"
                        If (Tmp_MinutiLavoratiTurno2 = "") Then Tmp_MinutiLavoratiTurno2 = "0"

                        If (Tmp_EntrataTurno3 = "") Then Tmp_EntrataTurno3 = "0"
                        If (Tmp_UscitaTurno3 = "") Then Tmp_UscitaTurno3 = "0"
                        If (Tmp_MQProdottiTurno3 = "") Then Tmp_MQProdottiTurno3 = "0"
                        If (Tmp_OreLavorateTurno3 = "") Then Tmp_OreLavorateTurno3 = "0"
                        If (Tmp_MinutiLavoratiTurno3 = "") Then Tmp_MinutiLavoratiTurno3 = "0"

                        ' g_Comando is not local and is rebuilt from scratch for each row.
                        g_Comando = "UPDATE TabellaLavorazioniLorvoTia SET "
                        g_Comando = g_Comando & "EntrataTurno1 = @EntrataTurno1, "
                        g_Comando = g_Comando & "UscitaTurno1 = @UscitaTurno1, "
                        g_Comando = g_Comando & "MQProdottiTurno1 = @MQProdottiTurno1, "
                        g_Comando = g_Comando & "OreLavorateTurno1 = @OreLavorateTurno1, "
                        g_Comando = g_Comando & "MinutiLavoratiTurno1 = @MinutiLavoratiTurno1, "

                        g_Comando = g_Comando & "EntrataTurno2 = @EntrataTurno2, "
                        g_Comando = g_Comando & "UscitaTurno2 = @UscitaTurno2, "
                        g_Comando = g_Comando & "MQProdottiTurno2 = @MQProdottiTurno2, "
                        g_Comando = g_Comando & "OreLavorateTurno2 = @OreLavorateTurno2, "
                        g_Comando = g_Comando & "MinutiLavoratiTurno2 = @MinutiLavoratiTurno2, "

                        g_Comando = g_Comando & "EntrataTurno3 = @EntrataTurno3, "
                        g_Comando = g_Comando & "UscitaTurno3 = @UscitaTurno3, "
                        g_Comando = g_Comando & "MQProdottiTurno3 = @MQProdottiTurno3, "
                        g_Comando = g_Comando & "OreLavorateTurno3 = @OreLavorateTurno3, "
                        g_Comando = g_Comando & "MinutiLavoratiTurno3 = @MinutiLavoratiTurno3, "

                        g_Comando = g_Comando & "Stato = @Stato "
                        ' One job number can match several records. Only those dated within the
                        ' last 60 days, not 'TMP' and not already terminated are changed. A job
                        ' with no match changes nothing and nothing is inserted.
                        g_Comando = g_Comando & "WHERE Commessa = @Commessa and Data >= @DataLimite and Stato <> 'TMP' and Stato <> @StatoTerminata "

                        c_Comando.CommandText = g_Comando
                        c_Comando.Connection = ConnessioneDB
                        ' The same command object serves every row, so the previous row's
                        ' parameters must be cleared first.
                        c_Comando.Parameters.Clear()
                        c_Comando.Parameters.AddWithValue("@EntrataTurno1", Tmp_EntrataTurno1)
                        c_Comando.Parameters.AddWithValue("@UscitaTurno1", Tmp_UscitaTurno1)
                        c_Comando.Parameters.AddWithValue("@MQProdottiTurno1", Tmp_MQProdottiTurno1)
                        c_Comando.Parameters.AddWithValue("@OreLavorateTurno1", Tmp_OreLavorateTurno1)
                        c_Comando.Parameters.AddWithValue("@MinutiLavoratiTurno1", Tmp_MinutiLavoratiTurno1)
                        c_Comando.Parameters.AddWithValue("@EntrataTurno2", Tmp_EntrataTurno2)
                        c_Comando.Parameters.AddWithValue("@UscitaTurno2", Tmp_UscitaTurno2)
                        c_Comando.Parameters.AddWithValue("@MQProdottiTurno2", Tmp_MQProdottiTurno2)
                        c_Comando.Parameters.AddWithValue("@OreLavorateTurno2", Tmp_OreLavorateTurno2)
                        c_Comando.Parameters.AddWithValue("@MinutiLavoratiTurno2", Tmp_MinutiLavoratiTurno2)
                        c_Comando.Parameters.AddWithValue("@EntrataTurno3", Tmp_EntrataTurno3)
                        c_Comando.Parameters.AddWithValue("@UscitaTurno3", Tmp_UscitaTurno3)
                        c_Comando.Parameters.AddWithValue("@MQProdottiTurno3", Tmp_MQProdottiTurno3)
                        c_Comando.Parameters.AddWithValue("@OreLavorateTurno3", Tmp_OreLavorateTurno3)
                        c_Comando.Parameters.AddWithValue("@MinutiLavoratiTurno3", Tmp_MinutiLavoratiTurno3)
                        c_Comando.Parameters.AddWithValue("@Stato", Tmp_Stato)
                        ' Val reads only the leading number, so "123x" becomes 123 and a
                        ' non-numeric value becomes 0.
                        c_Comando.Parameters.AddWithValue("@Commessa", Val(Tmp_Commessa))
                        ' The cutoff is today's date at midnight minus 60 days, in the format
                        ' ConvertiInDataPerDBMySQL produces.
                        c_Comando.Parameters.AddWithValue("@DataLimite", ConvertiInDataPerDBMySQL(DateAdd(DateInterval.Day, -60, Now().Date)))
                        ' Appending "" turns a Nothing value into an empty string, so the
                        ' parameter always carries a string.
                        c_Comando.Parameters.AddWithValue("@StatoTerminata", StatoTerminata & "")
                        c_Comando.ExecuteNonQuery()
                        c_Comando.Dispose()

                    End If

                    ' Counts the row only after it has been handled, which is why the header test
                    ' above relies on it.
                    Contatore = Contatore + 1

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' A modal message box appears for each bad line, and the import pauses until
                    ' the user dismisses it.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            End While
        End Using
    End Sub
    ''' <summary>
    ''' Each grid row whose ninth cell shows Stato1 has its record, found by the Indice in the first
    ''' cell, set to Stato2. 'TMP' records are left alone.
    ''' </summary>
    Public Sub AggiornaStatoCommesseInviate()
        Dim c_Comando As New MySqlCommand

        For Riga = 0 To GrigliaLavorazioniDaInviare.RowCount - 1

            ' Compares the displayed text of the cell, not its underlying value.
            If (GrigliaLavorazioniDaInviare.Rows(Riga).Cells(8).FormattedValue = Stato1) Then
                g_Comando = "UPDATE TabellaLavorazioniLorvoTia SET "
                g_Comando = g_Comando & "Stato = @Stato "
                g_Comando = g_Comando & "WHERE Indice = @Indice and Stato <> 'TMP' "
                c_Comando.CommandText = g_Comando
                c_Comando.Connection = ConnessioneDB
                c_Comando.Parameters.Clear()
                c_Comando.Parameters.AddWithValue("@Stato", Stato2 & "")
                ' A non-numeric index becomes 0 through Val and updates whatever record has Indice
                ' 0, if one exists.
                c_Comando.Parameters.AddWithValue("@Indice", Val(GrigliaLavorazioniDaInviare.Rows(Riga).Cells(0).FormattedValue))
                c_Comando.ExecuteNonQuery()
                c_Comando.Dispose()
            End If

        Next

    End Sub
    ''' <summary>
    ''' Unlocks GroupBox2 for editing. Nothing in this handler locks it again.
    ''' </summary>
    Private Sub SbloccaParametri_Click(sender As Object, e As System.EventArgs) Handles SbloccaParametri.Click
        GroupBox2.Enabled = True
    End Sub
End Class
