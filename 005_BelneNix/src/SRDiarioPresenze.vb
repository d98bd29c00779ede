' Builds a monthly attendance report for one employee. When the report starts, it opens a MySQL
' connection and selects that employee's rows for the year and month chosen on the
' F_DiarioPresenze form. It passes the data reader straight to the report as its data source. It
' then binds the printed fields to columns of the same name and colours the day columns and their
' heading labels by weekday, using the form's Sunday and Saturday colour controls and white for
' other days. Day columns past the month's length are hidden. The connection stays open for the
' whole run and is closed in ReportEnd, while each detail row blanks a zero total as it is
' formatted.
Imports System.Data.OleDb
''' <summary>
''' Class-level fields carry the connection and reader from ReportStart to ReportEnd, because the
''' report reads its rows between those two events.
''' </summary>
Public Class SRDiarioPresenze
  ''' <summary>
  ''' Holds the SELECT text built in ReportStart.
  ''' </summary>
  Dim sqlString As String
  ''' <summary>
  ''' Forward-only reader returned by ExecuteReader and assigned as the report's DataSource; it
  ''' depends on ConnessioneDBTMP staying open while the rows are read.
  ''' </summary>
  Dim reader As MySql.Data.MySqlClient.MySqlDataReader

  ''' <summary>
  ''' Created with the report instance; ReportStart sets its connection string and opens it, and
  ''' ReportEnd closes it, so the two events work as a pair around one report run.
  ''' </summary>
  Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection

  ''' <summary>
  ''' Runs after the report has finished reading rows through reader, so closing the connection here
  ''' does not cut off data still being printed.
  ''' </summary>
  Private Sub SRDiarioPresenze_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
    ConnessioneDBTMP.Close()
  End Sub

  ''' <summary>
  ''' Runs before any section is formatted. It must open the connection and set DataSource before
  ''' the first row is read, and it applies the field bindings and day colours once for the whole
  ''' report.
  ''' </summary>
  Private Sub SRDiarioPresenze_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    ' g_StringaConnessioneDB is a global connection string that has to be set before this report
    ' runs.
    ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
    ' The connection opens here and stays open until ReportEnd, because the reader assigned below
    ' keeps reading from it while the report prints.
    ConnessioneDBTMP.Open()

    ' The employee index and the year pass through Val, which yields a number: 0 for empty or
    ' non-numeric text, and 2024 for "2024x". Only that number reaches the SQL text, while the
    ' month goes in as the @Mese parameter. ORDER BY Indice fixes the order in which detail rows
    ' print. If no rows match, the detail section has nothing to print.
    sqlString = "Select * from TabellaDiarioPresenze where IndiceDipendente = " & Val(Me.IndiceDipendente.Value) & " and Anno = " & Val(F_DiarioPresenze.Anno.Text) & " and Mese = @Mese ORDER BY TabellaDiarioPresenze.Indice "
    ' The command is bound to ConnessioneDBTMP, which is already open at this point because
    ' ExecuteReader needs an open connection.
    Dim command = New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
    ' The month value is whatever ConvertiInStringa returns for the month box text; it has to
    ' match the way Mese is stored in TabellaDiarioPresenze, or no rows come back.
    command.Parameters.AddWithValue("@Mese", ConvertiInStringa(F_DiarioPresenze.Mese.Text))
    ' While this reader is open, the MySQL connection is busy with it, so no other command can run
    ' on ConnessioneDBTMP until the report ends.
    reader = command.ExecuteReader
    ' The report engine pulls rows from the reader one at a time as it prints them.
    Me.DataSource = reader

    ' Each DataField string must equal a column name returned by SELECT *, so Tipologia, G01 to
    ' G31 and Totale have to exist as columns of TabellaDiarioPresenze.
    Me.Tipologia.DataField = "Tipologia"

    ' G01 to G31 are bound to the columns of the same names; the colouring below pairs each of
    ' them with the day of the month that carries the same number.
    Me.G01.DataField = "G01"
    Me.G02.DataField = "G02"
    Me.G03.DataField = "G03"
    Me.G04.DataField = "G04"
    Me.G05.DataField = "G05"
    Me.G06.DataField = "G06"
    Me.G07.DataField = "G07"
    Me.G08.DataField = "G08"
    Me.G09.DataField = "G09"
    Me.G10.DataField = "G10"
    Me.G11.DataField = "G11"
    Me.G12.DataField = "G12"
    Me.G13.DataField = "G13"
    Me.G14.DataField = "G14"
    Me.G15.DataField = "G15"
    Me.G16.DataField = "G16"
    Me.G17.DataField = "G17"
    Me.G18.DataField = "G18"
    Me.G19.DataField = "G19"
    Me.G20.DataField = "G20"
    Me.G21.DataField = "G21"
    Me.G22.DataField = "G22"
    Me.G23.DataField = "G23"
    Me.G24.DataField = "G24"
    Me.G25.DataField = "G25"
    Me.G26.DataField = "G26"
    Me.G27.DataField = "G27"
    Me.G28.DataField = "G28"
    Me.G29.DataField = "G29"
    Me.G30.DataField = "G30"
    Me.G31.DataField = "G31"
    ' Totale is bound here and blanked row by row in Detail1_Format when its value reads as zero.
    Me.Totale.DataField = "Totale"

    ' Each block builds the text day/month/year from the form, parses it with DateValue and tests
    ' the weekday. DateValue reads the text in the current culture's date order, so this day-first
    ' layout relies on a culture that puts the day first. For example, if day 01 of the chosen
    ' month is a Sunday, G01 and Label1 take ColoreDomenica's back colour. Day 07 of that month is
    ' then a Saturday, which gives G07 and Label7 ColoreSabato's colour.
    Select Case DateValue("01" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        ' Label1 is paired with G01, as each LabelN is paired with the G control of the same
        ' number, so a column and its header share one colour.
        Me.G01.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label1.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G01.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label1.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      ' Weekdays are set to white explicitly rather than left at the designer colour, so each of
      ' these day columns ends up either white or one of the two weekend colours.
      Case Else
        Me.G01.BackColor = Color.White
        Me.Label1.BackColor = Color.White
    End Select

    ' Days 02 to 27 repeat the same test with their own control and label pair. Days 1 to 27 exist
    ' in every month, so these blocks run unconditionally and DateValue is never given a day the
    ' month lacks.
    Select Case DateValue("02" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G02.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label2.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G02.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label2.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G02.BackColor = Color.White
        Me.Label2.BackColor = Color.White
    End Select

    Select Case DateValue("03" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G03.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label3.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G03.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label3.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G03.BackColor = Color.White
        Me.Label3.BackColor = Color.White
    End Select

    Select Case DateValue("04" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G04.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label4.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G04.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label4.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G04.BackColor = Color.White
        Me.Label4.BackColor = Color.White
    End Select

    Select Case DateValue("05" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G05.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label5.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G05.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label5.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G05.BackColor = Color.White
        Me.Label5.BackColor = Color.White
    End Select

    Select Case DateValue("06" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G06.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label6.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G06.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label6.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G06.BackColor = Color.White
        Me.Label6.BackColor = Color.White
    End Select

    Select Case DateValue("07" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G07.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label7.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G07.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label7.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G07.BackColor = Color.White
        Me.Label7.BackColor = Color.White
    End Select

    Select Case DateValue("08" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G08.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label8.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G08.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label8.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G08.BackColor = Color.White
        Me.Label8.BackColor = Color.White
    End Select

    Select Case DateValue("09" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G09.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label9.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G09.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label9.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G09.BackColor = Color.White
        Me.Label9.BackColor = Color.White
    End Select

    ' A change to the weekend colouring has to be repeated in every one of these blocks, including
    ' the ones nested inside the month-length switch below, or some days will be coloured
    ' differently from the rest.
    Select Case DateValue("10" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G10.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label10.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G10.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label10.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G10.BackColor = Color.White
        Me.Label10.BackColor = Color.White
    End Select

    Select Case DateValue("11" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G11.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label11.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G11.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label11.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G11.BackColor = Color.White
        Me.Label11.BackColor = Color.White
    End Select

    Select Case DateValue("12" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G12.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label12.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G12.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label12.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G12.BackColor = Color.White
        Me.Label12.BackColor = Color.White
    End Select

    Select Case DateValue("13" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G13.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label13.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G13.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label13.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G13.BackColor = Color.White
        Me.Label13.BackColor = Color.White
    End Select

    Select Case DateValue("14" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G14.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label14.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G14.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label14.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G14.BackColor = Color.White
        Me.Label14.BackColor = Color.White
    End Select

    Select Case DateValue("15" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G15.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label15.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G15.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label15.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G15.BackColor = Color.White
        Me.Label15.BackColor = Color.White
    End Select

    Select Case DateValue("16" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G16.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label16.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G16.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label16.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G16.BackColor = Color.White
        Me.Label16.BackColor = Color.White
    End Select

    Select Case DateValue("17" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G17.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label17.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G17.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label17.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G17.BackColor = Color.White
        Me.Label17.BackColor = Color.White
    End Select

    Select Case DateValue("18" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G18.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label18.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G18.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label18.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G18.BackColor = Color.White
        Me.Label18.BackColor = Color.White
    End Select

    Select Case DateValue("19" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G19.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label19.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G19.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label19.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G19.BackColor = Color.White
        Me.Label19.BackColor = Color.White
    End Select

    Select Case DateValue("20" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G20.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label20.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G20.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label20.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G20.BackColor = Color.White
        Me.Label20.BackColor = Color.White
    End Select

    Select Case DateValue("21" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G21.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label21.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G21.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label21.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G21.BackColor = Color.White
        Me.Label21.BackColor = Color.White
    End Select

    Select Case DateValue("22" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G22.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label22.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G22.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label22.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G22.BackColor = Color.White
        Me.Label22.BackColor = Color.White
    End Select

    Select Case DateValue("23" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G23.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label23.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G23.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label23.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G23.BackColor = Color.White
        Me.Label23.BackColor = Color.White
    End Select

    Select Case DateValue("24" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G24.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label24.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G24.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label24.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G24.BackColor = Color.White
        Me.Label24.BackColor = Color.White
    End Select

    Select Case DateValue("25" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G25.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label25.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G25.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label25.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G25.BackColor = Color.White
        Me.Label25.BackColor = Color.White
    End Select

    Select Case DateValue("26" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G26.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label26.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G26.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label26.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G26.BackColor = Color.White
        Me.Label26.BackColor = Color.White
    End Select

    Select Case DateValue("27" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
      Case DayOfWeek.Sunday
        Me.G27.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
        Me.Label27.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
      Case DayOfWeek.Saturday
        Me.G27.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
        Me.Label27.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
      Case Else
        Me.G27.BackColor = Color.White
        Me.Label27.BackColor = Color.White
    End Select

    ' Days 28 to 31 are coloured only inside this switch, because DateValue raises an error for a
    ' date such as 31/04 that does not exist. GiorniMese's result minus 28 picks the branch: a
    ' 30-day month gives 30 - 28 = 2, so Case 2 colours days 28 to 30 and hides G31 and Label31. A
    ' result outside 0 to 3 matches no case, which leaves those four columns with their designer
    ' colour and visibility.
    Select Case GiorniMese(ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text), Val(F_DiarioPresenze.Anno.Text)) - 28
      ' Result 0 colours day 28 and hides the controls and labels for days 29, 30 and 31.
      Case 0
        ' il mese è di 28 giorni

        Select Case DateValue("28" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G28.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label28.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G28.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label28.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G28.BackColor = Color.White
            Me.Label28.BackColor = Color.White
        End Select

        ' The value control and its heading label are hidden together so the column and its header
        ' stay in step; nothing in this handler sets Visible back to True.
        Me.G29.Visible = False
        Me.Label29.Visible = False

        Me.G30.Visible = False
        Me.Label30.Visible = False

        Me.G31.Visible = False
        Me.Label31.Visible = False


      ' Result 1 colours days 28 and 29 and hides only the 30 and 31 columns.
      Case 1
        ' il mese è di 29 giorni

        Select Case DateValue("28" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G28.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label28.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G28.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label28.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G28.BackColor = Color.White
            Me.Label28.BackColor = Color.White
        End Select

        ' Day 29 is parsed only in branches where the month reaches 29 days, so a 28-day month
        ' never builds an invalid date here.
        Select Case DateValue("29" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G29.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label29.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G29.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label29.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G29.BackColor = Color.White
            Me.Label29.BackColor = Color.White
        End Select

        Me.G30.Visible = False
        Me.Label30.Visible = False

        Me.G31.Visible = False
        Me.Label31.Visible = False

      ' Result 2 colours days 28 to 30, and day 31 is the only column hidden.
      Case 2
        ' il mese è di 30 giorni

        Select Case DateValue("28" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G28.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label28.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G28.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label28.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G28.BackColor = Color.White
            Me.Label28.BackColor = Color.White
        End Select

        Select Case DateValue("29" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G29.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label29.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G29.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label29.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G29.BackColor = Color.White
            Me.Label29.BackColor = Color.White
        End Select

        Select Case DateValue("30" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G30.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label30.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G30.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label30.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G30.BackColor = Color.White
            Me.Label30.BackColor = Color.White
        End Select

        Me.G31.Visible = False
        Me.Label31.Visible = False

      ' Result 3 colours all four trailing days and hides nothing.
      Case 3
        ' il mese è di 31 giorni

        Select Case DateValue("28" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G28.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label28.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G28.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label28.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G28.BackColor = Color.White
            Me.Label28.BackColor = Color.White
        End Select

        Select Case DateValue("29" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G29.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label29.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G29.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label29.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G29.BackColor = Color.White
            Me.Label29.BackColor = Color.White
        End Select

        Select Case DateValue("30" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G30.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label30.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G30.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label30.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G30.BackColor = Color.White
            Me.Label30.BackColor = Color.White
        End Select

        ' Day 31 is parsed only in this branch, the one case where GiorniMese reports a 31-day
        ' month.
        Select Case DateValue("31" & "/" & ConvertiMeseInNumero(F_DiarioPresenze.Mese.Text) & "/" & Val(F_DiarioPresenze.Anno.Text)).DayOfWeek
          Case DayOfWeek.Sunday
            Me.G31.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
            Me.Label31.BackColor = F_DiarioPresenze.ColoreDomenica.BackColor
          Case DayOfWeek.Saturday
            Me.G31.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
            Me.Label31.BackColor = F_DiarioPresenze.ColoreSabato.BackColor
          Case Else
            Me.G31.BackColor = Color.White
            Me.Label31.BackColor = Color.White
        End Select

    End Select

  End Sub

  ''' <summary>
  ''' The page header's Format event is handled with no code, so that section prints as laid out in
  ''' the designer.
  ''' </summary>
  Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

  End Sub

  ''' <summary>
  ''' Runs for each detail row after its bound values are filled in. A Totale text that
  ''' ConvertiInNumero turns into 0 is replaced by an empty string, so a zero total prints as a
  ''' blank cell instead of 0. Empty text stays empty either way.
  ''' </summary>
  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    If ConvertiInNumero(Me.Totale.Text) = 0 Then Me.Totale.Text = ""
  End Sub

  ''' <summary>
  ''' The page footer's Format handler holds no code, so the footer prints as designed.
  ''' </summary>
  Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

  End Sub

  ''' <summary>
  ''' The group footer's Format handler is likewise empty, so its section prints as designed.
  ''' </summary>
  Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

  End Sub

End Class
