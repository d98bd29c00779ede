' Fills the VAT-code drop-down lists of the fiscal-printer settings form from an in-memory table,
' and loads and saves a single row of those settings in the MySQL table TabellaConfigurazioniMF,
' one column per control. CaricaCodiciIva fills the item lists. CaricaConfigurazioni then puts the
' stored values into those controls' Text and Checked properties, and SalvaConfigurazioni writes
' them back. Both database methods share the global connection ConnessioneDB and the global string
' g_Comando. Each closes its data reader before anything else runs on that connection, because
' MySQL Connector allows only one open reader per connection.
Imports MySql.Data.MySqlClient

Partial Public Class F_Banco_MF
    Inherits System.Windows.Forms.Form

    Public Sub CaricaCodiciIva()

        ' Any runtime error, such as TabellaIVA or its Codice column being absent from the
        ' dataset, is skipped silently, so the lists can end up only partly filled with no message
        ' shown.
        On Error Resume Next
        Dim I As Integer
        Dim Stringa As String = ""


        ' Clearing first lets the method be called again without piling up duplicate entries.
        CodiceIva1.Items.Clear()
        CodiceIva2.Items.Clear()
        CodiceIva3.Items.Clear()
        CodiceIva4.Items.Clear()
        CodiceIva5.Items.Clear()
        CodiceIva6.Items.Clear()
        CodiceIva7.Items.Clear()
        CodiceIva8.Items.Clear()
        CodiceIva9.Items.Clear()
        CodiceIva10.Items.Clear()

        ' A leading blank item lets the user pick no VAT code. The blank is then saved as an empty
        ' string by SalvaConfigurazioni.
        CodiceIva1.Items.Add("")
        CodiceIva2.Items.Add("")
        CodiceIva3.Items.Add("")
        CodiceIva4.Items.Add("")
        CodiceIva5.Items.Add("")
        CodiceIva6.Items.Add("")
        CodiceIva7.Items.Add("")
        CodiceIva8.Items.Add("")
        CodiceIva9.Items.Add("")
        CodiceIva10.Items.Add("")

        ' The five Epson department VAT lists get the same blank-plus-codes content as the ten
        ' CodiceIva lists.
        IvaReparto1Epson.Items.Clear()
        IvaReparto1Epson.Items.Add("")
        IvaReparto2Epson.Items.Clear()
        IvaReparto2Epson.Items.Add("")


        IvaReparto3Epson.Items.Clear()
        IvaReparto3Epson.Items.Add("")
        IvaReparto4Epson.Items.Clear()
        IvaReparto4Epson.Items.Add("")
        IvaReparto5Epson.Items.Clear()
        IvaReparto5Epson.Items.Add("")


        ' One pass per VAT row adds its code to all fifteen lists. For example, three rows leave
        ' each list with four items: the blank and the three codes. With zero rows each list holds
        ' only the blank.
        For I = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1

            ' The raw Codice cell object is added, and the list displays it through its ToString.
            CodiceIva1.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva2.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva3.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva4.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva5.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva6.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva7.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva8.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva9.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIva10.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))

            IvaReparto1Epson.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            IvaReparto2Epson.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            IvaReparto3Epson.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            IvaReparto4Epson.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            IvaReparto5Epson.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))


        Next I

        ' Restores normal error raising so the suppression above does not hide anything after this
        ' point.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Reads the row selected by indice &gt; 0 into the controls. If several rows match, only the
    ''' first one returned is used, and with no ORDER BY that order is not fixed. If no row exists,
    ''' the controls keep whatever values they already had. CaricaConfigurazioniEpson runs in either
    ''' case.
    ''' </summary>
    Public Sub CaricaConfigurazioni()

        Dim MyComando As New MySqlCommand
        Dim Tabella As MySqlDataReader


        ' g_Comando is a shared global, so its previous contents are simply overwritten here.
        g_Comando = "Select * from TabellaConfigurazioniMF where indice > 0"

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        ' The reader stays open on the shared connection until Close below, and no other command
        ' may run on ConnessioneDB until then.
        Tabella = MyComando.ExecuteReader

        If Tabella.HasRows = True Then
            Tabella.Read()

            ' The columns from here through RepartoPLU10 are assigned with no DBNull test, so the
            ' stored row must hold non-NULL values there. Assigning a NULL to Text raises an
            ' exception, because this method has no error handler.
            AperturaAutomaticaCassetto.Checked = Converti10(Tabella!AperturaAutomaticaCassetto)
            Porta.Text = Tabella!Porta
            BaudRate.Text = Tabella!BaudRate
            Parita.Text = Tabella!Parita
            DataBit.Text = Tabella!DataBit
            StopBit.Text = Tabella!StopBit
            SlowControl.Text = Tabella!SlowControl
            SeparatoreDecimaliQuantita.Text = Tabella!SeparatoreDecimaliQuantita
            SeparatoreDecimaliPrezzo.Text = Tabella!SeparatoreDecimaliPrezzo
            Totalizzatore.Text = Tabella!Totalizzatore

            CodiceIva1.Text = Tabella!CodiceIva1
            CodiceIva2.Text = Tabella!CodiceIva2
            CodiceIva3.Text = Tabella!CodiceIva3
            CodiceIva4.Text = Tabella!CodiceIva4
            CodiceIva5.Text = Tabella!CodiceIva5
            CodiceIva6.Text = Tabella!CodiceIva6
            CodiceIva7.Text = Tabella!CodiceIva7
            CodiceIva8.Text = Tabella!CodiceIva8
            CodiceIva9.Text = Tabella!CodiceIva9
            CodiceIva10.Text = Tabella!CodiceIva10

            RepartoPLU1.Text = Tabella!RepartoPLU1
            RepartoPLU2.Text = Tabella!RepartoPLU2
            RepartoPLU3.Text = Tabella!RepartoPLU3
            RepartoPLU4.Text = Tabella!RepartoPLU4
            RepartoPLU5.Text = Tabella!RepartoPLU5
            RepartoPLU6.Text = Tabella!RepartoPLU6
            RepartoPLU7.Text = Tabella!RepartoPLU7
            RepartoPLU8.Text = Tabella!RepartoPLU8
            RepartoPLU9.Text = Tabella!RepartoPLU9
            RepartoPLU10.Text = Tabella!RepartoPLU10


            ' From here on every column is tested for DBNull, and a NULL becomes an empty text or
            ' an unchecked box.
            If Not IsDBNull(Tabella!Riga1MessaggioCortesia) Then
                Riga1MessaggioCortesia.Text = Tabella!Riga1MessaggioCortesia
            Else
                Riga1MessaggioCortesia.Text = ""
            End If
            If Not IsDBNull(Tabella!Riga2MessaggioCortesia) Then
                Riga2MessaggioCortesia.Text = Tabella!Riga2MessaggioCortesia
            Else
                Riga2MessaggioCortesia.Text = ""
            End If

            If Not IsDBNull(Tabella!ProponiImportoRicevuto) Then
                ProponiImportoRicevuto.Checked = Converti10(Tabella!ProponiImportoRicevuto)
            Else
                ProponiImportoRicevuto.Checked = False
            End If

            ' A NULL leaves the current text untouched rather than clearing it, and the check that
            ' follows then fills in a default.
            If Not IsDBNull(Tabella!MetodoDiComunicazione) Then
                MetodoDiComunicazione.Text = Tabella!MetodoDiComunicazione
            End If
            ' Both an empty stored string and a NULL on a fresh form end up as "Seriale (Xon /
            ' Xoff)".
            If MetodoDiComunicazione.Text = "" Then
                MetodoDiComunicazione.Text = "Seriale (Xon / Xoff)"
            End If

            If Not IsDBNull(Tabella!IP) Then
                IP.Text = Tabella!IP
            Else
                IP.Text = ""
            End If

            If Not IsDBNull(Tabella!PortaTCPIP) Then
                PortaTCPIP.Text = Tabella!PortaTCPIP
            Else
                PortaTCPIP.Text = ""
            End If


        End If
        ' Closing the reader here frees the connection before CaricaConfigurazioniEpson is called.
        Tabella.Close()

        CaricaConfigurazioniEpson()

    End Sub

    ''' <summary>
    ''' Performs an update-or-insert. It checks whether any row with indice &gt; 0 exists, then
    ''' builds either an UPDATE or an INSERT carrying every control's value, and runs it on the
    ''' shared connection.
    ''' </summary>
    Public Sub SalvaConfigurazioni()

        Dim MyComando As New MySqlCommand
        Dim Tabella As MySqlDataReader


        g_Comando = "Select Indice from TabellaConfigurazioniMF where indice > 0 "

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        Tabella = MyComando.ExecuteReader

        ' The reader is used only to learn whether a row exists; none of its values are read.
        If Tabella.HasRows = True Then

            ' The UPDATE has no WHERE clause, so every row in the table receives these values, not
            ' only the rows matched by the check above.
            g_Comando = "UPDATE TabellaConfigurazioniMF SET "
            ' A CheckState enum concatenated with & gives its numeric value: 0 for unchecked, 1
            ' for checked, 2 for indeterminate. A checked box therefore produces
            ' "AperturaAutomaticaCassetto = 1, ", and CaricaConfigurazioni reads that number back
            ' through Converti10. This value is not quoted, unlike the text fields.
            g_Comando = g_Comando & "AperturaAutomaticaCassetto = " & AperturaAutomaticaCassetto.CheckState & ", "
            ' Each text value goes through ConvertiInStringa before being wrapped in single
            ' quotes.
            g_Comando = g_Comando & "Porta = '" & ConvertiInStringa(Porta.Text) & "', "
            g_Comando = g_Comando & "BaudRate = '" & ConvertiInStringa(BaudRate.Text) & "', "
            g_Comando = g_Comando & "Parita = '" & ConvertiInStringa(Parita.Text) & "', "
            g_Comando = g_Comando & "DataBit = '" & ConvertiInStringa(DataBit.Text) & "', "
            g_Comando = g_Comando & "StopBit = '" & ConvertiInStringa(StopBit.Text) & "', "
            g_Comando = g_Comando & "SlowControl = '" & ConvertiInStringa(SlowControl.Text) & "', "
            g_Comando = g_Comando & "SeparatoreDecimaliQuantita = '" & ConvertiInStringa(SeparatoreDecimaliQuantita.Text) & "', "
            g_Comando = g_Comando & "SeparatoreDecimaliPrezzo = '" & ConvertiInStringa(SeparatoreDecimaliPrezzo.Text) & "', "
            g_Comando = g_Comando & "Totalizzatore = '" & ConvertiInStringa(Totalizzatore.Text) & "', "

            g_Comando = g_Comando & "CodiceIva1 = '" & ConvertiInStringa(CodiceIva1.Text) & "', "
            g_Comando = g_Comando & "CodiceIva2 = '" & ConvertiInStringa(CodiceIva2.Text) & "', "
            g_Comando = g_Comando & "CodiceIva3 = '" & ConvertiInStringa(CodiceIva3.Text) & "', "
            g_Comando = g_Comando & "CodiceIva4 = '" & ConvertiInStringa(CodiceIva4.Text) & "', "
            g_Comando = g_Comando & "CodiceIva5 = '" & ConvertiInStringa(CodiceIva5.Text) & "', "
            g_Comando = g_Comando & "CodiceIva6 = '" & ConvertiInStringa(CodiceIva6.Text) & "', "
            g_Comando = g_Comando & "CodiceIva7 = '" & ConvertiInStringa(CodiceIva7.Text) & "', "
            g_Comando = g_Comando & "CodiceIva8 = '" & ConvertiInStringa(CodiceIva8.Text) & "', "
            g_Comando = g_Comando & "CodiceIva9 = '" & ConvertiInStringa(CodiceIva9.Text) & "', "
            g_Comando = g_Comando & "CodiceIva10 = '" & ConvertiInStringa(CodiceIva10.Text) & "', "

            g_Comando = g_Comando & "RepartoPLU1 = '" & ConvertiInStringa(RepartoPLU1.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU2 = '" & ConvertiInStringa(RepartoPLU2.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU3 = '" & ConvertiInStringa(RepartoPLU3.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU4 = '" & ConvertiInStringa(RepartoPLU4.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU5 = '" & ConvertiInStringa(RepartoPLU5.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU6 = '" & ConvertiInStringa(RepartoPLU6.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU7 = '" & ConvertiInStringa(RepartoPLU7.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU8 = '" & ConvertiInStringa(RepartoPLU8.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU9 = '" & ConvertiInStringa(RepartoPLU9.Text) & "', "
            g_Comando = g_Comando & "RepartoPLU10 = '" & ConvertiInStringa(RepartoPLU10.Text) & "', "

            g_Comando = g_Comando & "Riga1MessaggioCortesia = '" & ConvertiInStringa(Riga1MessaggioCortesia.Text) & "', "
            g_Comando = g_Comando & "Riga2MessaggioCortesia = '" & ConvertiInStringa(Riga2MessaggioCortesia.Text) & "', "

            g_Comando = g_Comando & "ProponiImportoRicevuto = " & ProponiImportoRicevuto.CheckState & ", "
            g_Comando = g_Comando & "MetodoDiComunicazione = '" & ConvertiInStringa(MetodoDiComunicazione.Text) & "', "
            g_Comando = g_Comando & "IP = '" & ConvertiInStringa(IP.Text) & "', "
            ' This is the last SET assignment, so it ends with a space instead of a comma.
            g_Comando = g_Comando & "PortaTCPIP = '" & ConvertiInStringa(PortaTCPIP.Text) & "' "

        Else
            ' The order of this column list must match the order of the VALUES items below one for
            ' one. A new setting therefore needs edits to the UPDATE, both halves of the INSERT
            ' and CaricaConfigurazioni.
            g_Comando = "INSERT INTO TabellaConfigurazioniMF (AperturaAutomaticaCassetto, Porta, BaudRate, Parita, DataBit, StopBit, SlowControl, SeparatoreDecimaliQuantita, SeparatoreDecimaliPrezzo, Totalizzatore, CodiceIva1, CodiceIva2, CodiceIva3, CodiceIva4, CodiceIva5, CodiceIva6, CodiceIva7, CodiceIva8, CodiceIva9, CodiceIva10, RepartoPLU1, RepartoPLU2, RepartoPLU3, RepartoPLU4, RepartoPLU5, RepartoPLU6, RepartoPLU7, RepartoPLU8, RepartoPLU9, RepartoPLU10, Riga1MessaggioCortesia, Riga2MessaggioCortesia, ProponiImportoRicevuto, MetodoDiComunicazione, IP, PortaTCPIP)"
            g_Comando = g_Comando & "VALUES ("
            ' Like the UPDATE, the check box is inserted as its unquoted numeric CheckState.
            g_Comando = g_Comando & "" & AperturaAutomaticaCassetto.CheckState & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Porta.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(BaudRate.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Parita.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DataBit.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StopBit.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(SlowControl.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(SeparatoreDecimaliQuantita.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(SeparatoreDecimaliPrezzo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Totalizzatore.Text) & "', "

            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva1.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva2.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva3.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva4.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva5.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva6.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva7.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva8.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva9.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva10.Text) & "', "

            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU1.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU2.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU3.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU4.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU5.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU6.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU7.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU8.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU9.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RepartoPLU10.Text) & "', "

            g_Comando = g_Comando & "'" & ConvertiInStringa(Riga1MessaggioCortesia.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Riga2MessaggioCortesia.Text) & "', "

            g_Comando = g_Comando & "" & ProponiImportoRicevuto.CheckState & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(MetodoDiComunicazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(IP.Text) & "', "
            ' This is the last value, so it has no trailing comma before the closing parenthesis.
            g_Comando = g_Comando & "'" & ConvertiInStringa(PortaTCPIP.Text) & "' "

            g_Comando = g_Comando & ")"

        End If
        ' The reader must be closed before ExecuteNonQuery reuses the same command and connection,
        ' or MySQL Connector rejects the second command.
        Tabella.Close()

        ' The same MySqlCommand object is reused with the new text. Assigning the connection again
        ' is harmless.
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyComando.ExecuteNonQuery()
        ' The command is disposed here, but the connection is not closed, since it stays shared by
        ' the rest of the form.
        MyComando.Dispose()

        ' The global flag is updated only after ExecuteNonQuery returns. If the write throws, this
        ' line is never reached and the old flag value stays in force.
        g_ProponiImportoRicevuto = ProponiImportoRicevuto.Checked

    End Sub

End Class
