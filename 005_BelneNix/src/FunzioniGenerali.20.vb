' Recomputes article stock and ordered quantities from the movements table and writes them back to
' the articles table, and answers lot and registry lookups. Lot and registry lookups filter tables
' already loaded into DataSetGenericoDiAppoggio, so TabellaLotti and TabellaAnagrafiche must be
' loaded before these functions are called. The stock refresh and the lot-usage query run on the
' shared ConnessioneDB, and the refresh refills the shared DataTableArticoliDaRiallineare on every
' call. The rest are small helpers: ASCII-code strings, a process check, folder icon setup through
' desktop.ini, and byte-unit conversions.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Math
Imports ActiveReports
Imports ActiveReports.Document
Imports System.IO
Imports System.Security.Cryptography
Imports zxing

Partial Module FunzioniGenerali

  ''' <summary>
  ''' Works in two phases. One query reads totals for one warehouse into
  ''' DataTableArticoliDaRiallineare and the reader is closed. The rows are then turned into UPDATE
  ''' statements, which run in batches of 300 on the same command object.
  ''' </summary>
  Public Sub RiallineaGiacenzeGruppoArticoli(ByVal CodiceMagazzinoTMP As String)
    Dim TotMagCarTMP As Double
    Dim TotMagScaTMP As Double
    Dim TotMagImpTMP As Double
    Dim TotGenCarTMP As Double
    Dim TotGenScaTMP As Double
    Dim TotGenImpTMP As Double
    Dim OrdinatiPerClienteTMP As Double
    Dim OrdinatiAFornitoreTMP As Double
    Dim ComandoTMP As New MySqlCommand
    ' The shared table loses its schema and rows on each call, so it holds only the last warehouse
    ' processed.
    DataTableArticoliDaRiallineare.Columns.Clear()
    DataTableArticoliDaRiallineare.TableName = "ArticoliDaRiallineare"
    ' Every column is String. The numeric sums are stored as text and converted back to Double
    ' when they are assigned in the loop.
    DataTableArticoliDaRiallineare.Columns.Add("Codice", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("CodiceMagazzino", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoCarico", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoScarico", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoImpegnati", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoOrdinatiPerCliente", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoOrdinatiAFornitore", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleCarico", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleScarico", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleImpegnati", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleOrdinatiPerCliente", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleOrdinatiAFornitore", Type.GetType("System.String"))
    DataTableArticoliDaRiallineare.Rows.Clear()
    Dim CodiceArticoloTMP As String
    Dim IndiceArticoloTMP As Integer
    Dim GiacenzaTMP As Double
    Dim GiacenzaMagazzinoTMP As Double
    Dim IndiceContatoreDataTable As Integer
    Dim IndiceContatoreApp As Integer
    Dim ImpegnatoArticoloTMP As Double
    Dim ImpegnatoMagazzinoTMP As Double
    Dim Comando As String

    ' The outer aggregation groups by article and warehouse, and HAVING keeps only the requested
    ' warehouse. The derived TotaleGenerale gives the same sums per article across all warehouses.
    ' Both parts include only articles flagged RiallineaGiacenzePerCloud = 1. For ordered
    ' quantities, TotaleEvasi is subtracted only on rows where the ordered value is above zero.
    ' Example: rows with OrdinaPerCliente 10 and TotaleEvasi 4, plus 5 with TotaleEvasi Null, give
    ' 15 - 4 = 11.
    Comando = "Select MIN(TabellaMovimentiArticoli.Codice) as Codice, MIN(CodiceMagazzino) as CodiceMagazzino, SUM(Carica) as TotaleMagazzinoCarico, SUM(Scarica) as TotaleMagazzinoScarico, SUM(Impegna) as TotaleMagazzinoImpegnati,SUM(CASE WHEN OrdinaPerCliente IS NULL THEN 0 ELSE OrdinaPerCliente END) - SUM(CASE WHEN OrdinaPerCliente > 0 THEN (CASE WHEN TotaleEvasi IS NULL THEN 0 ELSE TotaleEvasi END) ELSE 0 END) as TotaleMagazzinoOrdinatiPerCliente, SUM(CASE WHEN OrdinaAFornitore IS NULL THEN 0 ELSE OrdinaAFornitore END) - SUM(CASE WHEN OrdinaAFornitore > 0 THEN (CASE WHEN TotaleEvasi IS NULL THEN 0 ELSE TotaleEvasi END) ELSE 0 END) as TotaleMagazzinoOrdinatiAFornitore, TotaleGenerale.TotaleCarico as TotaleGeneraleCarico, TotaleGenerale.TotaleScarico as TotaleGeneraleScarico, TotaleGenerale.TotaleImpegnati as TotaleGeneraleImpegnati, TotaleGenerale.TotaleOrdinatiPerCliente as TotaleGeneraleOrdinatiPerCliente, TotaleGenerale.TotaleOrdinatiAFornitore as TotaleGeneraleOrdinatiAFornitore From TabellaMovimentiArticoli INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaMovimentiArticoli.Codice, (Select MIN(TabellaMovimentiArticoli.Codice) as Codice, SUM(Carica) as TotaleCarico, SUM(Scarica) as TotaleScarico, SUM(Impegna) as TotaleImpegnati,SUM(CASE WHEN OrdinaPerCliente IS NULL THEN 0 ELSE OrdinaPerCliente END) - SUM(CASE WHEN OrdinaPerCliente > 0 THEN (CASE WHEN TotaleEvasi IS NULL THEN 0 ELSE TotaleEvasi END) ELSE 0 END) as TotaleOrdinatiPerCliente, SUM(CASE WHEN OrdinaAFornitore IS NULL THEN 0 ELSE OrdinaAFornitore END) - SUM(CASE WHEN OrdinaAFornitore > 0 THEN (CASE WHEN TotaleEvasi IS NULL THEN 0 ELSE TotaleEvasi END) ELSE 0 END) as TotaleOrdinatiAFornitore From TabellaMovimentiArticoli INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaMovimentiArticoli.Codice where TabellaArticoli.RiallineaGiacenzePerCloud = 1 GROUP BY TabellaMovimentiArticoli.Codice) as TotaleGenerale where TabellaArticoli.RiallineaGiacenzePerCloud = 1 and TotaleGenerale.Codice = TabellaArticoli.Codice GROUP BY TabellaMovimentiArticoli.Codice, TabellaMovimentiArticoli.CodiceMagazzino HAVING CodiceMagazzino = @CodiceMagazzino"

    ComandoTMP.CommandText = Comando
    ComandoTMP.Connection = ConnessioneDB
    ComandoTMP.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzinoTMP)
    ' The reader must be closed before the connection runs the UPDATE batches, because a MySQL
    ' connection allows only one open reader.
    Dim ReadPrendiCodice As MySqlDataReader = ComandoTMP.ExecuteReader
    If ReadPrendiCodice.HasRows = True Then
      While ReadPrendiCodice.Read
        DataTableArticoliDaRiallineare.Rows.Add(ReadPrendiCodice("Codice"), ReadPrendiCodice("CodiceMagazzino"), ReadPrendiCodice("TotaleMagazzinoCarico"), ReadPrendiCodice("TotaleMagazzinoScarico"), ReadPrendiCodice("TotaleMagazzinoImpegnati"), ReadPrendiCodice("TotaleMagazzinoOrdinatiPerCliente"), ReadPrendiCodice("TotaleMagazzinoOrdinatiAFornitore"), ReadPrendiCodice("TotaleGeneraleCarico"), ReadPrendiCodice("TotaleGeneraleScarico"), ReadPrendiCodice("TotaleGeneraleImpegnati"), ReadPrendiCodice("TotaleGeneraleOrdinatiPerCliente"), ReadPrendiCodice("TotaleGeneraleOrdinatiAFornitore"))
      End While
    End If
    ReadPrendiCodice.Close()
    ' The command is reused for the updates, so @CodiceMagazzino is removed before the @CodiceN
    ' parameters are added.
    ComandoTMP.Parameters.Clear()
    TotGenCarTMP = 0
    TotGenScaTMP = 0
    TotGenImpTMP = 0
    TotMagCarTMP = 0
    TotMagScaTMP = 0
    TotMagImpTMP = 0
    OrdinatiAFornitoreTMP = 0
    OrdinatiPerClienteTMP = 0
    GiacenzaTMP = 0
    GiacenzaMagazzinoTMP = 0
    CodiceArticoloTMP = ""
    IndiceContatoreDataTable = 0
    IndiceContatoreApp = 0
    Comando = ""
    For IndiceArticoloTMP = 0 To DataTableArticoliDaRiallineare.Rows.Count - 1
      CodiceArticoloTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("Codice")
      ' SUM returns Null when every summed value is Null, so each total falls back to 0.
      If IsDBNull(DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleCarico")) = False Then TotGenCarTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleCarico") Else TotGenCarTMP = 0
      If IsDBNull(DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleScarico")) = False Then TotGenScaTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleScarico") Else TotGenScaTMP = 0
      If IsDBNull(DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleImpegnati")) = False Then TotGenImpTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleImpegnati") Else TotGenImpTMP = 0
      If IsDBNull(DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleOrdinatiPerCliente")) = False Then OrdinatiPerClienteTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleOrdinatiPerCliente") Else OrdinatiPerClienteTMP = 0
      If IsDBNull(DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleOrdinatiAFornitore")) = False Then OrdinatiAFornitoreTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleGeneraleOrdinatiAFornitore") Else OrdinatiAFornitoreTMP = 0

      If IsDBNull(DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleMagazzinoCarico")) = False Then TotMagCarTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleMagazzinoCarico") Else TotMagCarTMP = 0
      If IsDBNull(DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleMagazzinoScarico")) = False Then TotMagScaTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleMagazzinoScarico") Else TotMagScaTMP = 0
      If IsDBNull(DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleMagazzinoImpegnati")) = False Then TotMagImpTMP = DataTableArticoliDaRiallineare.Rows(IndiceArticoloTMP)("TotaleMagazzinoImpegnati") Else TotMagImpTMP = 0

      ' When committed quantities are managed, they are also subtracted. Example: carico 100,
      ' scarico 30, impegnati 10 gives 60, or 70 without. FormatNumber rounds to g_DecimaliQta and
      ' the result is converted back to Double.
      If g_GestioneImpegnato = True Then
        GiacenzaTMP = FormatNumber(TotGenCarTMP - TotGenScaTMP - TotGenImpTMP, g_DecimaliQta)
        GiacenzaMagazzinoTMP = FormatNumber(TotMagCarTMP - TotMagScaTMP - TotMagImpTMP, g_DecimaliQta)
      Else
        GiacenzaTMP = FormatNumber(TotGenCarTMP - TotGenScaTMP, g_DecimaliQta)
        GiacenzaMagazzinoTMP = FormatNumber(TotMagCarTMP - TotMagScaTMP, g_DecimaliQta)
      End If

      ' Statements are appended into one multi-statement text and sent once per batch.
      Comando = Comando & "UPDATE TabellaArticoli SET "
      ' A zero result is written as Null, not 0. Str always uses a period as the decimal
      ' separator, so the SQL text does not depend on the regional settings.
      If GiacenzaTMP <> 0 Then
        Comando = Comando & "Qta = " & Str(GiacenzaTMP) & ", "
      Else
        Comando = Comando & "Qta = Null, "
      End If

      If GiacenzaMagazzinoTMP <> 0 Then
        ' The column name is built from the warehouse code. Code "2" targets QtaMagazzino2, so the
        ' code must match an existing column suffix.
        Comando = Comando & "QtaMagazzino" & CodiceMagazzinoTMP & " = " & Str(GiacenzaMagazzinoTMP) & ", "
      Else
        Comando = Comando & "QtaMagazzino" & CodiceMagazzinoTMP & " = Null, "
      End If

      ' The ordered quantities written come from the all-warehouse totals, not the per-warehouse
      ' ones.
      If OrdinatiPerClienteTMP <> 0 Then
        Comando = Comando & "OrdinatiPerCliente = " & Str(OrdinatiPerClienteTMP) & ", "
      Else
        Comando = Comando & "OrdinatiPerCliente = Null, "
      End If
      If OrdinatiAFornitoreTMP <> 0 Then
        Comando = Comando & "OrdinatiAFornitore = " & Str(OrdinatiAFornitoreTMP) & " "
      Else
        Comando = Comando & "OrdinatiAFornitore = Null "
      End If
      ' Parameter names carry the row index (@Codice0, @Codice1, …), so they stay unique inside
      ' one batch text.
      Comando = Comando & " WHERE Codice = @Codice" & IndiceArticoloTMP & "; "
      ComandoTMP.Parameters.AddWithValue("@Codice" & IndiceArticoloTMP, CodiceArticoloTMP)

      ' IndiceContatoreApp counts all rows processed so far. IndiceContatoreDataTable counts only
      ' the rows in the current batch and is reset after each execution.
      IndiceContatoreApp = IndiceContatoreApp + 1
      IndiceContatoreDataTable = IndiceContatoreDataTable + 1
      ' Every 300th row sends the accumulated statements and their parameters, then starts a new
      ' batch.
      If IndiceContatoreApp Mod 300 = 0 Then
        ComandoTMP.CommandText = Comando
        ComandoTMP.Connection = ConnessioneDB
        ComandoTMP.ExecuteNonQuery()
        ComandoTMP.Parameters.Clear()
        ComandoTMP.Dispose()
        Comando = ""
        IndiceContatoreDataTable = 0
      ElseIf IndiceContatoreApp > Val(DataTableArticoliDaRiallineare.Rows.Count) - Val(DataTableArticoliDaRiallineare.Rows.Count) Mod 300 And IndiceContatoreDataTable = Val(DataTableArticoliDaRiallineare.Rows.Count) Mod 300 Then
        ComandoTMP.CommandText = Comando
        ComandoTMP.Connection = ConnessioneDB
        ComandoTMP.ExecuteNonQuery()
        ComandoTMP.Parameters.Clear()
        ComandoTMP.Dispose()
        Comando = ""
        IndiceContatoreDataTable = 0
      End If

    Next

  End Sub

  ''' <summary>
  ''' Returns True when at least one cached lot row is associated with the given article code.
  ''' </summary>
  Public Function ArticoloConLotti(ByVal CodiceTMP As String) As Boolean
    Dim AppDataRow() As DataRow
    Dim Appodv As Boolean = False
    ' The code passes through ConvertiInStringa before it is placed inside the quoted
    ' DataTable.Select filter.
    AppDataRow = DataSetGenericoDiAppoggio.Tables("TabellaLotti").Select("CodiceArticoloAssociato = '" & ConvertiInStringa(CodiceTMP) & "'")
    If AppDataRow.Count > 0 Then
      Appodv = True
    End If
    ArticoloConLotti = Appodv
  End Function
  ''' <summary>
  ''' Returns the associated article code of the first lot row found, or an empty string when the
  ''' lot is not cached.
  ''' </summary>
  Public Function TrovaCodiceArticoloLotto(ByVal LottoTMP As String) As String
    Dim AppDataRow() As DataRow
    Dim Appodv As String = ""
    AppDataRow = DataSetGenericoDiAppoggio.Tables("TabellaLotti").Select("NumeroLotto = '" & ConvertiInStringa(LottoTMP) & "'")
    If AppDataRow.Count > 0 Then
      For Each riga As DataRow In AppDataRow
        Appodv = riga("CodiceArticoloAssociato")
        Exit For
      Next
    End If
    TrovaCodiceArticoloLotto = Appodv
  End Function
  ''' <summary>
  ''' Only the first row matching the lot number is checked. The checks run in this order:
  ''' NonAttivo, Scaduto, AppartenenteAdAltroArticolo by index, then by code, otherwise Valido. No
  ''' matching row gives NonTrovato.
  ''' </summary>
  Public Function ControllaNumeroLotto(ByVal LottoTMP As String, ByVal IndiceArticoloTMP As Long, ByVal CodiceArticoloTMP As String, ByVal DataDaConfrontare As String) As String
    Dim AppDataRow() As DataRow
    Dim Appodv As String = ""
    AppDataRow = DataSetGenericoDiAppoggio.Tables("TabellaLotti").Select("NumeroLotto = '" & ConvertiInStringa(LottoTMP) & "'")
    If AppDataRow.Count > 0 Then
      For Each riga As DataRow In AppDataRow
        ' Active state is tested first, so a lot that is both inactive and expired reports
        ' NonAttivo.
        If riga("Attivo") = 0 Then
          Appodv = "NonAttivo"
          Exit For
        End If
        If Not IsDBNull(riga("ScadenzaLotto")) Then
          ' The expiry is compared with DataDaConfrontare when it parses as a date, otherwise with
          ' today. The test is strictly earlier, so a lot that expires on the comparison date is
          ' still valid.
          If IsDate(DataDaConfrontare) = True Then
            If DateValue(riga("ScadenzaLotto")) < DateValue(DataDaConfrontare) Then
              Appodv = "Scaduto"
              Exit For
            End If
          Else
            If DateValue(riga("ScadenzaLotto")) < DateValue(Now.Date) Then
              Appodv = "Scaduto"
              Exit For
            End If
          End If
        End If
        ' A zero index or an empty code skips the matching article check.
        If IndiceArticoloTMP <> 0 Then
          If riga("IndiceArticoloAssociato") <> IndiceArticoloTMP Then
            Appodv = "AppartenenteAdAltroArticolo"
            Exit For
          End If
        End If
        If CodiceArticoloTMP <> "" Then
          If riga("CodiceArticoloAssociato") <> CodiceArticoloTMP Then
            Appodv = "AppartenenteAdAltroArticolo"
            Exit For
          End If
        End If
        Appodv = "Valido"
        Exit For
      Next
    Else
      Appodv = "NonTrovato"
    End If
    ControllaNumeroLotto = Appodv
  End Function
  ''' <summary>
  ''' Returns the first matching lot's expiry as text, converted from DateValue with the current
  ''' culture. Returns an empty string when the value is not recognised by IsDateCris or the lot is
  ''' missing.
  ''' </summary>
  Public Function TrovaScadenzaNumeroLotto(ByVal LottoTMP As String) As String
    Dim AppDataRow() As DataRow
    Dim Appodv As String = ""
    AppDataRow = DataSetGenericoDiAppoggio.Tables("TabellaLotti").Select("NumeroLotto = '" & ConvertiInStringa(LottoTMP) & "'")
    If AppDataRow.Count > 0 Then
      For Each riga As DataRow In AppDataRow
        If IsDateCris(riga("ScadenzaLotto").ToString) = True Then
          Appodv = DateValue(riga("ScadenzaLotto").ToString)
        End If
        Exit For
      Next
    End If
    TrovaScadenzaNumeroLotto = Appodv
  End Function
  ''' <summary>
  ''' Queries the live movements table, not the cache. It returns True if any movement row carries
  ''' this lot number. It also overwrites the shared g_Comando text.
  ''' </summary>
  Public Function LottoInseritoInDocumenti(ByVal NumeroLottoTMP As String) As Boolean
    Dim ComandoTMP As New MySqlCommand
    Dim Appodv As Boolean = False
    g_Comando = "Select Indice from TabellaMovimentiArticoli where NumeroLotto = @NumeroLotto "
    ComandoTMP.CommandText = g_Comando
    ComandoTMP.Connection = ConnessioneDB
    ComandoTMP.Parameters.AddWithValue("@NumeroLotto", NumeroLottoTMP)
    Dim Read As MySqlDataReader = ComandoTMP.ExecuteReader
    If Read.HasRows = True Then
      Read.Read()
      Appodv = True
    End If
    Read.Close()
    LottoInseritoInDocumenti = Appodv
  End Function

  ''' <summary>
  ''' Classifies the first matching registry row by its Cliente/Fornitore flags. Only 0/1
  ''' combinations are handled, so any other value leaves an empty result, the same as when the code
  ''' is not found.
  ''' </summary>
  Public Function TrovaTipoAnagrafica(ByVal CodiceAnagrafica As String) As String
    Dim AppDataRow() As DataRow
    Dim Appodv As String = ""
    AppDataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica) & "'")
    If AppDataRow.Count > 0 Then
      For Each riga As DataRow In AppDataRow
        If Val(riga("Cliente")) = 1 And Val(riga("Fornitore")) = 0 Then
          Appodv = "Cliente"
        End If
        If Val(riga("Cliente")) = 0 And Val(riga("Fornitore")) = 1 Then
          Appodv = "Fornitore"
        End If
        If Val(riga("Cliente")) = 1 And Val(riga("Fornitore")) = 1 Then
          Appodv = "ClienteFornitore"
        End If
        If Val(riga("Cliente")) = 0 And Val(riga("Fornitore")) = 0 Then
          Appodv = ""
        End If
        Exit For
      Next
    End If
    TrovaTipoAnagrafica = Appodv
  End Function

  ''' <summary>
  ''' Concatenates each character's decimal code with no separator, so "AB" becomes "6566". Codes of
  ''' different lengths make the result ambiguous to split back.
  ''' </summary>
  Public Function StringaToASC(ByVal StringaTMP As String) As String
    Dim AppDecodNum, AppDecodLett As String
    Dim i As Integer

    AppDecodNum = ""
    AppDecodLett = ""

    For i = 1 To Len(StringaTMP)
      AppDecodNum = Asc(Mid(StringaTMP, i, 1))
      AppDecodLett = AppDecodLett & AppDecodNum
    Next

    StringaToASC = AppDecodLett
  End Function

  ''' <summary>
  ''' Looks for processes with this name on the local machine. GetProcessesByName expects the name
  ''' without the .exe extension.
  ''' </summary>
  Public Function ControllaSeProcessoAttivo(ByVal NomeExeTMP As String) As Boolean
    Dim p As Process()
    p = Process.GetProcessesByName(NomeExeTMP, My.Computer.Name)
    If p.Length > 0 Then
      ControllaSeProcessoAttivo = True
    Else
      ControllaSeProcessoAttivo = False
    End If
  End Function

  ''' <summary>
  ''' Gives the database folder a custom icon. It removes the old icona-database.ico, copies
  ''' iconadatabase.ico from the application folder if missing, writes the desktop.ini icon keys and
  ''' sets the attributes. On Error Resume Next skips any failing step silently, such as a missing
  ''' Configurazioni.ini.
  ''' </summary>
  Public Sub ImpostaIconaDatabase(ByVal CartellaTMP As String, ByVal NomeDatabaseTMP As String)
    On Error Resume Next
    If NomeDatabaseTMP = "" Then
      Exit Sub
    End If
    If System.IO.File.Exists(CartellaTMP & "\" & NomeDatabaseTMP & "\icona-database.ico") = True Then
      System.IO.File.Delete(CartellaTMP & "\" & NomeDatabaseTMP & "\icona-database.ico")
    End If
    If System.IO.File.Exists(CartellaTMP & "\" & NomeDatabaseTMP & "\iconadatabase.ico") = False Then
      FileCopy(Application.StartupPath & "\iconadatabase.ico", CartellaTMP & "\" & NomeDatabaseTMP & "\iconadatabase.ico")
    End If
    ScriviSuIni(CartellaTMP & "\" & NomeDatabaseTMP & "\desktop.ini", ".ShellClassInfo", "IconResource", "iconadatabase.ico,0", False)
    ScriviSuIni(CartellaTMP & "\" & NomeDatabaseTMP & "\desktop.ini", ".ShellClassInfo", "IconIndex", "0", False)
    ScriviSuIni(CartellaTMP & "\" & NomeDatabaseTMP & "\desktop.ini", ".ShellClassInfo", "IconFile", "iconadatabase.ico", False)
    System.IO.File.SetAttributes(CartellaTMP & "\" & NomeDatabaseTMP & "\iconadatabase.ico", IO.FileAttributes.Hidden)
    System.IO.File.SetAttributes(CartellaTMP & "\" & NomeDatabaseTMP & "\desktop.ini", IO.FileAttributes.Hidden Or IO.FileAttributes.System)
    ' Explorer reads desktop.ini only in folders marked System. This call replaces the folder's
    ' attributes with System alone.
    System.IO.File.SetAttributes(CartellaTMP & "\" & NomeDatabaseTMP & "\", IO.FileAttributes.System)
    System.IO.File.SetAttributes(CartellaTMP & "\" & NomeDatabaseTMP & "\Configurazioni.ini", IO.FileAttributes.Hidden)
    On Error GoTo 0
  End Sub

  ''' <summary>
  ''' Divides by 1,048,576 and rounds to two decimals, so 5,767,168 bytes gives 5.5.
  ''' </summary>
  Public Function ConvertiByteinMB(ByVal ByteTMP As Double) As Double
    ConvertiByteinMB = FormatNumber(ByteTMP / (1024 * 1024), 2)
  End Function

  ''' <summary>
  ''' Divides by 1024 and rounds to two decimals, so 1536 bytes gives 1.5.
  ''' </summary>
  Public Function ConvertiByteinKB(ByVal ByteTMP As Double) As Double
    ConvertiByteinKB = FormatNumber(ByteTMP / (1024), 2)
  End Function

  ''' <summary>
  ''' Divides by 1024 and rounds to two decimals, so 2560 MB gives 2.5.
  ''' </summary>
  Public Function ConvertiMBinGB(ByVal MBTMP As Double) As Double
    ConvertiMBinGB = FormatNumber(MBTMP / 1024, 2)
  End Function

End Module
