' Defines the controls of a printed customer/supplier record sheet and the handlers that prepare
' and release the report around its run. ReportStart shows one of two logo controls, opens
' ConnessioneDBTMP and binds a reader of the record's delivery destinations as the report's
' DataSource. It then adjusts a group header and a label from the state of F_SchedaAnagrafica.
' ReportEnd releases both logos and closes the same connection, so the reader stays usable for the
' whole run between the two events.
Partial Public Class StampaSchedaAnagrafica
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' WithEvents lets this class handle these controls' events with Handles clauses; the names
    ''' mirror the record fields each text box shows.
    ''' </summary>
    Private WithEvents TelefonoCasa As DataDynamics.ActiveReports.TextBox
    Private WithEvents TelefonoUfficio As DataDynamics.ActiveReports.TextBox
    Private WithEvents CellularePersonale As DataDynamics.ActiveReports.TextBox
    Private WithEvents CellulareUfficio As DataDynamics.ActiveReports.TextBox
    Private WithEvents Fax As DataDynamics.ActiveReports.TextBox
    Private WithEvents Email1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Email2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents SitoWeb1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents SitoWeb2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape5 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label19 As DataDynamics.ActiveReports.Label
    Private WithEvents Label20 As DataDynamics.ActiveReports.Label
    Private WithEvents Label21 As DataDynamics.ActiveReports.Label
    Private WithEvents Label22 As DataDynamics.ActiveReports.Label
    Private WithEvents Label23 As DataDynamics.ActiveReports.Label
    Private WithEvents Pagamento As DataDynamics.ActiveReports.TextBox
    Private WithEvents Sconti As DataDynamics.ActiveReports.TextBox
    Private WithEvents Listino As DataDynamics.ActiveReports.TextBox
    Private WithEvents CodiceIva As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Label24 As DataDynamics.ActiveReports.Label
    Private WithEvents Label25 As DataDynamics.ActiveReports.Label
    Private WithEvents Label26 As DataDynamics.ActiveReports.Label
    Private WithEvents BancaAgenzia As DataDynamics.ActiveReports.TextBox
    Private WithEvents IbanBic As DataDynamics.ActiveReports.TextBox
    Private WithEvents NotaBanca As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape6 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label27 As DataDynamics.ActiveReports.Label
    Private WithEvents IbanBicAssociata As DataDynamics.ActiveReports.TextBox
    Private WithEvents BancaAgenziaAssociata As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label28 As DataDynamics.ActiveReports.Label
    Private WithEvents Label29 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Hidden in ReportStart when the form's grid has no rows.
    ''' </summary>
    Private WithEvents GroupHeader5 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter5 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Label30 As DataDynamics.ActiveReports.Label
    Private WithEvents NoteFido As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label31 As DataDynamics.ActiveReports.Label
    Private WithEvents Fido As DataDynamics.ActiveReports.TextBox
    Private WithEvents RagioneSocialeDestinazione As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape7 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label32 As DataDynamics.ActiveReports.Label
    Private WithEvents IndirizzoDestinazione As DataDynamics.ActiveReports.TextBox
    Private WithEvents CapDestinazione As DataDynamics.ActiveReports.TextBox
    Private WithEvents ComuneDestinazione As DataDynamics.ActiveReports.TextBox
    Private WithEvents ProvinciaDestinazione As DataDynamics.ActiveReports.TextBox
    Private WithEvents StatoDestinazione As DataDynamics.ActiveReports.TextBox
    Private WithEvents TelefonoDestinazione As DataDynamics.ActiveReports.TextBox
    Private WithEvents Destinazione As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelDestinazionePredefinita As DataDynamics.ActiveReports.Label
    Private WithEvents DestinazionePredefinita As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape8 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label33 As DataDynamics.ActiveReports.Label
    Private WithEvents Note As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label34 As DataDynamics.ActiveReports.Label
    Private WithEvents Label35 As DataDynamics.ActiveReports.Label
    Private WithEvents PEC As DataDynamics.ActiveReports.TextBox
    Private WithEvents CodiceUfficio As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Alternative to Logo: ReportStart makes exactly one of the two visible, and ReportEnd clears
    ''' and disposes both.
    ''' </summary>
    Private WithEvents LogoFull As DataDynamics.ActiveReports.Picture

    ''' <summary>
    ''' Clears each Image before Dispose, detaching the g_LogoAzienda image assigned at ReportStart,
    ''' then closes the connection opened there and used by the bound reader.
    ''' </summary>
    Private Sub StampaPrimaNota_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()

        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Any error while assigning the logos is ignored, so the report still runs without a logo.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' With g_LogoFullAzienda True, LogoFull shows the image and Logo is hidden; with False,
        ' the opposite.
        If g_LogoFullAzienda = True Then
            LogoFull.Image = g_LogoAzienda
            LogoFull.Visible = True
            Logo.Visible = False
        Else
            Logo.Image = g_LogoAzienda
            Logo.Visible = True
            LogoFull.Visible = False
        End If
        ' Restores normal error handling, so a failure to open the connection or run the query is
        ' raised rather than skipped.
        On Error GoTo 0

        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        ' Val turns the form's Indice text into a number: "12" gives 12, "12abc" gives 12, and
        ' empty or non-numeric text gives 0. Destinations are returned sorted by their own Indice.
        sqlString = "Select * FROM TabellaDestinazioniAnagrafica where IndiceAnagrafica = " & Val(F_SchedaAnagrafica.Indice.Text) & " ORDER BY Indice "
        Dim commandDestinazione As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)

        reader = commandDestinazione.ExecuteReader()

        ' Binding the open reader makes the report read one destination row per detail pass, which
        ' is why the connection may only be closed at ReportEnd.
        Me.DataSource = reader

        ' Visibility follows the form grid's RowCount, not the query result; with 0 rows,
        ' GroupHeader5 is hidden.
        If F_SchedaAnagrafica.Griglia.RowCount = 0 Then
            GroupHeader5.Visible = False
        Else
            GroupHeader5.Visible = True
        End If

        ' Only a checked PubblicaAmministrazione changes Label35's caption; otherwise it keeps its
        ' design-time text.
        If F_SchedaAnagrafica.PubblicaAmministrazione.Checked = True Then
            Label35.Text = "CODICE UFFICIO:"
        End If


    End Sub

End Class
