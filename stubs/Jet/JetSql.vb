' Stand-in for the Jet SQL dialect (part of the Jet engine stand-in, see JetMotore.vb): turns the
' Jet statements the programs send into SQLite ones. Done only for the Jet forms that the programs'
' statements use: ? parameters bound by position, the Jet functions SQLite lacks (JetFunzioni.vb;
' IsNull is an SQLite keyword and gets renamed), First(column) typed as its column, the value a
' column of a Jet type receives (a text compared with or given to a date or number column is
' converted as Jet converts it: '15/03/2024' in a DATE column), and the DDL: CREATE TABLE with no
' columns, ALTER TABLE ... ADD COLUMN (also COUNTER PRIMARY KEY, which SQLite cannot add in place),
' the Jet column types (COUNTER, MEMO, TEXT(n), LONGBINARY, DATETIME...). Text comparisons ignore
' case, as in Jet.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Linq
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.StubJet

    Friend Enum GenereToken
        Spazio
        Stringa
        Parola
        Nome
        Numero
        Parametro
        Simbolo
    End Enum

    Friend NotInheritable Class TokenJet
        Friend Genere As GenereToken
        ''' <summary>The text written to SQLite.</summary>
        Friend Testo As String
        ''' <summary>The string's content, the name without brackets, the word.</summary>
        Friend Valore As String
        Friend IndiceParametro As Integer = -1

        Friend Sub New(genere As GenereToken, testo As String, valore As String)
            Me.Genere = genere
            Me.Testo = testo
            Me.Valore = valore
        End Sub

        Friend Function E(parola As String) As Boolean
            Return (Genere = GenereToken.Parola OrElse Genere = GenereToken.Simbolo) AndAlso String.Equals(Valore, parola, StringComparison.OrdinalIgnoreCase)
        End Function

        Friend ReadOnly Property Identificatore As Boolean
            Get
                Return Genere = GenereToken.Parola OrElse Genere = GenereToken.Nome
            End Get
        End Property
    End Class

    Friend NotInheritable Class SqlTradotto
        Friend Testo As String
        Friend ReadOnly Valori As New List(Of Object)
        ''' <summary>Declared type of the columns that are First() of a table column.</summary>
        Friend ReadOnly TipiAggregati As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    End Class

    Friend NotInheritable Class JetSql
        ''' <summary>The column SQLite needs in a table that Jet creates with no columns yet.</summary>
        Friend Const ColonnaVuota As String = "JetSenzaColonne"

        Private Shared ReadOnly Confronti As String() = {"=", "<>", "<", ">", "<=", ">=", "!="}

        Private Sub New()
        End Sub

        ''' <summary>Splits a Jet statement into tokens ("text" strings come out as SQLite strings).</summary>
        Friend Shared Function Dividi(sql As String) As List(Of TokenJet)
            Dim l As New List(Of TokenJet)
            Dim i = 0
            While i < sql.Length
                Dim c = sql(i)
                Dim j = i + 1
                If Char.IsWhiteSpace(c) Then
                    While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                        j += 1
                    End While
                    l.Add(New TokenJet(GenereToken.Spazio, sql.Substring(i, j - i), " "))
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim contenuto As New StringBuilder()
                    While j < sql.Length
                        If sql(j) = c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = c Then
                                contenuto.Append(c)
                                j += 2
                                Continue While
                            End If
                            j += 1
                            Exit While
                        End If
                        contenuto.Append(sql(j))
                        j += 1
                    End While
                    l.Add(Stringa(contenuto.ToString()))
                ElseIf c = "["c Then
                    Dim fine = sql.IndexOf("]"c, i + 1)
                    If fine < 0 Then fine = sql.Length - 1
                    j = fine + 1
                    Dim nome = sql.Substring(i + 1, Math.Max(0, fine - i - 1))
                    l.Add(New TokenJet(GenereToken.Nome, "[" & nome & "]", nome))
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "$"c)
                        j += 1
                    End While
                    Dim parola = sql.Substring(i, j - i)
                    l.Add(New TokenJet(GenereToken.Parola, parola, parola))
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < sql.Length AndAlso Char.IsDigit(sql(j))) Then
                    While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                        j += 1
                    End While
                    If j < sql.Length AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso j + 1 < sql.Length AndAlso (Char.IsDigit(sql(j + 1)) OrElse sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) Then
                        j += 2
                        While j < sql.Length AndAlso Char.IsDigit(sql(j))
                            j += 1
                        End While
                    End If
                    Dim numero = sql.Substring(i, j - i)
                    l.Add(New TokenJet(GenereToken.Numero, numero, numero))
                ElseIf c = "?"c Then
                    l.Add(New TokenJet(GenereToken.Parametro, "?", "?"))
                Else
                    Dim due = If(j < sql.Length, sql.Substring(i, 2), "")
                    If due = "<>" OrElse due = "<=" OrElse due = ">=" OrElse due = "!=" OrElse due = "||" Then j += 1
                    Dim simbolo = sql.Substring(i, j - i)
                    l.Add(New TokenJet(GenereToken.Simbolo, simbolo, simbolo))
                End If
                i = j
            End While
            Return l
        End Function

        Private Shared Function Stringa(contenuto As String) As TokenJet
            Return New TokenJet(GenereToken.Stringa, "'" & contenuto.Replace("'", "''") & "'", contenuto)
        End Function

        Private Shared Function Significativi(t As List(Of TokenJet)) As List(Of TokenJet)
            Return t.Where(Function(k) k.Genere <> GenereToken.Spazio).ToList()
        End Function

        ''' <summary>Translates a Jet statement for SQLite and gives the parameter values by position.</summary>
        Friend Shared Function Traduci(c As SqliteConnection, sql As String, parametri As OleDbParameterCollection) As SqlTradotto
            Dim r As New SqlTradotto()
            Dim t = Dividi(sql)
            Dim numero = 0
            For Each k In t
                If k.Genere = GenereToken.Parametro Then
                    k.IndiceParametro = numero
                    numero += 1
                End If
            Next
            Dim s = Significativi(t)
            Dim colonne = ColonneDelleTabelle(c, s)
            Dim destinazioni(numero - 1) As String
            Tipizza(c, s, colonne, destinazioni)

            For i = 0 To s.Count - 1
                Dim k = s(i)
                Dim chiamata = i + 1 < s.Count AndAlso s(i + 1).E("(")
                If k.Genere <> GenereToken.Parola OrElse Not chiamata OrElse (i > 0 AndAlso s(i - 1).E(".")) Then Continue For
                If k.E("ISNULL") Then
                    ' An SQLite keyword: Jet's IsNull() is registered as JetIsNull.
                    k.Testo = "JetIsNull"
                ElseIf k.E("FIRST") AndAlso i + 3 < s.Count AndAlso s(i + 3).E(")") AndAlso s(i + 2).Identificatore AndAlso colonne.ContainsKey(s(i + 2).Valore) Then
                    ' The type of First(column) is the type of the column.
                    Dim nome = k.Valore & "(" & s(i + 2).Valore & ")"
                    If i + 5 < s.Count AndAlso s(i + 4).E("AS") AndAlso s(i + 5).Identificatore Then nome = s(i + 5).Valore
                    r.TipiAggregati(nome) = colonne(s(i + 2).Valore)
                End If
            Next

            If numero > parametri.Count Then Throw New OleDbException("No value given for one or more required parameters.")
            For i = 0 To numero - 1
                Dim p = parametri(i)
                Dim dichiarato = destinazioni(i)
                If dichiarato Is Nothing AndAlso p.TipoImpostato Then dichiarato = JetValori.DichiaratoDa(p.OleDbType)
                r.Valori.Add(JetValori.VersoSqlite(p.Value, dichiarato))
            Next
            r.Testo = String.Concat(t.Select(Function(k) k.Testo))
            Return r
        End Function

        ''' <summary>Declared types of the columns of the tables a statement names.</summary>
        Private Shared Function ColonneDelleTabelle(c As SqliteConnection, s As List(Of TokenJet)) As Dictionary(Of String, String)
            Dim colonne As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim tabelle = NomiTabelle(c)
            Dim lette As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each k In s
                If k.Identificatore AndAlso tabelle.Contains(k.Valore) AndAlso lette.Add(k.Valore) Then
                    For Each col In ColonneTabella(c, k.Valore)
                        If Not colonne.ContainsKey(col.Key) Then colonne(col.Key) = col.Value
                    Next
                End If
            Next
            Return colonne
        End Function

        Friend Shared Function NomiTabelle(c As SqliteConnection) As HashSet(Of String)
            Dim tabelle As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Using k As New SqliteCommand("SELECT name FROM sqlite_master WHERE type IN ('table','view')", c)
                Using r = k.ExecuteReader()
                    While r.Read()
                        tabelle.Add(r.GetString(0))
                    End While
                End Using
            End Using
            Return tabelle
        End Function

        ''' <summary>Name and declared type of each column of a table, in order.</summary>
        Friend Shared Function ColonneTabella(c As SqliteConnection, tabella As String) As List(Of KeyValuePair(Of String, String))
            Dim l As New List(Of KeyValuePair(Of String, String))
            Using k As New SqliteCommand("PRAGMA table_info([" & tabella & "])", c)
                Using r = k.ExecuteReader()
                    While r.Read()
                        Dim nome = Convert.ToString(r("name"))
                        If nome <> ColonnaVuota Then l.Add(New KeyValuePair(Of String, String)(nome, Convert.ToString(r("type"))))
                    End While
                End Using
            End Using
            Return l
        End Function

        ''' <summary>Gives each value compared with or assigned to a column the column's Jet type.</summary>
        Private Shared Sub Tipizza(c As SqliteConnection, s As List(Of TokenJet), colonne As Dictionary(Of String, String), destinazioni As String())
            Dim tipoDi = Function(k As TokenJet) As String
                             If k Is Nothing OrElse Not k.Identificatore OrElse Not colonne.ContainsKey(k.Valore) Then Return Nothing
                             Return colonne(k.Valore)
                         End Function
            For i = 0 To s.Count - 1
                Dim k = s(i)
                If k.Genere = GenereToken.Simbolo AndAlso Confronti.Contains(k.Valore) AndAlso i > 0 AndAlso i + 1 < s.Count Then
                    Dim sinistra = tipoDi(s(i - 1))
                    ' A column on the left is not a function name: "Year(x) = ..." has ")" there.
                    If sinistra IsNot Nothing Then Assegna(s(i + 1), sinistra, destinazioni)
                    Dim destra = tipoDi(s(i + 1))
                    If destra IsNot Nothing AndAlso Not (i + 2 < s.Count AndAlso s(i + 2).E("(")) Then Assegna(s(i - 1), destra, destinazioni)
                End If
            Next

            ' INSERT INTO t (columns) VALUES (values): each value to its column.
            If s.Count > 4 AndAlso s(0).E("INSERT") AndAlso s(1).E("INTO") AndAlso s(2).Identificatore Then
                Dim nomiColonne As New List(Of String)
                Dim i = 3
                If s(i).E("(") Then
                    i += 1
                    While i < s.Count AndAlso Not s(i).E(")")
                        If s(i).Identificatore Then nomiColonne.Add(s(i).Valore)
                        i += 1
                    End While
                    i += 1
                End If
                If i + 1 < s.Count AndAlso s(i).E("VALUES") AndAlso s(i + 1).E("(") Then
                    Dim valori = Elenchi(s, i + 1)
                    For n = 0 To Math.Min(valori.Count, nomiColonne.Count) - 1
                        If valori(n).Count = 1 AndAlso colonne.ContainsKey(nomiColonne(n)) Then Assegna(valori(n)(0), colonne(nomiColonne(n)), destinazioni)
                    Next
                End If
            End If
        End Sub

        ''' <summary>The comma-separated items of the parenthesis that opens at s(inizio).</summary>
        Private Shared Function Elenchi(s As List(Of TokenJet), inizio As Integer) As List(Of List(Of TokenJet))
            Dim l As New List(Of List(Of TokenJet)) From {New List(Of TokenJet)}
            Dim livello = 0
            For i = inizio To s.Count - 1
                Dim k = s(i)
                If k.E("(") Then
                    livello += 1
                    If livello = 1 Then Continue For
                ElseIf k.E(")") Then
                    livello -= 1
                    If livello = 0 Then Exit For
                ElseIf k.E(",") AndAlso livello = 1 Then
                    l.Add(New List(Of TokenJet))
                    Continue For
                End If
                l(l.Count - 1).Add(k)
            Next
            Return l
        End Function

        ''' <summary>The column definitions of a CREATE TABLE, as written (commas inside parentheses,
        ''' strings and brackets do not split).</summary>
        Private Shared Function DividiDefinizioni(interno As String) As List(Of String)
            Dim l As New List(Of String)
            Dim livello = 0
            Dim chiusura = ControlChars.NullChar
            Dim inizio = 0
            For i = 0 To interno.Length - 1
                Dim ch = interno(i)
                If chiusura <> ControlChars.NullChar Then
                    If ch = chiusura Then chiusura = ControlChars.NullChar
                ElseIf ch = "'"c OrElse ch = """"c OrElse ch = "`"c Then
                    chiusura = ch
                ElseIf ch = "["c Then
                    chiusura = "]"c
                ElseIf ch = "("c Then
                    livello += 1
                ElseIf ch = ")"c Then
                    livello -= 1
                ElseIf ch = ","c AndAlso livello = 0 Then
                    l.Add(interno.Substring(inizio, i - inizio).Trim())
                    inizio = i + 1
                End If
            Next
            l.Add(interno.Substring(inizio).Trim())
            Return l.Where(Function(x) x <> "").ToList()
        End Function

        Private Shared Sub Assegna(k As TokenJet, dichiarato As String, destinazioni As String())
            If k.Genere = GenereToken.Parametro Then
                destinazioni(k.IndiceParametro) = dichiarato
            ElseIf k.Genere = GenereToken.Stringa Then
                Dim tipo = JetValori.TipoDichiarato(dichiarato)
                If tipo Is GetType(String) OrElse tipo Is GetType(Byte()) OrElse tipo Is GetType(Guid) Then Return
                Dim v = JetValori.VersoSqlite(k.Valore, dichiarato)
                If TypeOf v Is String Then
                    k.Testo = "'" & DirectCast(v, String).Replace("'", "''") & "'"
                Else
                    k.Testo = Convert.ToString(v, CultureInfo.InvariantCulture)
                End If
            End If
        End Sub

        ''' <summary>Runs the Jet DDL forms SQLite has not (or has otherwise); Nothing for any other
        ''' statement.</summary>
        Friend Shared Function EseguiDdl(c As SqliteConnection, sql As String) As Integer?
            Dim s = Significativi(Dividi(sql))
            If s.Count > 0 AndAlso s(s.Count - 1).E(";") Then s.RemoveAt(s.Count - 1)
            If s.Count >= 3 AndAlso s(0).E("CREATE") AndAlso s(1).E("TABLE") AndAlso s(2).Identificatore Then
                Dim tabella = s(2).Valore
                If s.Count = 3 Then
                    ' Jet creates a table with no columns; SQLite needs one until the first is added.
                    JetMotore.Esegui(c, "CREATE TABLE [" & tabella & "] (" & ColonnaVuota & " INTEGER)")
                    Return 0
                End If
                If s(3).E("(") Then
                    Dim definizioni = Elenchi(s, 3).Select(Function(d) Definizione(d))
                    JetMotore.Esegui(c, "CREATE TABLE [" & tabella & "] (" & String.Join(", ", definizioni) & ")")
                    Return 0
                End If
            End If
            If s.Count >= 5 AndAlso s(0).E("ALTER") AndAlso s(1).E("TABLE") AndAlso s(2).Identificatore AndAlso s(3).E("ADD") Then
                Dim inizio = If(s(4).E("COLUMN"), 5, 4)
                If inizio < s.Count AndAlso s(inizio).Identificatore AndAlso Not s(inizio).E("CONSTRAINT") AndAlso Not s(inizio).E("PRIMARY") Then
                    AggiungiColonna(c, s(2).Valore, s.GetRange(inizio, s.Count - inizio))
                    Return 0
                End If
            End If
            Return Nothing
        End Function

        ''' <summary>A Jet column definition in SQLite words.</summary>
        Private Shared Function Definizione(d As List(Of TokenJet)) As String
            If d.Count = 0 OrElse d(0).E("CONSTRAINT") OrElse d(0).E("PRIMARY") OrElse d(0).E("UNIQUE") OrElse d(0).E("FOREIGN") Then
                Return String.Join(" ", d.Select(Function(k) k.Testo))
            End If
            Dim nome = "[" & d(0).Valore & "]"
            If d.Count = 1 Then Return nome
            Dim tipo = d(1).Valore.ToUpperInvariant()
            Dim i = 2
            Dim misura = ""
            If i < d.Count AndAlso d(i).E("(") Then
                Dim fine = d.FindIndex(i, Function(k) k.E(")"))
                If fine < 0 Then fine = d.Count - 1
                misura = String.Concat(d.GetRange(i, fine - i + 1).Select(Function(k) k.Testo))
                i = fine + 1
            End If
            Dim resto = d.GetRange(i, d.Count - i)
            Dim chiave = resto.FindIndex(Function(k) k.E("PRIMARY"))
            Select Case tipo
                Case "COUNTER", "AUTOINCREMENT", "IDENTITY"
                    If chiave >= 0 AndAlso chiave + 1 < resto.Count AndAlso resto(chiave + 1).E("KEY") Then
                        resto.RemoveRange(chiave, 2)
                        Return nome & " INTEGER PRIMARY KEY AUTOINCREMENT" & Testo(resto)
                    End If
                    ' A COUNTER column declared without PRIMARY KEY comes out as a plain INTEGER,
                    ' which SQLite does not number on insert, whereas Jet numbers every COUNTER
                    ' column; SQLite allows AUTOINCREMENT only on an INTEGER PRIMARY KEY.
                    Return nome & " INTEGER" & Testo(resto)
                Case "MEMO", "NOTE", "LONGTEXT", "LONGCHAR", "NTEXT"
                    Return nome & " LONGTEXT COLLATE NOCASE" & Testo(resto)
                Case "TEXT", "CHAR", "VARCHAR", "NVARCHAR", "NCHAR", "CHARACTER", "STRING", "ALPHANUMERIC"
                    ' The size in TEXT(n) is only written into the declared type: SQLite does not
                    ' enforce declared lengths, so a longer text is stored whole where Jet rejects
                    ' it as too long for the field.
                    Return nome & " TEXT" & misura & " COLLATE NOCASE" & Testo(resto)
                Case Else
                    Return nome & " " & d(1).Valore & misura & Testo(resto)
            End Select
        End Function

        Private Shared Function Testo(l As List(Of TokenJet)) As String
            If l.Count = 0 Then Return ""
            Return " " & String.Join(" ", l.Select(Function(k) k.Testo))
        End Function

        ''' <summary>ALTER TABLE t ADD COLUMN: in place when SQLite can, else by rebuilding the table
        ''' with the new column (a key column, or the first column of a table created empty).</summary>
        Private Shared Sub AggiungiColonna(c As SqliteConnection, tabella As String, d As List(Of TokenJet))
            Dim creazione As String = Nothing
            Dim nomeReale = tabella
            Using k As New SqliteCommand("SELECT name, sql FROM sqlite_master WHERE type='table' AND name = ? COLLATE NOCASE", c)
                k.Parameters.Add(New SqliteParameter() With {.Value = tabella})
                Using r = k.ExecuteReader()
                    If r.Read() Then
                        nomeReale = r.GetString(0)
                        creazione = r.GetString(1)
                    End If
                End Using
            End Using
            If creazione Is Nothing Then Throw New OleDbException("Cannot find table or constraint.")
            Dim colonna = d(0).Valore
            Dim esistenti = ColonneTabella(c, nomeReale)
            If esistenti.Any(Function(p) String.Equals(p.Key, colonna, StringComparison.OrdinalIgnoreCase)) Then
                Throw New OleDbException("Field '" & colonna & "' already exists in table '" & nomeReale & "'.")
            End If
            Dim nuova = Definizione(d)
            Dim maiuscola = nuova.ToUpperInvariant()
            Dim vuota = creazione.Contains(ColonnaVuota)
            If Not vuota AndAlso Not maiuscola.Contains("PRIMARY KEY") AndAlso Not maiuscola.Contains("UNIQUE") Then
                JetMotore.Esegui(c, "ALTER TABLE [" & nomeReale & "] ADD COLUMN " & nuova)
                Return
            End If
            Dim aperta = creazione.IndexOf("("c)
            Dim chiusa = creazione.LastIndexOf(")"c)
            Dim definizioni = DividiDefinizioni(creazione.Substring(aperta + 1, chiusa - aperta - 1)) _
                .Where(Function(x) Not x.StartsWith(ColonnaVuota & " ", StringComparison.OrdinalIgnoreCase)).ToList()
            definizioni.Add(nuova)
            Dim elenco = String.Join(", ", esistenti.Select(Function(p) "[" & p.Key & "]"))
            Dim appoggio = nomeReale & "_JetRicostruzione"
            Using tr = c.BeginTransaction()
                JetMotore.Esegui(c, "ALTER TABLE [" & nomeReale & "] RENAME TO [" & appoggio & "]")
                JetMotore.Esegui(c, "CREATE TABLE [" & nomeReale & "] (" & String.Join(", ", definizioni) & ")")
                If esistenti.Count > 0 Then JetMotore.Esegui(c, "INSERT INTO [" & nomeReale & "] (" & elenco & ") SELECT " & elenco & " FROM [" & appoggio & "]")
                JetMotore.Esegui(c, "DROP TABLE [" & appoggio & "]")
                tr.Commit()
            End Using
        End Sub
    End Class

End Namespace
