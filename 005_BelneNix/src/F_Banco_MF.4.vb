' Prepares the item grid and the fiscal printer settings on this form, then sends the receipt to
' the printer as plain-text commands over a serial port or a TCP/IP connection. The grid column
' order set by DimensionaGriglia is what EmissioneScontrinoXonXoff reads by index: 0 code, 1
' description, 2 quantity, 3 price, 8 row type, 9 serial. The emission also reads fields of
' F_Banco_SubTotale (lottery code, VAT or fiscal code, payment type) and the global received
' amount. It writes every string it sends to F_Banco.StringaInviataAlMisuratore. It reports the
' outcome through g_EmessoScontrino.
Imports System.Net.Sockets

Partial Public Class F_Banco_MF
    Inherits System.Windows.Forms.Form

#Region "Procedure"

    Public Sub DimensionaGriglia()

        ' *****************************************************
        ' * PREDISPONE LA GRIGLIA SECONDO LE PROPRIE ESIGENZE
        ' ******************************************************

        Dim Codice As New DataGridViewTextBoxColumn
        Dim Descrizione As New DataGridViewTextBoxColumn
        Dim Quantita As New DataGridViewTextBoxColumn
        Dim Prezzo As New DataGridViewTextBoxColumn
        Dim Totale As New DataGridViewTextBoxColumn
        Dim CI As New DataGridViewTextBoxColumn
        Dim UM As New DataGridViewTextBoxColumn
        Dim CodiceIva As New DataGridViewTextBoxColumn
        Dim Tipo As New DataGridViewTextBoxColumn
        Dim Seriale As New DataGridViewTextBoxColumn

        ' Colonne --------------------------------------------------
        Griglia.Visible = False
        ' The grid is hidden and unbound before rebuilding, so that setting RowCount and
        ' ColumnCount works on an unbound grid and the user does not see it redrawn.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Codice.HeaderText = "Codice"
        Codice.Width = 60
        Descrizione.HeaderText = "Descrizione"
        Descrizione.Width = 125
        Quantita.HeaderText = "Q.tà"
        Quantita.Width = 40
        Quantita.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Prezzo.HeaderText = "Prezzo"
        Prezzo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Prezzo.DefaultCellStyle.Format = g_FormatoValuta
        Prezzo.Width = 80
        Totale.HeaderText = "Totale"
        Totale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Totale.DefaultCellStyle.Format = g_FormatoValuta
        Totale.Width = 80
        CI.HeaderText = "C.I."
        CI.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        CI.Width = 40
        UM.HeaderText = "UM"
        UM.Width = 40
        CodiceIva.HeaderText = "Iva"
        CodiceIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        CodiceIva.Width = 40
        Tipo.HeaderText = "Tipo"
        Tipo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Tipo.Width = 100
        Seriale.HeaderText = "Seriale"
        Seriale.Width = 100

        ' The insert positions are the fixed column indexes read by EmissioneScontrinoXonXoff.
        ' Reordering them changes which cell is sent as description, quantity, price, type or
        ' serial.
        Griglia.Columns.Insert(0, Codice)
        Griglia.Columns.Insert(1, Descrizione)
        Griglia.Columns.Insert(2, Quantita)
        Griglia.Columns.Insert(3, Prezzo)
        Griglia.Columns.Insert(4, Totale)
        Griglia.Columns.Insert(5, CI)
        Griglia.Columns.Insert(6, UM)
        Griglia.Columns.Insert(7, CodiceIva)
        Griglia.Columns.Insert(8, Tipo)
        Griglia.Columns.Insert(9, Seriale)
        ' Code, C.I., UM, type and serial are hidden but still hold data. The emission reads
        ' column 0 to look up the VAT code, column 8 to choose the command, and column 9 for the
        ' serial line.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(5).Visible = False
        Griglia.Columns(6).Visible = False
        Griglia.Columns(8).Visible = False
        Griglia.Columns(9).Visible = False

        ' The bound 9 matches the ten columns inserted above. A new column needs this bound
        ' raised, or it stays sortable.
        For I As Integer = 0 To 9
            Griglia.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Sets only the form controls. Nothing is written elsewhere here.
    ''' </summary>
    Public Sub ImpostazioniConfigurazioniDefault()

        ' ******************************************************
        ' * IMPOSTA LE CONFIGURAZIONI DI DEFAULT DEL MISURATORE
        ' ******************************************************

        AperturaAutomaticaCassetto.Checked = False
        ' These texts must match the choices the emission code compares against. For example,
        ' "Reparto" gives the suffix "R", and the communication method text picks the serial or
        ' TCP branch.
        Porta.Text = "COM1"
        BaudRate.Text = "9600"
        Parita.Text = "None"
        DataBit.Text = "8"
        StopBit.Text = "One"
        SlowControl.Text = "XOnXOff"
        SeparatoreDecimaliQuantita.Text = "Punto"
        SeparatoreDecimaliPrezzo.Text = "Nessuno"
        Totalizzatore.Text = "Reparto"
        ProponiImportoRicevuto.Checked = False
        NonInserireRiferimentoDocumento.Checked = False
        ' Only three VAT rates are mapped by default: 22, 10 and 4 go to departments/PLU 1, 2 and
        ' 3. The other seven pairs are left empty.
        CodiceIva1.Text = "22"
        CodiceIva2.Text = "10"
        CodiceIva3.Text = "4"
        CodiceIva4.Text = ""
        CodiceIva5.Text = ""
        CodiceIva6.Text = ""
        CodiceIva7.Text = ""
        CodiceIva8.Text = ""
        CodiceIva9.Text = ""
        CodiceIva10.Text = ""
        RepartoPLU1.Text = "1"
        RepartoPLU2.Text = "2"
        RepartoPLU3.Text = "3"
        RepartoPLU4.Text = ""
        RepartoPLU5.Text = ""
        RepartoPLU6.Text = ""
        RepartoPLU7.Text = ""
        RepartoPLU8.Text = ""
        RepartoPLU9.Text = ""
        RepartoPLU10.Text = ""
        MetodoDiComunicazione.Text = "Seriale (Xon / Xoff)"
        ' The port and an empty IP are used only when the method is "TCP / IP (Xon / Xoff)". With
        ' an empty IP the TcpClient constructor raises an error, which lands in the emission error
        ' handler.
        PortaTCPIP.Text = "9100"
        IP.Text = ""

    End Sub

    Private Sub ReimpostaConfigurazioniDiDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReimpostaConfigurazioniDiDefault.Click

        ' *********************************************
        ' * REIMPOSTA LE CONFIGURAZIONI DI DEFAULT
        ' *********************************************

        If MsgBox("Reimpostare le configurazioni di default?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The form closes right after the reset, so the user does not see the default values on
        ' screen.
        ImpostazioniConfigurazioniDefault()

        Close()

    End Sub

    ''' <summary>
    ''' Builds the item commands into one string, sends it, and then sends each closing command on
    ''' its own. It sets g_EmessoScontrino to True only when something was actually written. Every
    ''' failure goes to ErrorHandler, which closes the form without offering a retry.
    ''' </summary>
    Public Sub EmissioneScontrinoXonXoff()

        ' *********************************************
        ' * EMISSIONE DELLO SCONTRINO DIRETTAMENTE
        ' *********************************************

        On Error GoTo ErrorHandler

        Dim Buffer As Byte()
        Dim Client As TcpClient
        Dim Stream As NetworkStream = Nothing
        Dim Stringa As String
        Dim CodiceIva As String
        Dim Descrizione As String
        Dim Quantita As String
        Dim Prezzo As String
        Dim Totale As String
        Dim CommandoDaInviare As String

' A retry jumps back here, so the port is reopened and every command is rebuilt and sent again
' from the start.
Ripeti:

        ' Connessione misuratore
        If MetodoDiComunicazione.Text = "Seriale (Xon / Xoff)" Then
            ' The port is closed before Open because Open on a port that is already open raises an
            ' error, for example after an interrupted earlier attempt.
            If SerialPort1.IsOpen Then SerialPort1.Close()
            SerialPort1.Open()
            SerialPort1.DtrEnable = True
            SerialPort1.RtsEnable = True
        End If

        ' Inizializzazione variabili
        Stringa = ""
        ' Totale is a suffix added to each item command. If Totalizzatore is neither "Reparto" nor
        ' "PLU", it stays empty and no totalizer letter is sent.
        CommandoDaInviare = ""
        Totale = ""

        If Totalizzatore.Text = "Reparto" Then Totale = "R"
        If Totalizzatore.Text = "PLU" Then Totale = "P"

        ' Comandi per le righe documento articolo e prezzo
        For I As Integer = 0 To Griglia.RowCount - 1
            ' The row type in column 8 chooses the command. A single row can add both an item
            ' command and a serial line.
            If Griglia.Rows(I).Cells(8).FormattedValue = "Articolo" Then
                ' The VAT code is not read from the grid. It is looked up from the article code in
                ' column 0 and then converted to the department/PLU number sent after "H".
                CodiceIva = TrovaRepartoPLU(TrovaDatiArticolo(Griglia.Rows(I).Cells(0).FormattedValue, "CodiceIva"))
                Descrizione = FiltraStringa(Griglia.Rows(I).Cells(1).FormattedValue)
                Quantita = ConvertiInQuantita(Griglia.Rows(I).Cells(2).FormattedValue)
                Prezzo = ConvertiInPrezzo(Griglia.Rows(I).Cells(3).FormattedValue)
                ' For example, description PANE, converted quantity q, converted price p, code 1
                ' and totalizer R give the text "PANE"q*pH1R, with the description in double
                ' quotes (Chr(34)).
                CommandoDaInviare = Chr(34) & Descrizione & Chr(34) & Quantita & "*" & Prezzo & "H" & CodiceIva & Totale
                Stringa = Stringa & CommandoDaInviare
            End If
            If Griglia.Rows(I).Cells(9).FormattedValue <> "" Then
                ' A non-empty serial becomes a quoted text line ending in "@" (Chr(64)), printed
                ' after the item of the same row.
                CommandoDaInviare = Chr(34) & g_NomeCodiceIdentificativoArticolo & ": " & Griglia.Rows(I).Cells(9).FormattedValue & Chr(34) & Chr(64)
                Stringa = Stringa & CommandoDaInviare
            End If
            If Griglia.Rows(I).Cells(8).FormattedValue = "Abbuono Articolo" Or Griglia.Rows(I).Cells(8).FormattedValue = "Sconto Articolo" Then
                ' Per-item rebates and discounts send the description and the price from column 3
                ' with the suffix H3M. The price is first parsed and then re-encoded by
                ' ConvertiInPrezzo.
                CommandoDaInviare = Chr(34) & FiltraStringa(Griglia.Rows(I).Cells(1).FormattedValue) & Chr(34) & ConvertiInPrezzo((ConvertiInNumero(Griglia.Rows(I).Cells(3).FormattedValue))) & "H3M"
                Stringa = Stringa & CommandoDaInviare
            End If
        Next

        ' Comandi per le righe documento abbuono/sconto totale
        F_Banco.StringaInviataAlMisuratore.Text = ""
        ' On both paths the wait cursor is restored only on success. The error path closes the
        ' form instead.
        Me.Cursor = Cursors.WaitCursor
        If MetodoDiComunicazione.Text = "TCP / IP (Xon / Xoff)" Then
            ' A new connection is opened for each emission and closed at the end of this branch.
            ' Stream is assigned so the error handler can close it.
            Client = New TcpClient(Trim(IP.Text), CInt(Trim(PortaTCPIP.Text)))
            ' ASCII.GetBytes turns any non-ASCII character into "?", so accented text reaches the
            ' printer that way unless it was filtered earlier.
            Buffer = System.Text.Encoding.ASCII.GetBytes(Stringa)
            Stream = Client.GetStream()
            Stream.Write(Buffer, 0, Buffer.Length)
            F_Banco.StringaInviataAlMisuratore.Text = "(W):" & Stringa
            If F_Banco_SubTotale.CodiceLotteria.Text <> "" Then
                ' The lottery code is sent as quoted text with the suffix @37F, after all the item
                ' commands.
                Buffer = System.Text.Encoding.ASCII.GetBytes(Chr(34) & Trim(F_Banco_SubTotale.CodiceLotteria.Text) & Chr(34) & Chr(64) & "37F")
                Stream = Client.GetStream()
                Stream.Write(Buffer, 0, Buffer.Length)
                F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & Chr(34) & Trim(F_Banco_SubTotale.CodiceLotteria.Text) & Chr(34) & Chr(64) & "37F"
            End If
            If F_Banco_SubTotale.PartitaIvaCodiceFiscale.Text <> "" Then
                ' The customer VAT number or fiscal code uses the same pattern with the suffix
                ' @39F.
                Buffer = System.Text.Encoding.ASCII.GetBytes(Chr(34) & Trim(F_Banco_SubTotale.PartitaIvaCodiceFiscale.Text) & Chr(34) & Chr(64) & "39F")
                Stream = Client.GetStream()
                Stream.Write(Buffer, 0, Buffer.Length)
                F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & Chr(34) & Trim(F_Banco_SubTotale.PartitaIvaCodiceFiscale.Text) & Chr(34) & Chr(64) & "39F"
            End If
            ' Only the last grid row is checked for a total rebate or discount, so a total
            ' discount placed on any other row is not sent.
            If Griglia.Rows(Griglia.RowCount - 1).Cells(8).FormattedValue = "Abbuono Totale" Or Griglia.Rows(Griglia.RowCount - 1).Cells(8).FormattedValue = "Sconto Totale" Then
                Buffer = System.Text.Encoding.ASCII.GetBytes(ConvertiInPrezzo((ConvertiInNumero(Griglia.Rows(Griglia.RowCount - 1).Cells(3).FormattedValue))) & "H4M")
                Stream = Client.GetStream()
                Stream.Write(Buffer, 0, Buffer.Length)
                F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):1:" & ConvertiInPrezzo((ConvertiInNumero(Griglia.Rows(Griglia.RowCount - 1).Cells(3).FormattedValue))) & "H4M"
            End If
            ' Each non-empty courtesy line is sent as quoted text ending in @40F. Both lines are
            ' sent after any total discount and before the payment.
            If Riga1MessaggioCortesia.Text <> "" Then
                Buffer = System.Text.Encoding.ASCII.GetBytes(Chr(34) & Riga1MessaggioCortesia.Text & Chr(34) & Chr(64) & "40F")
                Stream = Client.GetStream()
                Stream.Write(Buffer, 0, Buffer.Length)
                F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & Chr(34) & Riga1MessaggioCortesia.Text & Chr(34) & Chr(64) & "40F"
            End If
            If Riga2MessaggioCortesia.Text <> "" Then
                Buffer = System.Text.Encoding.ASCII.GetBytes(Chr(34) & Riga2MessaggioCortesia.Text & Chr(34) & Chr(64) & "40F")
                Stream = Client.GetStream()
                Stream.Write(Buffer, 0, Buffer.Length)
                F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & Chr(34) & Riga2MessaggioCortesia.Text & Chr(34) & Chr(64) & "40F"
            End If
            ' The payment command, the received amount followed by "H" and the payment type code,
            ' closes the receipt. Only the optional drawer command "a" follows it.
            Buffer = System.Text.Encoding.ASCII.GetBytes(ConvertiInPrezzo(g_ImportoRicevuto) & "H" & TrovaTipoPagamento(F_Banco_SubTotale.PagamentoScontrino.Text))
            Stream = Client.GetStream()
            Stream.Write(Buffer, 0, Buffer.Length)
            F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & ConvertiInPrezzo(g_ImportoRicevuto) & "H" & TrovaTipoPagamento(F_Banco_SubTotale.PagamentoScontrino.Text)
            If AperturaAutomaticaCassetto.Checked = True Then
                Buffer = System.Text.Encoding.ASCII.GetBytes("a")
                Stream = Client.GetStream()
                Stream.Write(Buffer, 0, Buffer.Length)
                F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):a"
            End If
            ' The stream is closed before the client. After both writes succeed, the flag marks
            ' the receipt as issued.
            Stream.Close()
            Client.Close()
            g_EmessoScontrino = True
        Else
            ' In this branch nothing is sent when the port is not open, for example when the
            ' method text matches neither option. The flag then keeps its value and the question
            ' below is asked.
            If SerialPort1.IsOpen Then
                ' The serial path sends the same commands in the same order as the TCP branch,
                ' written as strings without an explicit encoding.
                SerialPort1.Write(Stringa)
                F_Banco.StringaInviataAlMisuratore.Text = "(W):" & Stringa
                If F_Banco_SubTotale.CodiceLotteria.Text <> "" Then
                    SerialPort1.Write(Chr(34) & Trim(F_Banco_SubTotale.CodiceLotteria.Text) & Chr(34) & Chr(64) & "37F")
                    F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & Chr(34) & Trim(F_Banco_SubTotale.CodiceLotteria.Text) & Chr(34) & Chr(64) & "37F"
                End If
                If F_Banco_SubTotale.PartitaIvaCodiceFiscale.Text <> "" Then
                    SerialPort1.Write(Chr(34) & Trim(F_Banco_SubTotale.PartitaIvaCodiceFiscale.Text) & Chr(34) & Chr(64) & "39F")
                    F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & Chr(34) & Trim(F_Banco_SubTotale.PartitaIvaCodiceFiscale.Text) & Chr(34) & Chr(64) & "39F"
                End If
                If Griglia.Rows(Griglia.RowCount - 1).Cells(8).FormattedValue = "Abbuono Totale" Or Griglia.Rows(Griglia.RowCount - 1).Cells(8).FormattedValue = "Sconto Totale" Then
                    SerialPort1.Write(ConvertiInPrezzo((ConvertiInNumero(Griglia.Rows(Griglia.RowCount - 1).Cells(3).FormattedValue))) & "H4M")
                    F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):1:" & ConvertiInPrezzo((ConvertiInNumero(Griglia.Rows(Griglia.RowCount - 1).Cells(3).FormattedValue))) & "H4M"
                End If
                If Riga1MessaggioCortesia.Text <> "" Then
                    SerialPort1.Write(Chr(34) & Riga1MessaggioCortesia.Text & Chr(34) & Chr(64) & "40F")
                    F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & Chr(34) & Riga1MessaggioCortesia.Text & Chr(34) & Chr(64) & "40F"
                End If
                If Riga2MessaggioCortesia.Text <> "" Then
                    SerialPort1.Write(Chr(34) & Riga2MessaggioCortesia.Text & Chr(34) & Chr(64) & "40F")
                    F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & Chr(34) & Riga2MessaggioCortesia.Text & Chr(34) & Chr(64) & "40F"
                End If
                SerialPort1.Write(ConvertiInPrezzo(g_ImportoRicevuto) & "H" & TrovaTipoPagamento(F_Banco_SubTotale.PagamentoScontrino.Text))
                F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):" & ConvertiInPrezzo(g_ImportoRicevuto) & "H" & TrovaTipoPagamento(F_Banco_SubTotale.PagamentoScontrino.Text)
                If AperturaAutomaticaCassetto.Checked = True Then
                    SerialPort1.Write("a")
                    F_Banco.StringaInviataAlMisuratore.Text = F_Banco.StringaInviataAlMisuratore.Text & "(W):a"
                End If
                SerialPort1.Close()
                g_EmessoScontrino = True
            End If
        End If
        Me.Cursor = Cursors.Default

        ' When nothing was confirmed as sent, the user decides. Answering No and then Yes repeats
        ' the whole emission from Ripeti.
        If g_EmessoScontrino = False Then
            If MsgBox("Lo scontrino è stato emesso correttamente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                If MsgBox("Tentare nuovamente la stampa dello scontrino?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then GoTo Ripeti
            End If
        Else
            If g_DisabilitaLogOperazioni = False Then
                ' The logged amount is the price cell (column 3) of the last grid row, formatted
                ' with g_DecimaliValuta.
                ScriviLog(g_Utente, My.Computer.Name, Now, "Emessione scontrino (€ " & FormatNumber(ConvertiInNumero(Griglia.Rows(Griglia.RowCount - 1).Cells(3).FormattedValue), g_DecimaliValuta) & ")", False)
            End If
            Close()
        End If

        ' The handler is turned off before Exit Sub so that a later error is not routed to the
        ' code below.
        On Error GoTo 0
        Exit Sub

ErrorHandler:

        ' The flag is cleared so callers see the receipt as not issued, even if some commands had
        ' already been written.
        g_EmessoScontrino = False

        ' Chiusura connessioni misuratore
        If MetodoDiComunicazione.Text = "Seriale (Xon / Xoff)" Then
            ' In TCP mode only the stream is closed here, and only when it was obtained before the
            ' error.
            SerialPort1.Close()
        ElseIf Stream IsNot Nothing Then
            Stream.Close()
        End If

        ' Visualizzazione e log dell'errore
        MsgBox(Err.Description)

        ' Esce dalla procedura
        Close()

    End Sub

#End Region

End Class
