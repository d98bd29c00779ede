' Computes the total loaded and unloaded quantities of the stock movements that match the form's
' filter controls, and shows them in the two totals boxes. CalcolaTotali builds one SQL aggregate
' query by appending a condition for each filled filter and binding each value as a named
' parameter on the same command. It then runs the query on the shared connection ConnessioneDB and
' reads the single result row. A filter that is left empty, or a warehouse set to "Tutti", adds no
' condition.
Imports MySql.Data.MySqlClient

Partial Public Class F_MovimentiMagazzino
    Inherits System.Windows.Forms.Form

    Public Sub CalcolaTotali()

        Dim CommMaxMin As New MySqlCommand
        Dim CommandSql As String

        CommandSql = "Select SUM(TabellaMovimentiArticoli.Carica) As SommaCarichi," &
                                                 " SUM(TabellaMovimentiArticoli.Scarica) As SommaScarichi FROM TabellaMovimentiArticoli "

        Dim campiArticolo As Boolean
        ' The article table is joined only when one of Campo1 to Campo5 is filled, because only
        ' those conditions refer to TabellaArticoli columns; with no Campo filled the query reads
        ' movements alone.
        campiArticolo = ((Campo1.Text <> "") Or (Campo2.Text <> "") Or (Campo3.Text <> "") Or (Campo4.Text <> "") Or (Campo5.Text <> ""))

        If campiArticolo Then
            CommandSql = CommandSql & " LEFT JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaMovimentiArticoli.Codice "
        End If

        ' The base condition drops movements with Indice not above zero and those with both
        ' quantities at zero, and it lets every later filter simply begin with "and".
        CommandSql = CommandSql & " Where TabellaMovimentiArticoli.Indice > 0 and" &
                                  " (TabellaMovimentiArticoli.Scarica <> 0 or TabellaMovimentiArticoli.Carica <> 0) "

        If CodiceMagazzino.Text <> "Tutti" Then
            ' This fragment has no leading space and relies on the trailing space of the base
            ' condition above.
            CommandSql = CommandSql & "and TabellaMovimentiArticoli.CodiceMagazzino = @CodiceMagazzino"
            CommMaxMin.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        End If

        If CodiceRagioneSociale.Text <> "" Then
            CommandSql = CommandSql & " and TabellaMovimentiArticoli.CodiceAnagrafica = @CodiceAnagrafica "
            CommMaxMin.Parameters.AddWithValue("@CodiceAnagrafica", CodiceRagioneSociale.Text)
        End If

        ' The three date checks below exclude each other: two valid dates give a closed range, one
        ' valid date gives a single bound, and none adds nothing; for example, a valid Dal with an
        ' empty Al adds only the ">= @Dal" condition.
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then

            CommandSql = CommandSql & " and TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli >= @Dal " &
                                                   " and TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli <= @Al "
            CommMaxMin.Parameters.AddWithValue("@Dal", ConvertiInDataPerDBMySQL(DateValue(Dal.Text)))
            CommMaxMin.Parameters.AddWithValue("@Al", ConvertiInDataPerDBMySQL(DateValue(Al.Text)))
        End If

        If IsDateCris(Dal.Text) And Not IsDateCris(Al.Text) Then

            CommandSql = CommandSql & " and TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli >= @Dal "
            CommMaxMin.Parameters.AddWithValue("@Dal", ConvertiInDataPerDBMySQL(DateValue(Dal.Text)))
        End If

        If Not IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then

            CommandSql = CommandSql & " and TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli <= @Al "
            CommMaxMin.Parameters.AddWithValue("@Al", ConvertiInDataPerDBMySQL(DateValue(Al.Text)))

        End If


        If (CodiceArticolo.Text <> "") Then

            CommandSql = CommandSql & " and TabellaMovimentiArticoli.Codice = @Codice "
            CommMaxMin.Parameters.AddWithValue("@Codice", CodiceArticolo.Text)

        End If


        If (Campo1.Text <> "") Then

            CommandSql = CommandSql & " and TabellaArticoli.Campo1 = @Campo1 "
            CommMaxMin.Parameters.AddWithValue("@Campo1", Campo1.Text)

        End If

        If (Campo2.Text <> "") Then

            CommandSql = CommandSql & " and TabellaArticoli.Campo2 = @Campo2 "
            CommMaxMin.Parameters.AddWithValue("@Campo2", Campo2.Text)

        End If

        If (Campo3.Text <> "") Then

            CommandSql = CommandSql & " and TabellaArticoli.Campo3 = @Campo3 "
            CommMaxMin.Parameters.AddWithValue("@Campo3", Campo3.Text)

        End If
        If (Campo4.Text <> "") Then

            CommandSql = CommandSql & " and TabellaArticoli.Campo4 = @Campo4 "
            CommMaxMin.Parameters.AddWithValue("@Campo4", Campo4.Text)

        End If

        If (Campo5.Text <> "") Then

            CommandSql = CommandSql & " and TabellaArticoli.Campo5 = @Campo5 "
            CommMaxMin.Parameters.AddWithValue("@Campo5", Campo5.Text)

        End If

        If (NumeroLotto.Text <> "") Then

            CommandSql = CommandSql & " and TabellaMovimentiArticoli.NumeroLotto = @NumeroLotto "
            CommMaxMin.Parameters.AddWithValue("@NumeroLotto", NumeroLotto.Text)

        End If


        If (CodiceDocumento.Text <> "") Then

            ' "Manuale" is matched as a literal movement type rather than as a document code, so
            ' no parameter is bound in that case.
            If CodiceDocumento.Text = "Manuale" Then
                CommandSql = CommandSql & " and TabellaMovimentiArticoli.TipoMovimento = 'Manuale' "
            Else
                CommandSql = CommandSql & " and TabellaMovimentiArticoli.CodiceDocumento = @CodiceDocumento "
                CommMaxMin.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
            End If


        End If

        CommandSql = CommandSql & " ORDER BY TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli DESC, TabellaMovimentiArticoli.Indice DESC "


        CommMaxMin.CommandText = CommandSql
        CommMaxMin.Connection = ConnessioneDB
        Dim MyLeggi As MySqlDataReader
        MyLeggi = CommMaxMin.ExecuteReader()


        ' An aggregate without GROUP BY returns one row even when nothing matches, with NULL sums,
        ' so the DBNull checks show zero formatted with g_DecimaliQta decimals.
        If MyLeggi.HasRows Then
            MyLeggi.Read()
            If Not IsDBNull(MyLeggi("SommaCarichi")) Then
                TotaleCarichi.Text = FormatNumber(MyLeggi("SommaCarichi"), g_DecimaliQta)
            Else
                TotaleCarichi.Text = FormatNumber(0, g_DecimaliQta)
            End If

            If Not IsDBNull(MyLeggi("SommaScarichi")) Then
                TotaleScarichi.Text = FormatNumber(MyLeggi("SommaScarichi"), g_DecimaliQta)
            Else
                TotaleScarichi.Text = FormatNumber(0, g_DecimaliQta)
            End If

        End If

        ' The reader must be closed before another command runs on ConnessioneDB, because a MySQL
        ' connection allows only one open reader at a time.
        MyLeggi.Close()

    End Sub
End Class
