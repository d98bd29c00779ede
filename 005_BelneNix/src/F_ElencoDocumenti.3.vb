Imports MySql.Data.MySqlClient

Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    Sub CaricaCausale()

        ' Any error moves on to the next statement, so a failed query leaves only the blank entry.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim rsRec As MySqlDataReader

        Causale.Text = ""
        Causale.Items.Clear()
        ' The blank entry lets the user clear the filter; clearing first avoids duplicates on
        ' reload.
        Causale.Items.Add("")


        'Imposto il comando da eseguire
        g_Comando = " select MIN(Causale) as PrimoCausale from TabellaDocumenti where Indice > 0 group by Causale ORDER by Causale "

        'Lo imposto come testo di comando da usare e lo associo al comando
        Comando.CommandText = g_Comando
        'Assegno la connessione al comando
        Comando.Connection = ConnessioneDB
        'Avvio l'esecuzione del comando
        rsRec = Comando.ExecuteReader()
        'Controllo se la query ha ottenuto dei risultati
        If rsRec.HasRows = True Then

            While rsRec.Read() = True

                ' NULL and empty values each form their own group; both are skipped so the blank
                ' entry stays the only empty one.
                If Not IsDBNull(rsRec("PrimoCausale")) Then

                    If rsRec("PrimoCausale") <> "" Then

                        Causale.Items.Add(rsRec("PrimoCausale"))

                    End If

                End If

            End While

        End If

        ' ConnessioneDB is shared, and Connector/NET allows one open reader per connection, so the
        ' reader must be closed before the next command.
        rsRec.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Same as CaricaCausale, for Altro.
    ''' </summary>
    Sub CaricaAltro()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim rsRec As MySqlDataReader

        Altro.Text = ""
        Altro.Items.Clear()
        Altro.Items.Add("")

        'Imposto il comando da eseguire
        g_Comando = " select MIN(Altro) as PrimoAltro from TabellaDocumenti where Indice > 0 group by Altro ORDER by Altro "

        'Lo imposto come testo di comando da usare e lo associo al comando
        Comando.CommandText = g_Comando
        'Assegno la connessione al comando
        Comando.Connection = ConnessioneDB
        'Avvio l'esecuzione del comando
        rsRec = Comando.ExecuteReader()
        'Controllo se la query ha ottenuto dei risultati
        If rsRec.HasRows = True Then

            While rsRec.Read() = True

                If Not IsDBNull(rsRec("PrimoAltro")) Then

                    If rsRec("PrimoAltro") <> "" Then

                        Altro.Items.Add(rsRec("PrimoAltro"))

                    End If

                End If

            End While

        End If

        rsRec.Close()

        On Error GoTo 0

    End Sub

End Class
