' Publishes a repair sheet's status to a remote TabellaRiparazioni table, removes it again,
' derives the sheet's IdWeb code, and starts the sheet's printouts. Each publish method looks for
' a row matching the sheet index and the configured VAT number, then builds either an UPDATE or an
' INSERT from form controls and configuration globals, and the matching delete method removes that
' same row. There are two parallel pairs: a MySQL pair keyed also by the database name, and an OLE
' DB pair that targets a SQL Server address from the application settings. The publish methods
' copy IdWeb.Text as it stands, so CalcolaIdWeb has to run first for the record to carry the code.
' The print handlers share the global g_ReportStampa and the F_AnteprimaDiStampa form.
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts or updates this sheet's row on the MySQL server: a SELECT decides which, then the
    ''' single statement built in g_Comando is run on the same connection.
    ''' </summary>
    Public Sub AggiornaStatoRiparazioneOnLine()

        On Error GoTo errore

        Dim ConnectionPub As MySql.Data.MySqlClient.MySqlConnection
        Dim ComandoPub As MySql.Data.MySqlClient.MySqlCommand
        Dim DataReaderPub As MySql.Data.MySqlClient.MySqlDataReader

        ConnectionPub = New MySql.Data.MySqlClient.MySqlConnection
        ComandoPub = New MySql.Data.MySqlClient.MySqlCommand

        Dim NomeDatabase As String

        ' The database name is one of the three row keys, so the SELECT, the UPDATE's WHERE and
        ' the value written all use this same copy.
        NomeDatabase = g_NomeDatabase

        ' A sheet with no article description is never published: the method returns before any
        ' connection is opened, so an existing row is left as it was.
        If DescrizioneArticolo.Text = "" Then
            Exit Sub
        End If

        ConnectionPub.ConnectionString = g_StringaConnessioneDBGestioneInterventi
        ConnectionPub.Open()

        ' Only HasRows is read from this query; its three-part key (Val of the index, VAT number,
        ' database name) is repeated exactly in the UPDATE's WHERE, so a change to one must be
        ' made to both.
        g_Comando = "Select * FROM TabellaRiparazioni where IndiceSchedaRiparazione = " & Val(Indice.Text) & " and PartitaIva = " & "'" & ConvertiInStringa(g_PartitaIvaInseritaInConfigurazioni) & "'" & " and NomeDatabase = " & "'" & NomeDatabase & "'"

        ComandoPub.CommandText = g_Comando
        ComandoPub.Connection = ConnectionPub

        DataReaderPub = ComandoPub.ExecuteReader()

        If DataReaderPub.HasRows = True Then
            g_Comando = "UPDATE TabellaRiparazioni SET "
            ' DataPubblicazione is not in this SET list, so an existing row keeps its first
            ' publication time and only DataAggiornamento moves forward.
            g_Comando = g_Comando & "DataAggiornamento = '" & ConvertiInDataEdOraPerDBMySQL(Now) & "', "
            g_Comando = g_Comando & "IdWeb = '" & ConvertiInStringa(IdWeb.Text) & "', "
            g_Comando = g_Comando & "DescrizioneArticolo = '" & ConvertiInStringa(DescrizioneArticolo.Text) & "', "
            g_Comando = g_Comando & "RiparazioneEffettuata = '" & ConvertiInStringa(InterventoRiparazioneEffettuata.Text) & "', "
            g_Comando = g_Comando & "StatoRiparazione = '" & ConvertiInStringa(LabelAvanzamentoRiparazione.Text) & "', "
            g_Comando = g_Comando & "RagioneSociale = '" & ConvertiInStringa(g_RagioneSocialeInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "Indirizzo = '" & ConvertiInStringa(g_IndirizzoInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Cap = '" & ConvertiInStringa(g_CapInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Comune = '" & ConvertiInStringa(g_ComuneInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Provincia = '" & ConvertiInStringa(g_ProvinciaInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "Riga1 = '" & ConvertiInStringa(g_Riga1InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Riga2 = '" & ConvertiInStringa(g_Riga2InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Riga3 = '" & ConvertiInStringa(g_Riga3InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Email = '" & ConvertiInStringa(Email.Text) & "', "

            ' InviaEmail is raised only when the earlier state in StatoSchedaTMP is non-empty,
            ' differs from the label now shown and mail to customers is enabled; otherwise the
            ' column is left out, so its stored value is kept. For example, "In lavorazione"
            ' changing to "Pronto" with the flag on sets it to 1.
            If StatoSchedaTMP <> "" And StatoSchedaTMP <> LabelAvanzamentoRiparazione.Text And g_InviaMailAClienteRiparazioni = True Then
                g_Comando = g_Comando & "InviaEmail = 1, "
            End If

            ' Green colouring follows the progress bar: Value equal to Maximum writes 1, any lower
            ' value writes 0, so moving a finished sheet back clears it.
            If AvanzamentoRiparazione.Value = AvanzamentoRiparazione.Maximum Then
                g_Comando = g_Comando & "ColoraStatoVerde = 1, "
            Else
                g_Comando = g_Comando & "ColoraStatoVerde = 0, "
            End If
            ' This last SET item carries no trailing comma, which is why the earlier items all end
            ' with ", ".
            g_Comando = g_Comando & "NomeDatabase = '" & ConvertiInStringa(NomeDatabase) & "' "

            g_Comando = g_Comando & "WHERE IndiceSchedaRiparazione = " & Val(Indice.Text) & " and PartitaIva = " & "'" & ConvertiInStringa(g_PartitaIvaInseritaInConfigurazioni) & "'" & " and NomeDatabase = " & "'" & NomeDatabase & "'"

        Else
            ' A new row gets the same timestamp in both date columns and an empty CodiceLicenza,
            ' and the value order below must match this column list one for one.
            g_Comando = "INSERT INTO TabellaRiparazioni (DataPubblicazione, DataAggiornamento, CodiceLicenza, PartitaIva, IdWeb, IndiceSchedaRiparazione, DescrizioneArticolo, RiparazioneEffettuata, StatoRiparazione, RagioneSociale, Indirizzo, Cap, Comune, Provincia, Riga1, Riga2, Riga3, Email, InviaEmail, ColoraStatoVerde, NomeDatabase) "

            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(Now) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(Now) & "', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_PartitaIvaInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(IdWeb.Text) & "', "
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneArticolo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(InterventoRiparazioneEffettuata.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(LabelAvanzamentoRiparazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_RagioneSocialeInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_IndirizzoInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_CapInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_ComuneInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_ProvinciaInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_Riga1InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_Riga2InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_Riga3InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Email.Text) & "', "
            ' Unlike the update path, a new row takes InviaEmail straight from the global mail
            ' setting, with no comparison against the previous state.
            g_Comando = g_Comando & "" & ConvertiTrueFalse(g_InviaMailAClienteRiparazioni) & ", "


            If AvanzamentoRiparazione.Value = AvanzamentoRiparazione.Maximum Then
                g_Comando = g_Comando & "1, "
            Else
                g_Comando = g_Comando & "0, "
            End If
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeDatabase) & "' "
            g_Comando = g_Comando & ")"
        End If

        ' The reader is closed before the same connection runs the next statement, because an open
        ' MySqlDataReader blocks further commands on its connection.
        DataReaderPub.Close()

        ComandoPub.CommandText = g_Comando
        ComandoPub.Connection = ConnectionPub
        ComandoPub.ExecuteNonQuery()

        ComandoPub.Dispose()
        ConnectionPub.Close()

        On Error GoTo 0
        Exit Sub

' Any failure in the steps above jumps here and shows the error text; nothing after the failing
' line runs.
errore:
        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' Removes this sheet's published row from the MySQL table, using the same three-part key as
    ''' the publish method, so a sheet with no row simply deletes nothing.
    ''' </summary>
    Public Sub CancellaStatoRiparazioneOnLine()
        On Error GoTo errore

        Dim ConnectionPub As MySql.Data.MySqlClient.MySqlConnection
        Dim ComandoPub As MySql.Data.MySqlClient.MySqlCommand

        ConnectionPub = New MySql.Data.MySqlClient.MySqlConnection
        ComandoPub = New MySql.Data.MySqlClient.MySqlCommand

        Dim NomeDatabase As String

        NomeDatabase = g_NomeDatabase

        ConnectionPub.ConnectionString = g_StringaConnessioneDBGestioneInterventi
        ConnectionPub.Open()

        g_Comando = "DELETE from TabellaRiparazioni where IndiceSchedaRiparazione = " & Val(Indice.Text) & " and PartitaIva = " & "'" & ConvertiInStringa(g_PartitaIvaInseritaInConfigurazioni) & "'" & "  and NomeDatabase = " & "'" & NomeDatabase & "'"

        ComandoPub.CommandText = g_Comando
        ComandoPub.Connection = ConnectionPub
        ComandoPub.ExecuteNonQuery()

        ComandoPub.Dispose()
        ConnectionPub.Close()

        On Error GoTo 0
        Exit Sub

errore:
        MsgBox(Err.Description)
    End Sub


    ''' <summary>
    ''' Same insert-or-update logic as the MySQL version, but over OLE DB to a SQL Server reached
    ''' through the sqloledb provider, with no database-name key or column.
    ''' </summary>
    Public Sub AggiornaStatoRiparazioneOnLine_ServerVecchio()

        On Error GoTo errore

        Dim ConnectionPub As OleDb.OleDbConnection
        Dim ComandoPub As OleDb.OleDbCommand
        Dim DataReaderPub As OleDb.OleDbDataReader

        ConnectionPub = New OleDb.OleDbConnection
        ComandoPub = New OleDb.OleDbCommand

        If DescrizioneArticolo.Text = "" Then
            Exit Sub
        End If

        ' The server address comes from My.Settings.IPServerGestioneInterventi, while the catalog
        ' name is fixed in the string.
        ConnectionPub.ConnectionString = "provider=sqloledb;Data Source=" & My.Settings.IPServerGestioneInterventi & ";Initial Catalog=DBGestioneInterventi;User Id=YOUR_USER_ID;Password=YOUR_PASSWORD;"
        ConnectionPub.Open()

        ' Rows here are matched only by sheet index and VAT number.
        g_Comando = "Select * FROM TabellaRiparazioni where IndiceSchedaRiparazione = " & Val(Indice.Text) & " and PartitaIva = " & "'" & ConvertiInStringa(g_PartitaIvaInseritaInConfigurazioni) & "'"

        ComandoPub.CommandText = g_Comando
        ComandoPub.Connection = ConnectionPub

        DataReaderPub = ComandoPub.ExecuteReader()

        If DataReaderPub.HasRows = True Then
            g_Comando = "UPDATE TabellaRiparazioni SET "
            ' Now is turned into text by the default Visual Basic conversion, so the date format
            ' follows the current culture rather than a fixed database format.
            g_Comando = g_Comando & "DataAggiornamento = '" & Now & "', "
            g_Comando = g_Comando & "IdWeb = '" & ConvertiInStringa(IdWeb.Text) & "', "
            g_Comando = g_Comando & "DescrizioneArticolo = '" & ConvertiInStringa(DescrizioneArticolo.Text) & "', "
            g_Comando = g_Comando & "RiparazioneEffettuata = '" & ConvertiInStringa(InterventoRiparazioneEffettuata.Text) & "', "
            g_Comando = g_Comando & "StatoRiparazione = '" & ConvertiInStringa(LabelAvanzamentoRiparazione.Text) & "', "
            g_Comando = g_Comando & "RagioneSociale = '" & ConvertiInStringa(g_RagioneSocialeInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "Indirizzo = '" & ConvertiInStringa(g_IndirizzoInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Cap = '" & ConvertiInStringa(g_CapInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Comune = '" & ConvertiInStringa(g_ComuneInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Provincia = '" & ConvertiInStringa(g_ProvinciaInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "Riga1 = '" & ConvertiInStringa(g_Riga1InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Riga2 = '" & ConvertiInStringa(g_Riga2InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Riga3 = '" & ConvertiInStringa(g_Riga3InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "Email = '" & ConvertiInStringa(Email.Text) & "', "

            If StatoSchedaTMP <> "" And StatoSchedaTMP <> LabelAvanzamentoRiparazione.Text And g_InviaMailAClienteRiparazioni = True Then
                g_Comando = g_Comando & "InviaEmail = 1, "
            End If

            If AvanzamentoRiparazione.Value = AvanzamentoRiparazione.Maximum Then
                ' ColoraStatoVerde is the last SET item on this path, hence no trailing comma
                ' before WHERE.
                g_Comando = g_Comando & "ColoraStatoVerde = 1 "
            Else
                g_Comando = g_Comando & "ColoraStatoVerde = 0 "
            End If

            g_Comando = g_Comando & "WHERE IndiceSchedaRiparazione = " & Val(Indice.Text) & " and PartitaIva = " & "'" & ConvertiInStringa(g_PartitaIvaInseritaInConfigurazioni) & "'"

        Else
            ' RiparazioneEffettuata is written in brackets here; the value list below has twenty
            ' entries, one per column, ending with the green flag.
            g_Comando = "INSERT INTO TabellaRiparazioni (DataPubblicazione, DataAggiornamento, CodiceLicenza, PartitaIva, IdWeb, IndiceSchedaRiparazione, DescrizioneArticolo, [RiparazioneEffettuata], StatoRiparazione, RagioneSociale, Indirizzo, Cap, Comune, Provincia, Riga1, Riga2, Riga3, Email, InviaEmail, ColoraStatoVerde) "

            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & Now & "', "
            g_Comando = g_Comando & "'" & Now & "', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_PartitaIvaInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(IdWeb.Text) & "', "
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneArticolo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(InterventoRiparazioneEffettuata.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(LabelAvanzamentoRiparazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_RagioneSocialeInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_IndirizzoInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_CapInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_ComuneInseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_ProvinciaInseritaInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_Riga1InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_Riga2InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_Riga3InseritoInConfigurazioni) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Email.Text) & "', "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(g_InviaMailAClienteRiparazioni) & ", "

            If AvanzamentoRiparazione.Value = AvanzamentoRiparazione.Maximum Then
                g_Comando = g_Comando & "1 "
            Else
                g_Comando = g_Comando & "0 "
            End If
            g_Comando = g_Comando & ")"
        End If

        DataReaderPub.Close()

        ComandoPub.CommandText = g_Comando
        ComandoPub.Connection = ConnectionPub
        ComandoPub.ExecuteNonQuery()

        ComandoPub.Dispose()
        ConnectionPub.Close()

        On Error GoTo 0
        Exit Sub

' On this path errors are dropped without any message, so a failed publish leaves no trace for the
' user.
errore:
        Exit Sub

    End Sub

    ''' <summary>
    ''' Deletes the row matched by sheet index and VAT number on the SQL Server table; errors are
    ''' silently ignored as in the publish method.
    ''' </summary>
    Public Sub CancellaStatoRiparazioneOnLine_ServerVecchio()
        On Error GoTo errore

        Dim ConnectionPub As OleDb.OleDbConnection
        Dim ComandoPub As OleDb.OleDbCommand

        ConnectionPub = New OleDb.OleDbConnection
        ComandoPub = New OleDb.OleDbCommand

        ConnectionPub.ConnectionString = "provider=sqloledb;Data Source=" & My.Settings.IPServerGestioneInterventi & ";Initial Catalog=DBGestioneInterventi;User Id=YOUR_USER_ID;Password=YOUR_PASSWORD;"
        ConnectionPub.Open()

        g_Comando = "DELETE from TabellaRiparazioni where IndiceSchedaRiparazione = " & Val(Indice.Text) & " and PartitaIva = " & "'" & ConvertiInStringa(g_PartitaIvaInseritaInConfigurazioni) & "'"

        ComandoPub.CommandText = g_Comando
        ComandoPub.Connection = ConnectionPub
        ComandoPub.ExecuteNonQuery()

        ComandoPub.Dispose()
        ConnectionPub.Close()

        On Error GoTo 0
        Exit Sub

errore:
        Exit Sub
    End Sub


    ''' <summary>
    ''' Builds a 12-character numeric code from the VAT number and sheet index and places it in
    ''' IdWeb.Text, so the same pair always yields the same code.
    ''' </summary>
    Public Sub CalcolaIdWeb()

        Dim HashedValue As String
        Dim key() As Byte

        Dim mdValues As System.Security.Cryptography.MD5
        mdValues = System.Security.Cryptography.MD5.Create()
        ' The hashed text is the literal prefix "inCloud" followed by the VAT number and Val of
        ' the index; an empty or non-numeric index gives 0, so such sheets share one code per VAT
        ' number.
        key = mdValues.ComputeHash(System.Text.Encoding.UTF8.GetBytes("inCloud" & g_PartitaIvaInseritaInConfigurazioni & Val(Indice.Text)))

        HashedValue = ""
        ' Each of the 16 hash bytes is written as its decimal number with no padding, so 3, 201
        ' and 45 become "320145", and the string is between 16 and 48 characters long.
        For i As Integer = 0 To key.Length - 1
            HashedValue &= key(i).ToString
        Next
        ' Takes the first six characters and six more starting at position Length - 6; with a
        ' 40-character string that is characters 1 to 6 plus 34 to 39, so the final character is
        ' not included. The minimum length of 16 keeps both slices in range.
        HashedValue = Mid(HashedValue, 1, 6) & Mid(HashedValue, HashedValue.Length - 6, 6)

        IdWeb.Text = HashedValue

    End Sub


    ''' <summary>
    ''' Prints the acceptance document; unlike the repair and intervention sheets, it needs no rows
    ''' in the grid.
    ''' </summary>
    Private Sub StampaAccettazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaAccettazione.Click
        GroupBoxTrasformaIn.Visible = False
        ' When the sheet has pending changes, VerificaModificato decides whether printing goes on;
        ' a False result cancels the print before any report is chosen.
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        ' The report is selected only through the global g_ReportStampa, which is set before the
        ' preview form is shown. Show returns at once, so the wait cursor covers only the opening
        ' of the form.
        g_ReportStampa = "StampaAccettazione"
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prints the repair sheet, which is refused unless the detail grid holds rows.
    ''' </summary>
    Private Sub StampaSchedaRiparazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaSchedaRiparazione.Click
        GroupBoxTrasformaIn.Visible = False
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        ' A grid showing a single row is treated as empty, so at least two rows are needed to
        ' print.
        If RigheAssistenza.RowCount <= 1 Then
            MsgBox("Attenzione, per poter stampare la scheda riparazione è necessario inserire almeno una riga.", vbCritical)
            RigheAssistenza.Focus()
            ' After the warning, focus moves to the first column of the last row, so the user can
            ' start typing a line there.
            RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigheAssistenza.RowCount - 1)
            Exit Sub
        End If

        g_ReportStampa = "StampaSchedaRiparazione"
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Same flow as the repair sheet, with its own warning text and the "StampaSchedaIntervento"
    ''' report.
    ''' </summary>
    Private Sub StampaSchedaIntervento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaSchedaIntervento.Click
        GroupBoxTrasformaIn.Visible = False
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        If RigheAssistenza.RowCount <= 1 Then
            MsgBox("Attenzione, per poter stampare la scheda di intervento è necessario inserire almeno una riga.", vbCritical)
            RigheAssistenza.Focus()
            RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigheAssistenza.RowCount - 1)
            Exit Sub
        End If

        g_ReportStampa = "StampaSchedaIntervento"
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prints the exit form; like the acceptance print it does not check the grid, and it stores
    ''' "StampaModuloUscita" as the report name.
    ''' </summary>
    Private Sub StampaModuloDiUscita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaModuloDiUscita.Click
        GroupBoxTrasformaIn.Visible = False
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        g_ReportStampa = "StampaModuloUscita"
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

    End Sub

End Class
