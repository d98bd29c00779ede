' Shared helpers for a MySQL-backed Windows Forms program: shutting down open forms and both
' database connections, writing article prices, checking whether records exist, and plain discount
' and VAT arithmetic. Price writing happens in two steps. AggiornaPrezziArticolo stores a net and
' gross price pair and flags which of the two was entered. AllineaPrezziPerCloud later rebuilds,
' for each article, the side that is not flagged from the one that is. Database calls use the
' shared ConnessioneDB connection, which must already be open, while the bank and payment lookups
' scan tables already loaded into DataSetGenericoDiAppoggio, so they see that cached copy rather
' than the database.
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Data.Common
Imports MySql.Data

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Closes each open form except the one named in FormDaNonChiudere and F_PrimoAvvio, ignoring
    ''' any error raised along the way; names are compared exactly, so case matters.
    ''' </summary>
    Public Sub ChiudiTuttiFormAperti(ByVal FormDaNonChiudere As String)

        On Error Resume Next

        ' u is reset at the start of each pass and overwritten by every form visited, closed or
        ' skipped, so another pass runs only when the last form visited in a pass was one that got
        ' closed.
        Dim u As Boolean = True
        ' Declared as Object, so Name, IsDisposed and Close are resolved at run time rather than
        ' checked when compiling.
        Dim frm As Object
        Do While u = True
            u = False

            For Each frm In Application.OpenForms
                ' closing a form during For Each changes Application.OpenForms. The resulting
                ' error is swallowed by On Error Resume Next, and the outer loop scans the
                ' collection again while a pass has closed something. Under Mono a form that closes
                ' itself in its Load (F_CaricaDati) stays listed after its Dispose: it is skipped.
                If frm.Name <> FormDaNonChiudere And frm.Name <> "F_PrimoAvvio" And Not frm.IsDisposed Then
                    frm.Close()
                    u = True
                Else
                    u = False
                End If
            Next
        Loop

        ' Keeping any form other than F_PrimoAvvio means the program's main session is ending, so
        ' F_PrimoAvvio and both connections are closed too; a caller that keeps F_PrimoAvvio
        ' leaves the connections open.
        If FormDaNonChiudere <> "F_PrimoAvvio" Then
            F_PrimoAvvio.Close()
            If ConnessioneDB.State = ConnectionState.Open Then
                ConnessioneDB.Close()
            End If
            If ConnessioneDB_FILE.State = ConnectionState.Open Then
                ConnessioneDB_FILE.Close()
            End If
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Writes one price of an article, given either net or VAT-inclusive, into the article table or
    ''' into the article's supplier row, then flags which side was entered so AllineaPrezziPerCloud
    ''' keeps it and recomputes the other. CosaAggiornare selects the price list ("Acquisto" or
    ''' "Vendita1" to "Vendita5"), and ValoreIva is a percentage such as 22.
    ''' </summary>
    Public Sub AggiornaPrezziArticolo(ByVal CodiceArticolo As String, ByVal CosaAggiornare As String, _
       ByVal Prezzo As Double, ByVal ScontoTEXT As String, ByVal Sconto1 As Double, ByVal Sconto2 As Double, _
       ByVal ValoreIva As Double, ByVal IvaInclusa As Boolean, ByVal CodiceFornitore As String)

        Dim MyCommand As New MySqlCommand
        Dim MySqlS As String = ""
        Dim Fornitore As Boolean

        Fornitore = False

        ' The supplier row is used only for a purchase price when a supplier code is given, the
        ' article's AggiornaSoloPrezzoFornitore value is "1" and a link between article and
        ' supplier exists; any other combination writes to TabellaArticoli.
        If CodiceFornitore <> "" Then
            If CosaAggiornare = "Acquisto" And TrovaDatiArticolo(CodiceArticolo, "AggiornaSoloPrezzoFornitore") = "1" And TrovaCorrispondenzaArticoloFornitore(CodiceArticolo, CodiceFornitore) = True Then
                Fornitore = True
            Else
                Fornitore = False
            End If
        End If

        ' Both columns of the chosen pair are written together: with Prezzo 122, ValoreIva 22 and
        ' IvaInclusa True, SottraiIva gives 122 / 1.22 = 100 for the net column and 122 goes to
        ' the gross one; with IvaInclusa False and Prezzo 100, AggiungiIva gives 122.
        If Fornitore = False Then

            If CosaAggiornare = "Acquisto" Then
                If IvaInclusa = False Then
                    ' Str always uses a period as the decimal separator and adds a leading space
                    ' for non-negative numbers, so the value reads as a valid SQL number whatever
                    ' the regional settings.
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoAcquisto = " & Str(Prezzo) & ", "
                    MySqlS = MySqlS & "PrezzoAcquistoIvaInclusa = " & Str(AggiungiIva(Prezzo, ValoreIva)) & ", "
                Else
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoAcquisto = " & Str(SottraiIva(Prezzo, ValoreIva)) & ", "
                    MySqlS = MySqlS & "PrezzoAcquistoIvaInclusa = " & Str(Prezzo) & ", "
                End If
                MySqlS = MySqlS & "ScontoAcquistoTEXT = @ScontoTEXT, "
                ' A discount of exactly 0 is stored as NULL rather than 0, so readers of these
                ' columns see "no discount" as a missing value.
                If Sconto1 = 0 Then
                    MySqlS = MySqlS & "Sconto1Acquisto = null, "
                Else
                    MySqlS = MySqlS & "Sconto1Acquisto = " & Str(Sconto1) & ", "
                End If
                If Sconto2 = 0 Then
                    MySqlS = MySqlS & "Sconto2Acquisto = null "
                Else
                    MySqlS = MySqlS & "Sconto2Acquisto = " & Str(Sconto2) & " "
                End If
            End If

            If CosaAggiornare = "Vendita1" Then
                If IvaInclusa = False Then
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita1 = " & Str(Prezzo) & ", "
                    MySqlS = MySqlS & "PrezzoVendita1IvaInclusa = " & Str(AggiungiIva(Prezzo, ValoreIva)) & ", "
                Else
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita1 = " & Str(SottraiIva(Prezzo, ValoreIva)) & ", "
                    MySqlS = MySqlS & "PrezzoVendita1IvaInclusa = " & Str(Prezzo) & ", "
                End If
                MySqlS = MySqlS & "ScontoVendita1TEXT = @ScontoTEXT, "
                If Sconto1 = 0 Then
                    MySqlS = MySqlS & "Sconto1Vendita1 = null, "
                Else
                    MySqlS = MySqlS & "Sconto1Vendita1 = " & Str(Sconto1) & ", "
                End If
                If Sconto2 = 0 Then
                    MySqlS = MySqlS & "Sconto2Vendita1 = null "
                Else
                    MySqlS = MySqlS & "Sconto2Vendita1 = " & Str(Sconto2) & " "
                End If
            End If

            If CosaAggiornare = "Vendita2" Then
                If IvaInclusa = False Then
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita2 = " & Str(Prezzo) & ", "
                    MySqlS = MySqlS & "PrezzoVendita2IvaInclusa = " & Str(AggiungiIva(Prezzo, ValoreIva)) & ", "
                Else
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita2 = " & Str(SottraiIva(Prezzo, ValoreIva)) & ", "
                    MySqlS = MySqlS & "PrezzoVendita2IvaInclusa = " & Str(Prezzo) & ", "
                End If
                MySqlS = MySqlS & "ScontoVendita2TEXT = @ScontoTEXT, "
                If Sconto1 = 0 Then
                    MySqlS = MySqlS & "Sconto1Vendita2 = null, "
                Else
                    MySqlS = MySqlS & "Sconto1Vendita2 = " & Str(Sconto1) & ", "
                End If
                If Sconto2 = 0 Then
                    MySqlS = MySqlS & "Sconto2Vendita2 = null "
                Else
                    MySqlS = MySqlS & "Sconto2Vendita2 = " & Str(Sconto2) & " "
                End If
            End If

            If CosaAggiornare = "Vendita3" Then
                If IvaInclusa = False Then
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita3 = " & Str(Prezzo) & ", "
                    MySqlS = MySqlS & "PrezzoVendita3IvaInclusa = " & Str(AggiungiIva(Prezzo, ValoreIva)) & ", "
                Else
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita3 = " & Str(SottraiIva(Prezzo, ValoreIva)) & ", "
                    MySqlS = MySqlS & "PrezzoVendita3IvaInclusa = " & Str(Prezzo) & ", "
                End If
                MySqlS = MySqlS & "ScontoVendita3TEXT = @ScontoTEXT, "
                If Sconto1 = 0 Then
                    MySqlS = MySqlS & "Sconto1Vendita3 = null, "
                Else
                    MySqlS = MySqlS & "Sconto1Vendita3 = " & Str(Sconto1) & ", "
                End If
                If Sconto2 = 0 Then
                    MySqlS = MySqlS & "Sconto2Vendita3 = null "
                Else
                    MySqlS = MySqlS & "Sconto2Vendita3 = " & Str(Sconto2) & " "
                End If
            End If

            If CosaAggiornare = "Vendita4" Then
                If IvaInclusa = False Then
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita4 = " & Str(Prezzo) & ", "
                    MySqlS = MySqlS & "PrezzoVendita4IvaInclusa = " & Str(AggiungiIva(Prezzo, ValoreIva)) & ", "
                Else
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita4 = " & Str(SottraiIva(Prezzo, ValoreIva)) & ", "
                    MySqlS = MySqlS & "PrezzoVendita4IvaInclusa = " & Str(Prezzo) & ", "
                End If
                MySqlS = MySqlS & "ScontoVendita4TEXT = @ScontoTEXT, "
                If Sconto1 = 0 Then
                    MySqlS = MySqlS & "Sconto1Vendita4 = null, "
                Else
                    MySqlS = MySqlS & "Sconto1Vendita4 = " & Str(Sconto1) & ", "
                End If
                If Sconto2 = 0 Then
                    MySqlS = MySqlS & "Sconto2Vendita4 = null "
                Else
                    MySqlS = MySqlS & "Sconto2Vendita4 = " & Str(Sconto2) & " "
                End If
            End If

            If CosaAggiornare = "Vendita5" Then
                If IvaInclusa = False Then
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita5 = " & Str(Prezzo) & ", "
                    MySqlS = MySqlS & "PrezzoVendita5IvaInclusa = " & Str(AggiungiIva(Prezzo, ValoreIva)) & ", "
                Else
                    MySqlS = MySqlS & "UPDATE TabellaArticoli SET PrezzoVendita5 = " & Str(SottraiIva(Prezzo, ValoreIva)) & ", "
                    MySqlS = MySqlS & "PrezzoVendita5IvaInclusa = " & Str(Prezzo) & ", "
                End If
                MySqlS = MySqlS & "ScontoVendita5TEXT = @ScontoTEXT, "
                If Sconto1 = 0 Then
                    MySqlS = MySqlS & "Sconto1Vendita5 = null, "
                Else
                    MySqlS = MySqlS & "Sconto1Vendita5 = " & Str(Sconto1) & ", "
                End If
                If Sconto2 = 0 Then
                    MySqlS = MySqlS & "Sconto2Vendita5 = null "
                Else
                    MySqlS = MySqlS & "Sconto2Vendita5 = " & Str(Sconto2) & " "
                End If
            End If

            ' Every article branch ends its SET list without a trailing comma, so this WHERE
            ' clause can follow any of them directly.
            MySqlS = MySqlS & "WHERE Codice = @CodiceArticolo "
        Else
            ' Supplier rows keep only a net price: a VAT-inclusive input is converted down and no
            ' gross value is stored.
            MySqlS = MySqlS & "UPDATE TabellaFornitoriArticoli SET "

            If IvaInclusa = False Then
                MySqlS = MySqlS & "PrezzoFornitore = " & Str(Prezzo) & ", "
            Else
                MySqlS = MySqlS & "PrezzoFornitore = " & Str(SottraiIva(Prezzo, ValoreIva)) & ", "
            End If

            MySqlS = MySqlS & "ScontoFornitoreTEXT = @ScontoTEXT, "
            If Sconto1 = 0 Then
                MySqlS = MySqlS & "Sconto1Fornitore = null, "
            Else
                MySqlS = MySqlS & "Sconto1Fornitore = " & Str(Sconto1) & ", "
            End If
            If Sconto2 = 0 Then
                MySqlS = MySqlS & "Sconto2Fornitore = null "
            Else
                MySqlS = MySqlS & "Sconto2Fornitore = " & Str(Sconto2) & " "
            End If
            MySqlS = MySqlS & "WHERE CodiceFornitore = @CodiceFornitore and CodiceArticoloAssociato = @CodiceArticolo"

        End If
        MyCommand.CommandText = MySqlS
        ' A Nothing discount text is sent as an empty string, so the TEXT column is overwritten
        ' rather than set to NULL.
        MyCommand.Parameters.AddWithValue("@ScontoTEXT", If(ScontoTEXT Is Nothing, "", ScontoTEXT))
        MyCommand.Parameters.AddWithValue("@CodiceArticolo", ConvertiInStringa(CodiceArticolo))
        ' @CodiceFornitore is added only for the supplier statement, the only one whose WHERE
        ' clause refers to it.
        If Fornitore = True Then
            MyCommand.Parameters.AddWithValue("@CodiceFornitore", ConvertiInStringa(CodiceFornitore))
        End If
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()

        'se vado ad aggiornare un prezzo bisogna che resti acceso il check "predefinito" del prezzo inserito (ivato o no)
        'e spento l'altro, affinchè i prezzi non vengano alterati nella prossima formula "AllineaPrezziPerCloud"
        MySqlS = "UPDATE TabellaArticoli SET "
        ' This flag update runs in the supplier branch as well, so an article's Acquisto flags
        ' change even when the new price went only to TabellaFornitoriArticoli.
        If CosaAggiornare = "Acquisto" Then
            If IvaInclusa = False Then
                MySqlS = MySqlS & "PredefinitoAcquisto = 1, PredefinitoAcquistoIvato = 0 "
            Else
                MySqlS = MySqlS & "PredefinitoAcquisto = 0, PredefinitoAcquistoIvato = 1 "
            End If
        End If
        If CosaAggiornare = "Vendita1" Then
            If IvaInclusa = False Then
                MySqlS = MySqlS & "PredefinitoVendita1 = 1, PredefinitoVendita1Ivato = 0 "
            Else
                MySqlS = MySqlS & "PredefinitoVendita1 = 0, PredefinitoVendita1Ivato = 1 "
            End If
        End If
        If CosaAggiornare = "Vendita2" Then
            If IvaInclusa = False Then
                MySqlS = MySqlS & "PredefinitoVendita2 = 1, PredefinitoVendita2Ivato = 0 "
            Else
                MySqlS = MySqlS & "PredefinitoVendita2 = 0, PredefinitoVendita2Ivato = 1 "
            End If
        End If
        If CosaAggiornare = "Vendita3" Then
            If IvaInclusa = False Then
                MySqlS = MySqlS & "PredefinitoVendita3 = 1, PredefinitoVendita3Ivato = 0 "
            Else
                MySqlS = MySqlS & "PredefinitoVendita3 = 0, PredefinitoVendita3Ivato = 1 "
            End If
        End If
        If CosaAggiornare = "Vendita4" Then
            If IvaInclusa = False Then
                MySqlS = MySqlS & "PredefinitoVendita4 = 1, PredefinitoVendita4Ivato = 0 "
            Else
                MySqlS = MySqlS & "PredefinitoVendita4 = 0, PredefinitoVendita4Ivato = 1 "
            End If
        End If
        If CosaAggiornare = "Vendita5" Then
            If IvaInclusa = False Then
                MySqlS = MySqlS & "PredefinitoVendita5 = 1, PredefinitoVendita5Ivato = 0 "
            Else
                MySqlS = MySqlS & "PredefinitoVendita5 = 0, PredefinitoVendita5Ivato = 1 "
            End If
        End If
        MySqlS = MySqlS & " WHERE Codice = @CodiceArticolo "
        MyCommand.CommandText = MySqlS
        ' The second statement uses only @CodiceArticolo, so the earlier parameters are cleared
        ' before it is added back.
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@CodiceArticolo", ConvertiInStringa(CodiceArticolo))
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True when at least one row in TabellaDocumenti refers to the given registry index,
    ''' for example before removing that registry entry.
    ''' </summary>
    Public Function EsistenzaAnagraficaNeiDocumenti(ByVal IndiceAnagraficaTMP As Long) As Boolean

        Dim MyCommand As New MySqlCommand
        Dim MyReader As MySqlDataReader
        Dim MySqlS As String
        Dim EsistenzaAnagrafica As Boolean = False

        MySqlS = "Select Indice FROM TabellaDocumenti where IndiceAnagrafica = " & Val(IndiceAnagraficaTMP) & " "

        MyCommand.CommandText = MySqlS
        MyCommand.Connection = ConnessioneDB

        MyReader = MyCommand.ExecuteReader()

        If MyReader.HasRows = True Then
            MyReader.Read()
            EsistenzaAnagrafica = True
        End If
        ' The reader is closed before returning because the MySQL connector allows only one open
        ' reader per connection, and ConnessioneDB is shared by every other query.
        MyReader.Close()
        EsistenzaAnagraficaNeiDocumenti = EsistenzaAnagrafica
    End Function

    ''' <summary>
    ''' Applies two discounts in sequence, the second on the already reduced amount: 100 with 10 and
    ''' 5 gives 90, then 90 - 4.5 = 85.5.
    ''' </summary>
    Public Function CalcolaSconto(ByVal BaseDiCalcolo As Double, ByVal Sconto1 As Double, ByVal Sconto2 As Double) As Double

        Dim Risultato_TMP As Double

        Risultato_TMP = BaseDiCalcolo - BaseDiCalcolo / 100 * Sconto1
        CalcolaSconto = Risultato_TMP - Risultato_TMP / 100 * Sconto2

    End Function

    ''' <summary>
    ''' Inverse of CalcolaSconto on a single overall percentage: 100 and 85.5 give 14.5. With
    ''' PrezzoPieno 0, the Double division yields an infinite or NaN value rather than an error.
    ''' </summary>
    Public Function CalcolaPercentualeSconto(ByVal PrezzoPieno As Double, ByVal PrezzoScontato As Double) As Double

        CalcolaPercentualeSconto = 100 - PrezzoScontato / PrezzoPieno * 100

    End Function

    ''' <summary>
    ''' Combines two chained discounts into one equivalent percentage: 10 then 5 gives 10, then 10 +
    ''' 5 - 0.5 = 14.5, matching CalcolaSconto(100, 10, 5) = 85.5.
    ''' </summary>
    Public Function CalcolaSommaSconti(ByVal Sconto1 As Double, ByVal Sconto2 As Double) As Double

        On Error Resume Next
        Dim SommaSconti As Double
        SommaSconti = 0
        SommaSconti = SommaSconti + Sconto1 - SommaSconti * Sconto1 / 100
        SommaSconti = SommaSconti + Sconto2 - SommaSconti * Sconto2 / 100

        On Error GoTo 0
        CalcolaSommaSconti = SommaSconti

    End Function

    ''' <summary>
    ''' Recovers the amount before a single discount: 85.5 at 14.5 percent gives 85.5 * 100 / 85.5 =
    ''' 100; a 100 percent discount divides by zero.
    ''' </summary>
    Public Function TrovaValoreNonScontato(ByVal ValoreScontato As Double, ByVal PercentualeScontoApplicato As Double) As Double

        TrovaValoreNonScontato = ValoreScontato * 100 / (100 - PercentualeScontoApplicato)

    End Function

    ''' <summary>
    ''' Builds a divisor from text: a rate of 22 becomes "1,22" and 4 becomes "1,04", so the result
    ''' depends on ConvertiInNumero reading the comma as a decimal separator. Fractional rates are
    ''' rounded to whole numbers by the "00" format.
    ''' </summary>
    Public Function TrovaValoreSenzaIva(ByVal Valore As Double, ByVal Iva As Double) As Double

        TrovaValoreSenzaIva = Valore / ConvertiInNumero("1," & Format(Iva, "00"))

    End Function

    ''' <summary>
    ''' Same text-built factor as TrovaValoreSenzaIva, multiplied instead: 100 at a rate of 22 gives
    ''' 122 when "1,22" parses as 1.22.
    ''' </summary>
    Public Function TrovaValoreConIva(ByVal Valore As Double, ByVal Iva As Double) As Double

        TrovaValoreConIva = Valore * ConvertiInNumero("1," & Format(Iva, "00"))

    End Function

    ''' <summary>
    ''' Looks up one column of an own bank by code in the cached TabellaBanche rows, comparing codes
    ''' without regard to case. The first matching row wins; an unknown code or an unrecognised Cosa
    ''' returns an empty string.
    ''' </summary>
    Public Function TrovaDatiBancaPropriaDaCodice(ByVal CodiceBanca As String, ByVal Cosa As String) As String

        Dim OleComando As New OleDbCommand
        Dim RitornoDato As String = ""
        Dim Indice As Integer

        'per ridurre i tempi di accesso


        For Indice = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Indice).Item("Codice")) = UCase(ConvertiInStringa(CodiceBanca)) Then
                Select Case Cosa
                    Case "Banca"
                        RitornoDato = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Indice).Item("Banca")
                    Case "Agenzia"
                        RitornoDato = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Indice).Item("Agenzia")
                    Case "Iban"
                        RitornoDato = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Indice).Item("Iban")
                    Case "Bic"
                        RitornoDato = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Indice).Item("Bic")
                    Case "Conto"
                        RitornoDato = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Indice).Item("Conto")
                End Select
                Exit For
            End If
        Next Indice

        Return RitornoDato

    End Function

    ''' <summary>
    ''' Case-insensitive search of the cached TabellaPagamenti rows; it stops at the first match and
    ''' returns False when the table is empty.
    ''' </summary>
    Public Function EsistenzaCodicePagamento(ByVal CodiceTMP As String) As Boolean

        Dim Esistenza As Boolean = False
        Dim Indice As Integer

        For Indice = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Codice")) = UCase(ConvertiInStringa(CodiceTMP)) Then
                Esistenza = True
                Exit For
            End If
        Next

        EsistenzaCodicePagamento = Esistenza

    End Function

    Public Function EsistenzaDistintaBaseArticolo(ByVal CodiceTMP As String) As Boolean

        'inutilizzata(temp di creare la distinta base prima di inserire gli articoli)

        Dim MyCommand As New MySqlCommand
        Dim MyReader As MySqlDataReader
        Dim EsistenzaDistinta As Boolean = False

        ' The query text is stored in the shared g_Comando variable, so any earlier content there
        ' is overwritten by this call.
        g_Comando = "Select Indice from TabellaDistintaBase where CodiceArticoloComposto = @CodiceArticoloComposto "

        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@CodiceArticoloComposto", ConvertiInStringa(CodiceTMP))
        MyCommand.Connection = ConnessioneDB

        MyReader = MyCommand.ExecuteReader()
        If MyReader.HasRows = True Then
            MyReader.Read()
            EsistenzaDistinta = True
        End If
        MyReader.Close()

        EsistenzaDistintaBaseArticolo = EsistenzaDistinta

    End Function

    ''' <summary>
    ''' Adds VAT as a percentage of the amount: 100 at 22 gives 100 + 1 * 22 = 122.
    ''' </summary>
    Public Function AggiungiIva(ByVal ImportoTMP As Double, ByVal IvaTMP As Double) As Double

        AggiungiIva = ImportoTMP + ((ImportoTMP / 100) * IvaTMP)

    End Function

    ''' <summary>
    ''' Exact inverse of AggiungiIva: 122 at 22 gives 122 / 1.22 = 100. This differs from
    ''' TrovaValoreSenzaIva, which builds its divisor from text.
    ''' </summary>
    Public Function SottraiIva(ByVal ImportoTMP As Double, ByVal IvaTMP As Double) As Double
        SottraiIva = ImportoTMP / (1 + (IvaTMP / 100))
    End Function

    ''' <summary>
    ''' Makes each net and gross price pair of every article consistent in a single UPDATE, trusting
    ''' the column whose Predefinito flag is 1 and recomputing its partner from it with the row's
    ''' own ValoreIva.
    ''' </summary>
    Public Sub AllineaPrezziPerCloud()

        Dim MyCommand As New MySqlCommand
        Dim MySqlS As String

        MySqlS = " UPDATE TabellaArticoli SET "
        ' A net price flagged as entered is kept; otherwise it is derived from the gross one, so a
        ' gross of 122 at ValoreIva 22 becomes 100, and a NULL gross gives a NULL net.
        MySqlS = MySqlS & " PrezzoAcquisto = IF(PredefinitoAcquisto = 1, PrezzoAcquisto, IF(PrezzoAcquistoIvaInclusa IS NULL, Null,PrezzoAcquistoIvaInclusa / (1 + ValoreIva / 100))), "
        ' MySQL evaluates single-table UPDATE assignments from left to right, so this gross value
        ' is computed from the net value just set on the line above. When both flags are 0, the
        ' gross side is therefore rebuilt from a net value that was itself just derived from the
        ' old gross.
        MySqlS = MySqlS & " PrezzoAcquistoIvaInclusa = IF(PredefinitoAcquistoIvato = 1, PrezzoAcquistoIvaInclusa,IF(PrezzoAcquisto IS NULL, Null, PrezzoAcquisto * (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita1 = IF(PredefinitoVendita1 = 1, PrezzoVendita1, IF(PrezzoVendita1IvaInclusa IS NULL, Null,PrezzoVendita1IvaInclusa / (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita1IvaInclusa = IF(PredefinitoVendita1Ivato = 1, PrezzoVendita1IvaInclusa,IF(PrezzoVendita1 IS NULL, Null, PrezzoVendita1 * (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita2 = IF(PredefinitoVendita2 = 1, PrezzoVendita2, IF(PrezzoVendita2IvaInclusa IS NULL, Null,PrezzoVendita2IvaInclusa / (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita2IvaInclusa = IF(PredefinitoVendita2Ivato = 1, PrezzoVendita2IvaInclusa,IF(PrezzoVendita2 IS NULL, Null, PrezzoVendita2 * (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita3 = IF(PredefinitoVendita3 = 1, PrezzoVendita3, IF(PrezzoVendita3IvaInclusa IS NULL, Null,PrezzoVendita3IvaInclusa / (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita3IvaInclusa = IF(PredefinitoVendita3Ivato = 1, PrezzoVendita3IvaInclusa,IF(PrezzoVendita3 IS NULL, Null, PrezzoVendita3 * (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita4 = IF(PredefinitoVendita4 = 1, PrezzoVendita4, IF(PrezzoVendita4IvaInclusa IS NULL, Null,PrezzoVendita4IvaInclusa / (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita4IvaInclusa = IF(PredefinitoVendita4Ivato = 1, PrezzoVendita4IvaInclusa,IF(PrezzoVendita4 IS NULL, Null, PrezzoVendita4 * (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita5 = IF(PredefinitoVendita5 = 1, PrezzoVendita5, IF(PrezzoVendita5IvaInclusa IS NULL, Null,PrezzoVendita5IvaInclusa / (1 + ValoreIva / 100))), "
        MySqlS = MySqlS & " PrezzoVendita5IvaInclusa = IF(PredefinitoVendita5Ivato = 1, PrezzoVendita5IvaInclusa,IF(PrezzoVendita5 IS NULL, Null, PrezzoVendita5 * (1 + ValoreIva / 100))) "
        ' The condition restricts the update to rows with a positive Indice.
        MySqlS = MySqlS & " WHERE Indice > 0"

        MyCommand.CommandText = MySqlS
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()

    End Sub

End Module
