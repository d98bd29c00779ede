' Stores, lists, loads and deletes label-printing layout configurations in a MySQL table through
' the shared connection ConnessioneDB, building each SQL statement in the shared g_Comando string.
' The name combo NomeConfigurazione and the hidden-style list IndiceConfigurazione are filled in
' lockstep by CaricaComboConfigurazione, so that the same position in both lists identifies one
' stored row. Selecting a name copies the matching key into IndiceConfigurazione.Text, and the
' save and delete handlers act on that key. Saving either updates the selected row or inserts a
' new one and picks up the new key. Both save and delete reload or reset the form and then show
' the F_MsgBox dialog.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient


Partial Public Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves every layout field of the form as one row. The key currently in
    ''' IndiceConfigurazione.Text decides whether the row is updated or inserted.
    ''' </summary>
    Private Sub SalvaConfigurazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaConfigurazione.Click
        Dim Comando As New MySqlCommand
        ' True only on the overwrite path. After the write it decides whether the new key is read
        ' back and which log text is written.
        Dim Aggiorna As Boolean
        Dim lettore4 As MySqlDataReader

        ' The name is the only field that is required. The numeric fields pass through Val, so
        ' empty or non-numeric text is stored as 0.
        If NomeConfigurazione.Text = "" Then
            MsgBox("Inserire il nome da dare alla configurazione corrente!", MsgBoxStyle.Critical)
            NomeConfigurazione.Focus()
            Exit Sub
        End If
        ' Checks whether the current key already exists. With no selection the text is empty and
        ' Val gives 0, so the query looks for row 0 and normally finds nothing, which leads to an
        ' insert.
        g_Comando = "Select Indice from TabellaConfigurazioniStampaEtichette where indice = " & Val(IndiceConfigurazione.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        lettore4 = Comando.ExecuteReader
        If lettore4.HasRows = True Then
            ' Answering No must close the reader before leaving, because the connection is shared
            ' with every other query in the form.
            If MsgBox("Attenzione si sta sovrascrivendo la configurazione selezionata, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                lettore4.Close()
                Exit Sub
            Else
                Aggiorna = True
                ' The column list here must stay in step with the INSERT below and with the
                ' controls read back when a configuration is loaded. Numeric fields go through
                ' Val, so for example "12.5" becomes 12.5 and "abc" becomes 0.
                g_Comando = "UPDATE TabellaConfigurazioniStampaEtichette SET "
                g_Comando = g_Comando & "NomeConfigurazione = '" & ConvertiInStringa(NomeConfigurazione.Text) & "', "
                g_Comando = g_Comando & "NumeroColonne = " & Val(NumeroColonne.Text) & ", "
                g_Comando = g_Comando & "NumeroRighe = " & Val(NumeroRighe.Text) & ", "
                g_Comando = g_Comando & "DistanzaTraColonne = " & Val(DistanzaTraColonne.Text) & ", "
                g_Comando = g_Comando & "DistanzaTraRighe = " & Val(DistanzaTraRighe.Text) & ", "
                g_Comando = g_Comando & "MargineSinistro = " & Val(MargineSinistro.Text) & ", "
                g_Comando = g_Comando & "MargineSuperiore = " & Val(MargineSuperiore.Text) & ", "
                g_Comando = g_Comando & "XBarcode = " & Val(XBarcode.Text) & ", "
                g_Comando = g_Comando & "XCodiceArticolo = " & Val(XCodiceArticolo.Text) & ", "
                g_Comando = g_Comando & "XDescrizioneArticolo = " & Val(XDescrizioneArticolo.Text) & ", "
                g_Comando = g_Comando & "XDescrizioneLibera = " & Val(XDescrizioneLibera.Text) & ", "
                g_Comando = g_Comando & "XPrezzo = " & Val(XPrezzo.Text) & ", "
                g_Comando = g_Comando & "YBarcode = " & Val(YBarcode.Text) & ", "
                g_Comando = g_Comando & "YCodiceArticolo = " & Val(YCodiceArticolo.Text) & ", "
                g_Comando = g_Comando & "YDescrizioneArticolo = " & Val(YDescrizioneArticolo.Text) & ", "
                g_Comando = g_Comando & "YDescrizioneLibera = " & Val(YDescrizioneLibera.Text) & ", "
                g_Comando = g_Comando & "YPrezzo = " & Val(YPrezzo.Text) & ", "
                g_Comando = g_Comando & "LBarcode = " & Val(LBarcode.Text) & ", "
                g_Comando = g_Comando & "HBarcode = " & Val(HBarcode.Text) & ", "
                g_Comando = g_Comando & "DBarcode = " & Val(DBarcode.Text) & ", "
                g_Comando = g_Comando & "DCodiceArticolo = " & Val(DCodiceArticolo.Text) & ", "
                g_Comando = g_Comando & "DDescrizioneArticolo = " & Val(DDescrizioneArticolo.Text) & ", "
                g_Comando = g_Comando & "DDescrizioneLibera = " & Val(DDescrizioneLibera.Text) & ", "
                g_Comando = g_Comando & "DPrezzo = " & Val(DPrezzo.Text) & ", "
                g_Comando = g_Comando & "CCodiceArticolo = " & Val(CCodiceArticolo.Text) & ", "
                g_Comando = g_Comando & "CDescrizioneArticolo = " & Val(CDescrizioneArticolo.Text) & ", "
                g_Comando = g_Comando & "CDescrizioneLibera = " & Val(CDescrizioneLibera.Text) & ", "
                g_Comando = g_Comando & "CPrezzo = " & Val(CPrezzo.Text) & ", "
                ' Boolean.GetHashCode returns 1 for True and 0 for False. This is how each check
                ' box becomes a 0/1 column value.
                g_Comando = g_Comando & "VisualizzaBarcode = " & VisualizzaBarcode.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "VisualizzaBarcodeNumerico = " & VisualizzaBarcodeNumerico.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "VisualizzaCodiceArticolo = " & VisualizzaCodiceArticolo.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "VisualizzaDescrizioneArticolo = " & VisualizzaDescrizioneArticolo.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "VisualizzaDescrizioneLibera = " & VisualizzaDescrizioneLibera.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "VisualizzaPrezzo = " & VisualizzaPrezzo.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "GBarcodeNumerico = " & GBarcodeNumerico.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "GCodiceArticolo = " & GCodiceArticolo.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "GDescrizioneArticolo = " & GDescrizioneArticolo.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "GDescrizioneLibera = " & GDescrizioneLibera.Checked.GetHashCode & ", "
                g_Comando = g_Comando & "GPrezzo = " & GPrezzo.Checked.GetHashCode & " "
                g_Comando = g_Comando & "WHERE indice = " & Val(IndiceConfigurazione.Text) & " "
            End If
        Else
            '*******************************
            ' Crea nuova configurazione
            '*******************************
            g_Comando = "INSERT INTO TabellaConfigurazioniStampaEtichette (NomeConfigurazione, NumeroColonne, NumeroRighe, DistanzaTraColonne, DistanzaTraRighe, MargineSinistro, MargineSuperiore, XBarcode, XCodiceArticolo, XDescrizioneArticolo, XDescrizioneLibera, XPrezzo, YBarcode, YCodiceArticolo, YDescrizioneArticolo, YDescrizioneLibera, YPrezzo, LBarcode, HBarcode, DBarcode, DCodiceArticolo, DDescrizioneArticolo, DDescrizioneLibera, DPrezzo, CCodiceArticolo, CDescrizioneArticolo, CDescrizioneLibera, CPrezzo, VisualizzaBarcode, VisualizzaBarcodeNumerico, VisualizzaCodiceArticolo, VisualizzaDescrizioneArticolo, VisualizzaDescrizioneLibera, VisualizzaPrezzo, GBarcodeNumerico, GCodiceArticolo, GDescrizioneArticolo, GDescrizioneLibera, GPrezzo) "
            g_Comando += "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeConfigurazione.Text) & "', "
            g_Comando = g_Comando & "" & Val(NumeroColonne.Text) & ", "
            g_Comando = g_Comando & "" & Val(NumeroRighe.Text) & ", "
            g_Comando = g_Comando & "" & Val(DistanzaTraColonne.Text) & ", "
            g_Comando = g_Comando & "" & Val(DistanzaTraRighe.Text) & ", "
            g_Comando = g_Comando & "" & Val(MargineSinistro.Text) & ", "
            g_Comando = g_Comando & "" & Val(MargineSuperiore.Text) & ", "
            g_Comando = g_Comando & "" & Val(XBarcode.Text) & ", "
            g_Comando = g_Comando & "" & Val(XCodiceArticolo.Text) & ", "
            g_Comando = g_Comando & "" & Val(XDescrizioneArticolo.Text) & ", "
            g_Comando = g_Comando & "" & Val(XDescrizioneLibera.Text) & ", "
            g_Comando = g_Comando & "" & Val(XPrezzo.Text) & ", "
            g_Comando = g_Comando & "" & Val(YBarcode.Text) & ", "
            g_Comando = g_Comando & "" & Val(YCodiceArticolo.Text) & ", "
            g_Comando = g_Comando & "" & Val(YDescrizioneArticolo.Text) & ", "
            g_Comando = g_Comando & "" & Val(YDescrizioneLibera.Text) & ", "
            g_Comando = g_Comando & "" & Val(YPrezzo.Text) & ", "
            g_Comando = g_Comando & "" & Val(LBarcode.Text) & ", "
            g_Comando = g_Comando & "" & Val(HBarcode.Text) & ", "
            g_Comando = g_Comando & "" & Val(DBarcode.Text) & ", "
            g_Comando = g_Comando & "" & Val(DCodiceArticolo.Text) & ", "
            g_Comando = g_Comando & "" & Val(DDescrizioneArticolo.Text) & ", "
            g_Comando = g_Comando & "" & Val(DDescrizioneLibera.Text) & ", "
            g_Comando = g_Comando & "" & Val(DPrezzo.Text) & ", "
            g_Comando = g_Comando & "" & Val(CCodiceArticolo.Text) & ", "
            g_Comando = g_Comando & "" & Val(CDescrizioneArticolo.Text) & ", "
            g_Comando = g_Comando & "" & Val(CDescrizioneLibera.Text) & ", "
            g_Comando = g_Comando & "" & Val(CPrezzo.Text) & ", "
            g_Comando = g_Comando & "" & VisualizzaBarcode.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & VisualizzaBarcodeNumerico.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & VisualizzaCodiceArticolo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & VisualizzaDescrizioneArticolo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & VisualizzaDescrizioneLibera.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & VisualizzaPrezzo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & GBarcodeNumerico.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & GCodiceArticolo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & GDescrizioneArticolo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & GDescrizioneLibera.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & GPrezzo.Checked.GetHashCode & " "
            g_Comando += ") "
        End If
        ' The existence-check reader has to be closed before ExecuteNonQuery can run on the same
        ' connection.
        lettore4.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        'richiamo l'ultimo indice inserito
        If Aggiorna = False Then
            ' Takes the highest positive key as the row just inserted. Storing it in
            ' IndiceConfigurazione.Text means that the next save of this form updates that row
            ' instead of inserting a duplicate.
            g_Comando = "Select Indice from TabellaConfigurazioniStampaEtichette where indice > 0 order by indice desc"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            lettore4 = Comando.ExecuteReader
            If lettore4.HasRows = True Then
                lettore4.Read()
                IndiceConfigurazione.Text = lettore4.Item("Indice")
            End If
            lettore4.Close()
        End If

        ' The operation is logged with the user, the machine and the configuration name, unless
        ' logging is globally disabled.
        If g_DisabilitaLogOperazioni = False Then
            If Aggiorna = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione configurazione stampa etichette (" & NomeConfigurazione.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica configurazione stampa etichette (" & NomeConfigurazione.Text & ")", False)
            End If
        End If

        ' Reloads both lists so that a new or renamed configuration appears in the combo.
        CaricaComboConfigurazione()

        ' ***** Visualizzo il msgbox di attesa
        F_MsgBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' Maps the chosen name to its key through the parallel IndiceConfigurazione list, then loads
    ''' that configuration into the form.
    ''' </summary>
    Private Sub NomeConfigurazione_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NomeConfigurazione.SelectedIndexChanged
        ' When SelectedIndex is -1, for example while the lists are being cleared, Items(-1)
        ' raises an error. Resume Next skips that line and CaricaDatiConfigurazione still runs.
        On Error Resume Next
        IndiceConfigurazione.Text = IndiceConfigurazione.Items(NomeConfigurazione.SelectedIndex)
        CaricaDatiConfigurazione()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Rebuilds the name combo and the parallel key list from the table, sorted by name.
    ''' </summary>
    Public Sub CaricaComboConfigurazione()
        Dim Comando As New MySqlCommand
        Dim lettore4 As MySqlDataReader

        Dim pos As Long
        Dim len As Long

        ' Clearing the items can disturb the text the user is typing in the combo. The caret
        ' position and selection length are saved here and put back afterwards.
        pos = NomeConfigurazione.SelectionStart
        len = NomeConfigurazione.SelectionLength
        IndiceConfigurazione.Items.Clear()
        NomeConfigurazione.Items.Clear()
        NomeConfigurazione.SelectionStart = pos
        NomeConfigurazione.SelectionLength = len

        g_Comando = " select NomeConfigurazione, indice from TabellaConfigurazioniStampaEtichette ORDER by NomeConfigurazione "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        lettore4 = Comando.ExecuteReader
        If lettore4.HasRows = True Then
            ' Each name and its key are added in the same iteration, so position i in both lists
            ' always refers to the same row. Duplicate names still map to their own keys. An empty
            ' table leaves both lists empty.
            Do While lettore4.Read
                NomeConfigurazione.Items.Add(lettore4.Item("NomeConfigurazione"))
                IndiceConfigurazione.Items.Add(lettore4.Item("Indice"))
            Loop
        End If
        lettore4.Close()
    End Sub

    ''' <summary>
    ''' Deletes the row whose key is in IndiceConfigurazione.Text, after the user confirms.
    ''' </summary>
    Private Sub CancellaConfigurazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaConfigurazione.Click
        Dim Comando As New MySqlCommand

        ' A key of 0 means that nothing is selected, because Val returns 0 for an empty box.
        If Val(IndiceConfigurazione.Text) = 0 Then
            MsgBox("Selezionare la configurazione da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare la configurazione: " & NomeConfigurazione.Text & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Only the row with this key is removed. Other configurations with the same name stay.
        g_Comando = "DELETE from TabellaConfigurazioniStampaEtichette where indice = " & Val(IndiceConfigurazione.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The name is still available for the log message because the form is reset only after
        ' this point.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione configurazione stampa etichette (" & NomeConfigurazione.Text & ")", False)
        End If

        ' Runs the NuovaConfigurazione click handler directly, so the form goes through the same
        ' state as when that button is pressed. The values passed for sender and e are not real
        ' event data.
        NuovaConfigurazione_Click("", AcceptButton)

        NomeConfigurazione.Focus()

        ' ***** Visualizzo il msgbox di attesa
        F_MsgBox.ShowDialog()

    End Sub

End Class
