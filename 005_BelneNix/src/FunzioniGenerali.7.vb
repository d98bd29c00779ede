' Helpers for the rest of the program that turn numbers and flags into letters or 0/1 values and
' answer existence, activity and count questions about codes. Most of them filter the in-memory
' tables in DataSetGenericoDiAppoggio with DataTable.Select. The automezzi, documents and
' grid-sorting lookups instead run parameterised commands on the shared ConnessioneDB. Those
' functions need that connection open, and each closes its reader so the connection can run the
' next command.
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali
    ''' <summary>
    ''' Maps 1 to 78 onto letter codes in the order A..Z, then AA..AZ, then BA..BZ, so 1 gives "A",
    ''' 27 gives "AA" and 54 gives "BB". Any number outside 1 to 78, including 0 or a negative,
    ''' matches no case and returns "".
    ''' </summary>
    Public Function CorrispondenzaLetteraNumero(Numero As Int32) As String
        Dim Lettera As String = ""

        ' The case labels are strings compared against an Int32, so each label is converted to a
        ' number before matching; 28 matches "28" and returns "AB".
        Select Case Numero
            Case "1" : Lettera = "A"
            Case "2" : Lettera = "B"
            Case "3" : Lettera = "C"
            Case "4" : Lettera = "D"
            Case "5" : Lettera = "E"
            Case "6" : Lettera = "F"
            Case "7" : Lettera = "G"
            Case "8" : Lettera = "H"
            Case "9" : Lettera = "I"
            Case "10" : Lettera = "J"
            Case "11" : Lettera = "K"
            Case "12" : Lettera = "L"
            Case "13" : Lettera = "M"
            Case "14" : Lettera = "N"
            Case "15" : Lettera = "O"
            Case "16" : Lettera = "P"
            Case "17" : Lettera = "Q"
            Case "18" : Lettera = "R"
            Case "19" : Lettera = "S"
            Case "20" : Lettera = "T"
            Case "21" : Lettera = "U"
            Case "22" : Lettera = "V"
            Case "23" : Lettera = "W"
            Case "24" : Lettera = "X"
            Case "25" : Lettera = "Y"
            Case "26" : Lettera = "Z"
            Case "27" : Lettera = "AA"
            Case "28" : Lettera = "AB"
            Case "29" : Lettera = "AC"
            Case "30" : Lettera = "AD"
            Case "31" : Lettera = "AE"
            Case "32" : Lettera = "AF"
            Case "33" : Lettera = "AG"
            Case "34" : Lettera = "AH"
            Case "35" : Lettera = "AI"
            Case "36" : Lettera = "AJ"
            Case "37" : Lettera = "AK"
            Case "38" : Lettera = "AL"
            Case "39" : Lettera = "AM"
            Case "40" : Lettera = "AN"
            Case "41" : Lettera = "AO"
            Case "42" : Lettera = "AP"
            Case "43" : Lettera = "AQ"
            Case "44" : Lettera = "AR"
            Case "45" : Lettera = "AS"
            Case "46" : Lettera = "AT"
            Case "47" : Lettera = "AU"
            Case "48" : Lettera = "AV"
            Case "49" : Lettera = "AW"
            Case "50" : Lettera = "AX"
            Case "51" : Lettera = "AY"
            Case "52" : Lettera = "AZ"
            Case "53" : Lettera = "BA"
            Case "54" : Lettera = "BB"
            Case "55" : Lettera = "BC"
            Case "56" : Lettera = "BD"
            Case "57" : Lettera = "BE"
            Case "58" : Lettera = "BF"
            Case "59" : Lettera = "BG"
            Case "60" : Lettera = "BH"
            Case "61" : Lettera = "BI"
            Case "62" : Lettera = "BJ"
            Case "63" : Lettera = "BK"
            Case "64" : Lettera = "BL"
            Case "65" : Lettera = "BM"
            Case "66" : Lettera = "BN"
            Case "67" : Lettera = "BO"
            Case "68" : Lettera = "BP"
            Case "69" : Lettera = "BQ"
            Case "70" : Lettera = "BR"
            Case "71" : Lettera = "BS"
            Case "72" : Lettera = "BT"
            Case "73" : Lettera = "BU"
            Case "74" : Lettera = "BV"
            Case "75" : Lettera = "BW"
            Case "76" : Lettera = "BX"
            Case "77" : Lettera = "BY"
            Case "78" : Lettera = "BZ"
        End Select

        Return Lettera
    End Function

    ''' <summary>
    ''' Encodes a Boolean as 1 for True and 0 for False, the integer form the rest of the code
    ''' compares flag columns against.
    ''' </summary>
    Public Function ConvertiTrueFalse(Valore As Boolean) As Integer
        On Error Resume Next

        If Valore = True Then
            ConvertiTrueFalse = 1
        Else
            ConvertiTrueFalse = 0
        End If

        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Decodes a 0/1 flag back into a Boolean. Only exactly 1 gives True, so 0, 2 or -1 all give
    ''' False.
    ''' </summary>
    Public Function Converti10(Valore As Integer) As Boolean
        On Error Resume Next

        If Valore = 1 Then
            Converti10 = True
        Else
            Converti10 = False
        End If

        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Reports whether CodiceTMP exists for the kind named in CheCodice. An unrecognised CheCodice
    ''' matches no case and returns False.
    ''' </summary>
    Public Function EsistenzaCodice(CodiceTMP As String, CheCodice As String) As Boolean
        Dim Valore As Boolean = False

        Select Case CheCodice
            Case "Anagrafica"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
                If RigheSelezionate.Count > 0 Then
                    Valore = True
                Else

                End If

            Case "Dipendente"
                ' A code counts as a Dipendente only if the row also has Dipendente = 1, so an
                ' existing anagrafica that is not an employee gives False.
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "' and Dipendente = 1")
                If RigheSelezionate.Count > 0 Then
                    Valore = True
                Else

                End If

            ' Automezzi are not looked up in the in-memory dataset but queried on the database,
            ' with the code bound as a parameter.
            Case "AutomezzoAziendale"
                Dim Comando As New MySqlCommand
                Dim VariabileComando As String = "Select Indice FROM TabellaAutomezziAziendali where Codice = @Codice"
                Comando.CommandText = VariabileComando
                Comando.Parameters.AddWithValue("@Codice", CodiceTMP)
                Comando.Connection = ConnessioneDB
                Dim RR_MYSQL As MySqlDataReader = Comando.ExecuteReader

                ' Only the presence of a row matters, so the reader is never advanced before it is
                ' closed.
                If RR_MYSQL.HasRows = True Then
                    Valore = True
                End If

                RR_MYSQL.Close()


            Case "Articolo"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
                If RigheSelezionate.Count > 0 Then
                    Valore = True
                Else

                End If

        End Select

        Return Valore
    End Function



    ''' <summary>
    ''' Returns the email of the first anagrafica whose PartitaIva or CodiceFiscale matches, so a
    ''' match on either field is enough. If several rows match, only the first returned by Select is
    ''' used. No match returns "".
    ''' </summary>
    Public Function TrovaEmailAnagraficaDaPIvaCF(PIvaTMP As String, CFTMP As String) As String
        Dim TMPemail As String = ""

        Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PIvaTMP) & "' or CodiceFiscale = '" & ConvertiInStringa(CFTMP) & "'")
        If RigheSelezionate.Count > 0 Then
            For Each rigaAngrafica In RigheSelezionate
                ' Email1 is preferred. Email2 is returned whenever Email1 is empty, even if Email2
                ' is empty too.
                If rigaAngrafica("Email1").ToString() <> "" Then
                    TMPemail = rigaAngrafica("Email1").ToString()
                Else
                    TMPemail = rigaAngrafica("Email2").ToString()
                End If
                Exit For
            Next

        Else

        End If

        Return TMPemail

    End Function

    ''' <summary>
    ''' Returns the Codice of the first anagrafica with the given PartitaIva, or "" when none
    ''' matches. With duplicates, the row Select returns first wins.
    ''' </summary>
    Public Function TrovaCodiceAnagraficaDaPIva(PIvaTMP As String) As String
        Dim Valore As String = ""

        Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PIvaTMP) & "'")
        If RigheSelezionate.Count > 0 Then
            For Each rigaAngrafica In RigheSelezionate
                Valore = rigaAngrafica("Codice").ToString()
                Exit For
            Next

        Else

        End If

        Return Valore

    End Function

    ''' <summary>
    ''' Tells whether a code is flagged as active. A missing code or an unknown CheCodice returns
    ''' False, the same answer as an inactive code.
    ''' </summary>
    Public Function ControllaSeCodiceAttivo(CodiceTMP As String, CheCodice As String) As Boolean
        Dim Valore As Boolean = False

        Select Case CheCodice

            Case "Articolo"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
                If RigheSelezionate.Count > 0 Then
                    ' Only the first matching row is inspected because of the Exit For, and its
                    ' flag must equal 1 for True.
                    For Each rigaArticolo In RigheSelezionate
                        If rigaArticolo("ArticoloAttivo") = 1 Then
                            Valore = True
                        End If
                        Exit For
                    Next

                Else

                End If

            Case "Anagrafica"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
                If RigheSelezionate.Count > 0 Then
                    For Each rigaAnagrafica In RigheSelezionate
                        If rigaAnagrafica("Attiva") = 1 Then
                            Valore = True
                        End If
                        Exit For
                    Next
                Else

                End If


        End Select

        Return Valore
    End Function

    ''' <summary>
    ''' Returns True if the agent code is in use, either on at least one document or as the
    ''' CodiceAgente of some anagrafica.
    ''' </summary>
    Public Function AgenteUtilizzato(CodiceTMP As String) As Boolean
        Dim Valore As Boolean = False

        Dim Comando As New MySqlCommand
        Dim VariabileComando As String = ""
        VariabileComando = "Select Indice FROM TabellaDocumenti where CodiceAgente = @CodiceAgente"
        Comando.CommandText = VariabileComando
        Comando.Parameters.AddWithValue("@CodiceAgente", CodiceTMP)
        Comando.Connection = ConnessioneDB
        ' The documents table is checked first on the database. The in-memory anagrafiche are
        ' filtered only when no document uses the agent.
        Dim RR_MYSQL As MySqlDataReader = Comando.ExecuteReader

        If RR_MYSQL.HasRows = True Then
            RR_MYSQL.Read()
            Valore = True
        End If

        ' The reader is closed before the dataset lookup, so the shared connection is free
        ' whichever branch follows.
        RR_MYSQL.Close()

        If Valore = True Then

        Else
            Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceAgente = '" & ConvertiInStringa(CodiceTMP) & "'")
            If RigheSelezionate.Count > 0 Then
                Valore = True
            End If

        End If


        Return Valore
    End Function

    ''' <summary>
    ''' Reads the saved grid sorting for a form and grid pair. OrdinamentoColonna selects which
    ''' stored field to return: "Colonna" returns the column and "Ordinamento" returns the order.
    ''' Any other value, or no stored row, returns 0.
    ''' </summary>
    Public Function CaricaOrdinamentoGriglia(NomeForm As String, NomeGriglia As String, OrdinamentoColonna As String) As Integer
        Dim Comando As New MySqlCommand
        Dim VariabileComando As String
        Dim RR_MYSQL As MySqlDataReader
        Dim Valore As Integer = 0

        VariabileComando = "Select * from TabellaOrdinamentoGriglia where Form = @Form and Griglia = @Griglia"

        Comando.CommandText = VariabileComando
        Comando.Parameters.AddWithValue("@Form", NomeForm)
        Comando.Parameters.AddWithValue("@Griglia", NomeGriglia)
        Comando.Connection = ConnessioneDB
        RR_MYSQL = Comando.ExecuteReader()

        If RR_MYSQL.HasRows = True Then
            ' Only the first row is read, so if several rows exist for the same form and grid, the
            ' first one returned is used.
            RR_MYSQL.Read()

            If OrdinamentoColonna = "Colonna" Then
                Valore = RR_MYSQL!Colonna
            End If

            If OrdinamentoColonna = "Ordinamento" Then
                Valore = RR_MYSQL!Ordinamento
            End If

        Else
            Valore = 0

        End If

        RR_MYSQL.Close()
        Return Valore
    End Function

    ''' <summary>
    ''' Counts articles in the in-memory table. "Tutti" counts every row with a positive Indice,
    ''' "Attivi" and "Non Attivi" filter on ArticoloAttivo 1 and 0, and any other text returns 0.
    ''' </summary>
    Public Function NumeroArticoli(TipoArticoli As String) As Int64
        Dim Valore As Int64 = 0

        Select Case TipoArticoli
            Case "Tutti"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Indice > 0")
                Valore = RigheSelezionate.Count

            Case "Attivi"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("ArticoloAttivo = 1")
                Valore = RigheSelezionate.Count

            Case "Non Attivi"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("ArticoloAttivo = 0")
                Valore = RigheSelezionate.Count

        End Select

        Return Valore

    End Function

    ''' <summary>
    ''' Works like NumeroArticoli but counts anagrafiche by their Attiva flag. Valore starts at the
    ''' Int64 default of 0, so an unrecognised TipoAnagrafica returns 0.
    ''' </summary>
    Public Function NumeroAnagrafiche(TipoAnagrafica As String) As Int64
        Dim Valore As Int64

        Select Case TipoAnagrafica
            Case "Tutte"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0")
                Valore = RigheSelezionate.Count

            Case "Attive"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Attiva = 1")
                Valore = RigheSelezionate.Count

            Case "Non Attive"
                Dim RigheSelezionate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Attiva = 0")
                Valore = RigheSelezionate.Count

        End Select

        Return Valore
    End Function

    ''' <summary>
    ''' Counts documents on the database. CodiceDocumento "Tutti" drops the code filter, and Anno 0
    ''' drops the year filter, which gives four query shapes. On Error Resume Next makes any failure
    ''' return the function's default value 0 instead of raising an error.
    ''' </summary>
    Public Function NumeroDocumenti(CodiceDocumento As String, Anno As Int64) As Int64
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim VariabileComando As String = ""
        Dim RR_MYSQL As MySqlDataReader

        If CodiceDocumento <> "Tutti" Then
            If Anno = 0 Then
                VariabileComando = "Select count(*) as NumeroRecord from TabellaDocumenti WHERE CodiceDocumento = @CodiceDocumento"
            Else
                ' Anno is concatenated into the text rather than bound, so a nonzero value
                ' compares year(datadocumento) with that number. The code itself is still bound as
                ' @CodiceDocumento.
                VariabileComando = "Select count(*) as NumeroRecord from TabellaDocumenti WHERE CodiceDocumento = @CodiceDocumento and year(datadocumento) = " & Anno & " "
            End If
            ' The parameter is added only in the branches whose text contains @CodiceDocumento.
            Comando.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento)
        Else
            If Anno = 0 Then
                ' With no code and no year, the count is of every document with a positive Indice.
                VariabileComando = "Select count(*) as NumeroRecord from TabellaDocumenti WHERE Indice > 0 "
            Else
                VariabileComando = "Select count(*) as NumeroRecord from TabellaDocumenti WHERE year(datadocumento) = " & Anno & " "
            End If
        End If

        Comando.CommandText = VariabileComando
        Comando.Connection = ConnessioneDB
        RR_MYSQL = Comando.ExecuteReader()

        ' count(*) returns a single row. The DBNull check keeps the function at 0 if that value
        ' comes back null.
        If RR_MYSQL.HasRows = True Then
            RR_MYSQL.Read()

            If IsDBNull(RR_MYSQL.Item("NumeroRecord")) = False Then
                NumeroDocumenti = RR_MYSQL!NumeroRecord
            End If

        End If

        RR_MYSQL.Close()

        On Error GoTo 0
    End Function

End Module
