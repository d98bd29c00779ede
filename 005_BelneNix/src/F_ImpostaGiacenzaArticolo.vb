''' <summary>
''' Lets the user set an article's stock for one warehouse at a chosen date by writing a single
''' compensating movement. On load it takes the article code and current stock from
''' F_SchedaArticolo, fills two parallel warehouse lists and defaults the date to today.
''' AggiornaGiacenzaAData recomputes the stock at the date as total loads minus total unloads, and
''' runs again whenever the warehouse or date changes. Imposta_Click validates the input and inserts
''' a 'Manuale' Carica or Scarica row for the difference. It then updates the article balance,
''' writes the log and raises refresh flags for other forms.
''' </summary>
Public Class F_ImpostaGiacenzaArticolo

    Dim NonFareSelectedIndexChangedMagazzini As Boolean

    Private Sub F_ImpostaGiacenzaArticolo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The icon is replaced only when the global flag asks for it.
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        ' The trimmed code is the one bound as the stock query parameter, while the label keeps
        ' the text as shown on the article card for display and logging.
        CodiceArticolo.Text = Trim(F_SchedaArticolo.Codice.Text)
        LabelArticolo.Text = F_SchedaArticolo.Codice.Text

        NonFareSelectedIndexChangedMagazzini = True
        CaricaMagazzini()

        ' With a single warehouse the combo is disabled, so the default warehouse loaded by
        ' CaricaMagazzini cannot be changed.
        If g_EsistenzaPiuMagazzini = True Then

            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino

        Else

            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver

        End If
        NonFareSelectedIndexChangedMagazzini = False

        DataRiferimento.Text = Now.Date
        ' The starting stock is copied from the article card and is not recomputed until the
        ' warehouse or the date changes.
        GiacenzaAData.Text = F_SchedaArticolo.Giacenza.Text

        ' The field is left empty so the user must type a quantity, since Imposta_Click rejects an
        ' empty value.
        Giacenza.Text = ""
        Giacenza.Focus()

    End Sub

    ''' <summary>
    ''' Fills the code list and the description list in the same order, so an index in Magazzino
    ''' always points to its code in CodiceMagazzino. With On Error Resume Next, a failing line is
    ''' skipped instead of raising.
    ''' </summary>
    Public Sub CaricaMagazzini()

        On Error Resume Next

        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()

        If g_EsistenzaPiuMagazzini Then

            ' Scans rows 1 to 20 of VMagazzini and stops at the first empty code, so with rows 1
            ' to 3 filled and row 4 empty only three warehouses are listed.
            For i As Integer = 1 To 20

                If VMagazzini(i, 1) <> "" Then

                    CodiceMagazzino.Items.Add(VMagazzini(i, 1))
                    Magazzino.Items.Add(VMagazzini(i, 2))

                Else

                    Exit For

                End If

            Next

        Else

            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)

        End If

        ' Whichever branch ran, both combos start on the global default warehouse.
        CodiceMagazzino.Text = g_CodiceMagazzino
        Magazzino.Text = g_DescrizioneMagazzino

        On Error GoTo 0

    End Sub

    Private Sub Magazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Magazzino.SelectedIndexChanged

        ' The selected description's index picks the matching code from the parallel list before
        ' the stock is recomputed for that warehouse.
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
        AggiornaGiacenzaAData()

    End Sub

    Private Sub DataRiferimento_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataRiferimento.DoubleClick

        On Error Resume Next

        ' The global carries the current date into F_Calendario and back, and an empty value after
        ' the dialog leaves the field unchanged.
        g_DataSelezionata = DataRiferimento.Text

        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then

            DataRiferimento.Text = g_DataSelezionata

        End If

        AggiornaGiacenzaAData()

        On Error GoTo 0

    End Sub

    Private Sub DataRiferimento_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataRiferimento.KeyUp

        ' Recomputes on each keystroke, but only while the text is a valid date or empty.
        If IsDateCris(DataRiferimento.Text) Or DataRiferimento.Text = "" Then

            AggiornaGiacenzaAData()

        End If

    End Sub

    Private Sub DataRiferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataRiferimento.LostFocus

        ' When focus leaves, the text is normalised by ConvertiInData and cleared if it is still
        ' not a date, so Imposta_Click will then reject it.
        DataRiferimento.Text = ConvertiInData(DataRiferimento.Text)

        If Not IsDateCris(DataRiferimento.Text) Then DataRiferimento.Text = ""

    End Sub

    Private Sub Giacenza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Giacenza.KeyPress

        Dim AsciiNewChr As Int16 = Asc(e.KeyChar)

        ' Character code 46 is the full stop; it is swapped for a comma so a keypad point becomes
        ' the decimal comma.
        If AsciiNewChr = 46 Then e.KeyChar = ","

    End Sub

    Private Sub Giacenza_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Giacenza.LostFocus

        ' Reformats to g_DecimaliQta decimals and leaves an empty field empty, so the
        ' empty-quantity check still applies.
        If Giacenza.Text <> "" Then Giacenza.Text = FormatNumber(ConvertiInNumero(Giacenza.Text), g_DecimaliQta)

    End Sub

    ''' <summary>
    ''' Stock at the date is SUM(Carica) minus SUM(Scarica) for the article and warehouse, counting
    ''' movements dated on or before the reference date, so loads of 10 and 5 with an unload of 3
    ''' give 12.
    ''' </summary>
    Public Sub AggiornaGiacenzaAData()

        Dim TotCarico As Double

        Dim TotScarico As Double

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand

        Dim Dr As MySql.Data.MySqlClient.MySqlDataReader

        ' Code and warehouse are bound as parameters, while the date is inlined as the text
        ' produced by ConvertiInDataPerDBMySQL.
        g_Comando = "Select sum(Carica) as TotaleCarico, sum(Scarica) as TotaleScarico from TabellaMovimentiArticoli where Codice = @Codice and CodiceMagazzino = @CodiceMagazzino and DataRiferimentoMovimentoArticoli <= '" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimento.Text)) & "' "

        cmd.CommandText = g_Comando

        cmd.Parameters.AddWithValue("@Codice", CodiceArticolo.Text)
        cmd.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)

        cmd.Connection = ConnessioneDB

        ' Runs on the shared ConnessioneDB, and the reader is closed at the end so the connection
        ' is free for the next command.
        Dr = cmd.ExecuteReader

        ' An aggregate query returns one row even with no matching movements, with NULL sums, so
        ' each total falls back to zero.
        If Dr.HasRows Then

            Dr.Read()

            If IsDBNull(Dr("TotaleCarico")) = False Then

                TotCarico = Dr("TotaleCarico")

            Else

                TotCarico = 0

            End If

            If IsDBNull(Dr("TotaleScarico")) = False Then

                TotScarico = Dr("TotaleScarico")

            Else

                TotScarico = 0

            End If

        Else

            TotCarico = 0
            TotScarico = 0

        End If

        ' Imposta_Click parses this formatted text back, so it compares against the value rounded
        ' to g_DecimaliQta decimals.
        GiacenzaAData.Text = FormatNumber(TotCarico - TotScarico, g_DecimaliQta)

        Dr.Close()

    End Sub

    Private Sub Annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Annulla.Click

        Me.Close()

    End Sub

    Private Sub Imposta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Imposta.Click

        Dim TipoMov As String

        Dim GiacReale As Double

        Dim GiacNew As Double

        Dim DiffMov As Double

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand

        ' A "SollerixRead" licence cannot write movements.
        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)

        Else

            ' Checks run in order, and only the first failing one is reported before returning.
            If Not IsDateCris(DataRiferimento.Text) Then

                MsgBox("La data inserita non è corretta!", MsgBoxStyle.Critical)
                DataRiferimento.Focus()

            ElseIf DateValue(DataRiferimento.Text) > Now.Date Then

                MsgBox("La data non può essere successiva alla data attuale!", MsgBoxStyle.Exclamation)
                ' A future date is reset to today without recomputing the stock shown, and the
                ' user must press Imposta again.
                DataRiferimento.Text = FormatDateTime(Now.Date, vbShortDate)
                Giacenza.Focus()

            ElseIf Trim(Giacenza.Text) = "" Then

                MsgBox("Inserire la giacenza al " & DataRiferimento.Text, MsgBoxStyle.Critical)
                Giacenza.Focus()

            ElseIf ConvertiInNumero(Giacenza.Text) = ConvertiInNumero(GiacenzaAData.Text) Then

                MsgBox("La quantità inserita corrisponde con la giacenza attuale, impossibile creare un movimento!", MsgBoxStyle.Exclamation)
                Giacenza.Focus()

            Else

                Me.Cursor = Cursors.WaitCursor

                GiacReale = ConvertiInNumero(GiacenzaAData.Text)

                GiacNew = ConvertiInNumero(Giacenza.Text)

                ' The quantity is stored as a positive difference, with its direction held by
                ' TipoMov: a stock of 12 set to 8 gives Scarica 4, and set to 15 gives Carica 3.
                ' TipoMov cannot stay empty because equal values were rejected above.
                DiffMov = Math.Abs(GiacReale - GiacNew)

                TipoMov = ""

                If GiacReale > GiacNew Then TipoMov = "Scarica"

                If GiacReale < GiacNew Then TipoMov = "Carica"

                ' The values appended below must follow this column order exactly.
                g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, " & _
                                                                  "SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, " & _
                                                                  "CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, " & _
                                                                  "Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, DataRiferimentoMovimentoArticoli, CodiceMagazzino, " & _
                                                                  "NumeroLotto, ScadenzaLotto, TotaleEvasi, TipoMovimento, DescrizioneDocumento) "

                g_Comando = g_Comando & "VALUES ("

                ' IndiceDocumento 0 and the empty document fields leave the movement linked to no
                ' document or customer.
                g_Comando = g_Comando & "0, "

                ' Creation and modification dates are today, while the movement's reference date
                ' further down is the user's date, which decides from when the stock changes.
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "

                g_Comando = g_Comando & "'', " 'CodiceDocumento - varchar(45) - Not Null as ''
                g_Comando = g_Comando & "'', " 'TipoDocumento - varchar(45) - Not Null as ''
                g_Comando = g_Comando & "Null, " 'NumeroDocumento - bigint(20) - Null
                g_Comando = g_Comando & "'', " 'SerieDocumento - varchar(5) - Not Null as ''
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', " 'DataDocumento - date - null,
                g_Comando = g_Comando & "0, " 'IndiceAnagrafica - bigint(20) - not Null as 0
                g_Comando = g_Comando & "'', " 'CodiceAnagrafica - varchar(45) - Not Null as ''
                g_Comando = g_Comando & "'', " 'RagioneSociale - varchar(200) - Not Null as ''
                g_Comando = g_Comando & "'', " 'Indirizzo - varchar(50) - Not Null as ''
                g_Comando = g_Comando & "'', " 'Cap - varchar(10) - Not Null as ''
                g_Comando = g_Comando & "'', " 'Comune - varchar(50) - Not Null as ''
                g_Comando = g_Comando & "'', " 'Provincia - varchar(50) - Not Null as ''
                g_Comando = g_Comando & "'', " 'PartitaIva - varchar(15) - Not Null as ''
                g_Comando = g_Comando & "'', " 'CodiceFiscale - varchar(16) - Not Null as ''

                g_Comando = g_Comando & "@CodiceArticolo,"
                g_Comando = g_Comando & "@DescrizioneArticolo,"
                g_Comando = g_Comando & "@UMArticolo,"

                ' Str always writes a point as the decimal separator, whatever the locale, so
                ' Str(2.5) gives " 2.5", and the leading space is harmless in SQL.
                g_Comando = g_Comando & "" & Str(DiffMov) & ","
                g_Comando = g_Comando & "Null," '<PrezzoUnitario>0</PrezzoUnitario>
                g_Comando = g_Comando & "Null," '<PrezzoTotale>0</PrezzoTotale>
                g_Comando = g_Comando & "''," '<CodiceIva></CodiceIva>
                g_Comando = g_Comando & "Null," '<ValoreIva>0.00</ValoreIva>

                ' Only one of Scarica and Carica receives the quantity and the other stays null,
                ' so the sums in AggiornaGiacenzaAData count it once.
                If TipoMov = "Scarica" Then

                    g_Comando = g_Comando & "" & Str(DiffMov) & ","

                Else

                    g_Comando = g_Comando & "null,"

                End If

                If TipoMov = "Carica" Then

                    g_Comando = g_Comando & "" & Str(DiffMov) & ","

                Else

                    g_Comando = g_Comando & "null,"

                End If

                g_Comando = g_Comando & "null," '<Impegnato>false</Impegnato>
                g_Comando = g_Comando & "null," '<OrdinatoCliente>0</OrdinatoCliente>
                g_Comando = g_Comando & "null," '<OrdinatoFornitore>0</OrdinatoFornitore>

                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimento.Text)) & "', "
                g_Comando = g_Comando & "@CodiceMagazzino,"
                g_Comando = g_Comando & "'',"
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "Null,"
                ' TipoMovimento 'Manuale' marks the row as a hand-set adjustment.
                g_Comando = g_Comando & "'Manuale', "
                g_Comando = g_Comando & "''"
                g_Comando = g_Comando & ");"

                ' The SQL returned by StringaScriviValoreAggiornamentoDB is appended so that it
                ' runs in the same ExecuteNonQuery as the insert.
                cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Articoli", False)

                cmd.Parameters.AddWithValue("@CodiceArticolo", F_SchedaArticolo.Codice.Text)
                cmd.Parameters.AddWithValue("@DescrizioneArticolo", F_SchedaArticolo.Descrizione.Text)
                cmd.Parameters.AddWithValue("@UMArticolo", F_SchedaArticolo.UM.Text)
                cmd.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)

                cmd.Connection = ConnessioneDB

                cmd.ExecuteNonQuery()

                cmd.Dispose()

                ' Once the movement exists, the stored balance is refreshed for that article and
                ' warehouse.
                AggiornaSaldoArticolo(ConvertiInStringa(F_SchedaArticolo.Codice.Text), ConvertiInStringa(CodiceMagazzino.Text))

                If g_DisabilitaLogOperazioni = False Then

                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica giacenza articolo manuale (" & LabelArticolo.Text & " - Magazzino: " & Magazzino.Text & ")", False)

                End If

                ' These flags make the start form and the warehouse form refresh their data the
                ' next time they are activated.
                F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True

                g_AggiornaF_MagazzinoInActivated = True

                Me.Cursor = Cursors.Default

                Me.Close()

            End If

        End If

    End Sub

End Class
