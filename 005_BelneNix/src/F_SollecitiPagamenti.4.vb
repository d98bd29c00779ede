' Drives the payment-reminder form: it loads a reminder template from MySQL into the Corpo
' rich-text editor, lets the user pick a customer by code or by name, and expands the template's
' placeholders into CorpoDaInviare. Visible combos are paired with hidden key combos filled in the
' same order (Nome with Indice, RagioneSociale with IndiceAnagrafica), so a selected position in
' one reads the key at the same position in the other. Queries share the g_Comando string and the
' ConnessioneDB connection, and each reader is closed before the next command runs on that
' connection. PreparaCorpoDaInviare depends on CreaDettaglioScadenze filling IndiceAnagraficaTMP,
' RagioneSocialeAnagraficaTMP and LeScadenzeFannoParteDellaStessaAnagrafica before the
' customer-name placeholder is replaced. The toolbar handlers change Corpo's formatting and then
' resync the toolbar buttons.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class F_SollecitiPagamenti
    Inherits System.Windows.Forms.Form

#Region "Modello Sollecito"

    ''' <summary>
    ''' Loads the template whose key is in Indice.Text; Val turns empty or non-numeric text into 0.
    ''' When no row matches, every field keeps its previous value.
    ''' </summary>
    Public Sub CaricaDatiModelloSollecito()

        Dim MyCommand As New MySqlCommand

        g_Comando = "Select * from TabellaModelliSollecitoPagamento where Indice = " & Val(Indice.Text) & " "

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        Dim Dr As MySqlDataReader

        Dr = MyCommand.ExecuteReader

        If Dr.HasRows Then
            Dr.Read()
            Nome.Text = Dr.Item("Nome")
            ' The stored body goes through ConvertiTextToRTF, which returns what was stored under
            ' the RTF data format, so the column has to hold RTF markup for the Rtf assignment to
            ' accept it.
            Corpo.Rtf = ConvertiTextToRTF(Dr.Item("Corpo"))
            ' A NULL flag column leaves the box unchecked instead of failing in the conversion.
            If Not (IsDBNull(Dr.Item("InserisciTotale"))) Then
                InserisciTotaleScadenze.Checked = Converti10(Dr.Item("InserisciTotale"))
            Else
                InserisciTotaleScadenze.Checked = False
            End If
            ' The flag is raised only while the bank code is set from code, so a handler that
            ' checks it can skip its work during loading, as RagioneSociale_SelectedIndexChanged
            ' does with its own flag.
            NonFareSelectChangeCodiceBanca = True
            If Not (IsDBNull(Dr.Item("CodiceBancaAssociata"))) Then
                CodiceBancaAssociata.Text = Dr.Item("CodiceBancaAssociata")
            Else
                CodiceBancaAssociata.Text = ""
            End If
            NonFareSelectChangeCodiceBanca = False
        End If

        ' The reader has to be closed here because the shared connection cannot run another
        ' command while a reader is open on it.
        Dr.Close()

    End Sub

    ''' <summary>
    ''' Nome and Indice hold the same entries in the same order, so the name's position picks its
    ''' key from Indice. A key of 0 clears the fields first, and the load still runs afterwards.
    ''' </summary>
    Private Sub Nome_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nome.SelectedIndexChanged

        Indice.Text = Indice.Items(Nome.SelectedIndex)

        If Val(Indice.Text) = 0 Then
            PulisciCampiModelloSollecito()
        End If

        CaricaDatiModelloSollecito()

    End Sub

#End Region

#Region "Anagrafica"

    ''' <summary>
    ''' Enter looks up the typed code only while no customer key is loaded, then moves focus to the
    ''' name combo.
    ''' </summary>
    Private Sub CodiceAnagrafica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress

        Dim Tasto As Short

        Tasto = Asc(e.KeyChar)

        If Tasto = 13 Then

            e.Handled = True

            If Val(IndiceAnagrafica.Text) = 0 Then
                CaricaDatiAnagrafica("Codice")
            End If

            RagioneSociale.Focus()

        End If

        ' e.Handled is computed again here, so only Enter is suppressed and every other key
        ' reaches the text box.
        Dim CodiceCarattere As Integer = Convert.ToInt32(e.KeyChar)

        e.Handled = (CodiceCarattere = 13)

    End Sub

    ''' <summary>
    ''' Backspace clears the whole customer selection, including RagioneSociale's own text, rather
    ''' than only one character. The key itself is not marked handled.
    ''' </summary>
    Private Sub RagioneSociale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSociale.KeyPress

        Dim Tasto As Short

        Tasto = Asc(e.KeyChar)

        If Tasto = 8 Then
            PulisciCampiAnagrafica()
        End If

        Dim CodiceCarattere As Integer = Convert.ToInt32(e.KeyChar)

        e.Handled = (CodiceCarattere = 13)

    End Sub

    ''' <summary>
    ''' With On Error Resume Next, any runtime error in this body is skipped and execution goes on
    ''' to the next statement. That includes reading Items at a SelectedIndex of -1.
    ''' </summary>
    Private Sub RagioneSociale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged

        On Error Resume Next

        ' Changes made while this flag is set are ignored, so filling the combo from code does not
        ' start a customer load.
        If NonFareSelectChangeRagioneSociale Then
            Exit Sub
        End If

        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)

        Cursor = Cursors.WaitCursor

        CaricaDatiAnagrafica("Indice")

        Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Rebuilds both parallel lists. Each row adds one key and one name in the same order, so for
    ''' customers 5 and 9 the keys are {5, 9} and the names are {name5, name9}, and selecting
    ''' position 1 yields key 9.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()

        Dim MyCommand As New MySqlCommand
        Dim Dr As MySqlDataReader
        Dim Appoggio As String

        Cursor = Cursors.WaitCursor

        ' The typed text is saved and restored around Items.Clear so that rebuilding the list does
        ' not wipe what the user has entered.
        Appoggio = RagioneSociale.Text
        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()

        RagioneSociale.Text = Appoggio

        Appoggio = IndiceAnagrafica.Text
        IndiceAnagrafica.Text = ""
        IndiceAnagrafica.Items.Clear()

        IndiceAnagrafica.Text = Appoggio

        ' Returns one row per customer that has an open deadline dated strictly before today with
        ' a non-NULL Avere, so deadlines due today are left out. MIN picks a single value per
        ' group, and the LEFT JOIN does not remove any rows.
        g_Comando = "select MIN(IndiceAnagrafica) as IndiceAnagrafica, MIN(Anagrafica) as Anagrafica from TabellaScadenze " _
                    & "LEFT JOIN TabellaSollecitiPagamenti ON TabellaSollecitiPagamenti.IndiceScadenza = TabellaScadenze.Indice " _
                    & "where Data < '" & ConvertiInDataPerDBMySQL(Now.Date) & "' and Avere IS NOT NULL and Aperta = 1 " _
                    & "GROUP BY IndiceAnagrafica "

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        Dr = MyCommand.ExecuteReader

        If Dr.HasRows Then

            Do While Dr.Read()

                IndiceAnagrafica.Items.Add(Dr.Item("IndiceAnagrafica"))
                RagioneSociale.Items.Add(Dr.Item("Anagrafica"))

            Loop
        End If


        Dr.Close()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Empties the customer fields and then refreshes the grid, so the grid follows the cleared
    ''' selection.
    ''' </summary>
    Public Sub PulisciCampiAnagrafica()

        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        EmailAnagrafica.Text = ""

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' CaricaDa chooses the lookup: "Indice" matches IndiceAnagrafica.Text through Val, and
    ''' "Codice" matches the typed code through a query parameter.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)

        Dim MyCommand As New MySqlCommand

        g_Comando = " select Indice, Codice, RagioneSociale, PredefinitoEmail1, Email1, PredefinitoEmail2, Email2 from TabellaAnagrafiche where "

        If CaricaDa = "Indice" Then
            g_Comando = g_Comando & " indice = " & Val(IndiceAnagrafica.Text) & " "
        End If

        If CaricaDa = "Codice" Then
            g_Comando = g_Comando & " codice = @Codice "
            MyCommand.Parameters.AddWithValue("@Codice", CodiceAnagrafica.Text)
        End If

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        Dim Dr As MySqlDataReader

        Dr = MyCommand.ExecuteReader

        ' The e-mail is cleared before reading, so a customer with no row, or with no valid
        ' default address, ends up with an empty field.
        EmailAnagrafica.Text = ""

        If Dr.HasRows Then

            Dr.Read()

            ' The key is written only for a lookup by code, because a lookup by key already has it
            ' in IndiceAnagrafica.
            If CaricaDa = "Codice" Then
                IndiceAnagrafica.Text = Dr.Item("Indice")
            End If
            CodiceAnagrafica.Text = Dr.Item("Codice")
            RagioneSociale.Text = Dr.Item("RagioneSociale")

            ' Both default flags are checked in order. If Email1 and Email2 are both marked
            ' default and well formed, Email2 is the one kept.
            If Dr.Item("PredefinitoEmail1") = 1 Then
                If FormatoEmailCorretto(Dr.Item("Email1")) Then
                    EmailAnagrafica.Text = Dr.Item("Email1")
                End If
            End If

            If Dr.Item("PredefinitoEmail2") = 1 Then
                If FormatoEmailCorretto(Dr.Item("Email2")) Then
                    EmailAnagrafica.Text = Dr.Item("Email2")
                End If
            End If

        End If

        Dr.Close()

        ' The grid is refreshed even when no customer was found.
        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Returns True only when the code belongs to a record other than IndiceTMP, and only the first
    ''' matching row is read. For example, if code C01 is on record 7, a call with 7 returns False
    ''' and a call with 0 returns True.
    ''' </summary>
    Public Function EsistenzaCodiceAnagrafica(ByVal IndiceTMP As Long, ByVal CodiceTMP As String) As Boolean

        Dim MyCommand As New MySqlCommand

        EsistenzaCodiceAnagrafica = False

        g_Comando = "Select Indice from TabellaAnagrafiche where codice = @Codice "

        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@Codice", CodiceTMP)
        MyCommand.Connection = ConnessioneDB

        Dim Dr As MySqlDataReader

        Dr = MyCommand.ExecuteReader

        If Dr.HasRows Then

            Dr.Read()

            If Dr.Item("Indice") <> IndiceTMP Then
                EsistenzaCodiceAnagrafica = True
            End If

        End If

        Dr.Close()


    End Function

    ''' <summary>
    ''' Once a customer key is set, the code box is locked. Emptying the key, or setting it to 0,
    ''' unlocks the box again, which matches the check in CodiceAnagrafica_KeyPress.
    ''' </summary>
    Private Sub IndiceAnagrafica_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceAnagrafica.TextChanged

        If Val(IndiceAnagrafica.Text) <> 0 Then
            CodiceAnagrafica.Enabled = False
        Else
            CodiceAnagrafica.Enabled = True
        End If

    End Sub

    Private Sub ResetCampiAnagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCampiAnagrafica.Click
        PulisciCampiAnagrafica()
        RagioneSociale.Focus()
    End Sub

#End Region

#Region "Genera Corpo da Inviare"

    ''' <summary>
    ''' Resets the customer state that CreaDettaglioScadenze fills in, builds the bank-coordinates
    ''' string, and expands each placeholder in the template markup.
    ''' </summary>
    Public Sub PreparaCorpoDaInviare()

        Dim RigaTMP As String
        Dim RigaConDettagli As String
        Dim Conta As Integer
        Dim CoordinateBancarie As String

        IndiceAnagraficaTMP = 0
        RagioneSocialeAnagraficaTMP = ""

        ' With every part present, the result reads "Banca: X  -  Agency Iban: Y  -  BIC: Z".
        ' Empty parts are left out together with their labels.
        CoordinateBancarie = "Banca: " & BancaAssociata.Text

        If AgenziaAssociata.Text <> "" Then
            CoordinateBancarie = CoordinateBancarie & "  -  " & AgenziaAssociata.Text
        End If

        If IbanAssociata.Text <> "" Then
            CoordinateBancarie = CoordinateBancarie & " Iban: " & IbanAssociata.Text
        End If

        If BicAssociata.Text <> "" Then
            CoordinateBancarie = CoordinateBancarie & "  -  BIC: " & BicAssociata.Text
        End If

        ' RTF's Text is used as a string buffer that holds Corpo's RTF markup, so every Replace
        ' below works on the markup. Braces appear escaped as \{ and \} in RTF, which is why the
        ' placeholders are written that way.
        RTF.Text = Corpo.Rtf

        RTF.Text = Replace(RTF.Text, "\{\{coordinate-bancarie\}\}", Environment.NewLine & ConvertiTextToRTF(CoordinateBancarie) & Environment.NewLine)
        RTF.Text = Replace(RTF.Text, "\{\{data\}\}", Environment.NewLine & ConvertiTextToRTF(FormatDateTime(Now.Date, DateFormat.ShortDate).ToString) & Environment.NewLine)
        RTF.Text = Replace(RTF.Text, "\{\{ragione-sociale\}\}", Environment.NewLine & ConvertiTextToRTF(g_RagioneSocialeInseritaInConfigurazioni) & Environment.NewLine)

        RigaTMP = ""

        ' Finds the markup line that contains the detail placeholder; if several lines contain it,
        ' the last one wins. Conta starts at the default value 0 and tracks the index inside
        ' RTF.Lines.
        If RTF.Text.Contains("\{\{dettaglio-scadenze\}\}") Then
            For Each RigaConDettagli In RTF.Lines

                If RTF.Lines(Conta).ToString.Contains("\{\{dettaglio-scadenze\}\}") Then
                    RigaTMP = RTF.Lines(Conta).ToString
                End If

                Conta = Conta + 1

            Next
        End If

        ' The whole placeholder line is replaced by one copy per checked grid row. Without the
        ' placeholder, RigaTMP is empty and Replace returns the text unchanged, but
        ' CreaDettaglioScadenze still runs and fills the customer state used below.
        RTF.Text = Replace(RTF.Text, RigaTMP, CreaDettaglioScadenze(RigaTMP))

        ' The grid's customer name is used only when a checked row was found and the same-customer
        ' flag is set. Otherwise the name shown in RagioneSociale is inserted.
        If RagioneSocialeAnagraficaTMP <> "" And LeScadenzeFannoParteDellaStessaAnagrafica Then
            RTF.Text = Replace(RTF.Text, "\{\{ragione-sociale-cliente\}\}", Environment.NewLine & ConvertiTextToRTF(RagioneSocialeAnagraficaTMP) & Environment.NewLine)
        Else
            RTF.Text = Replace(RTF.Text, "\{\{ragione-sociale-cliente\}\}", Environment.NewLine & ConvertiTextToRTF(RagioneSociale.Text) & Environment.NewLine)
        End If

        CorpoDaInviare.Rtf = RTF.Text

    End Sub

    ''' <summary>
    ''' Builds one copy of the template line for each grid row whose column 9 equals 1. Each copy
    ''' shows column 1, the amount in column 7 padded on the left to 10 characters, then column 5
    ''' and, when present, column 4.
    ''' </summary>
    Public Function CreaDettaglioScadenze(ByVal RigaCompletaDettaglioTMP As String) As String

        Dim Indice As Integer
        Dim RigaTMP As String
        Dim TotaleScadenzaSenzaEuro As Double
        Dim ConteggioRigheUsate As Integer

        ConteggioRigheUsate = 0
        TotaleScadenzaSenzaEuro = 0
        RigaTMP = ""


        LeScadenzeFannoParteDellaStessaAnagrafica = False

        For Indice = 0 To Griglia.RowCount - 1

            If Griglia.Rows(Indice).Cells(9).Value = 1 Then

                ConteggioRigheUsate = ConteggioRigheUsate + 1

                ' Each checked row's customer key is compared with the previous checked row's key.
                ' The first row compares against 0 and therefore counts as the same customer.
                If IndiceAnagraficaTMP = Val(Griglia.Rows(Indice).Cells(2).FormattedValue) Or IndiceAnagraficaTMP = 0 Then
                    LeScadenzeFannoParteDellaStessaAnagrafica = True
                Else
                    LeScadenzeFannoParteDellaStessaAnagrafica = False
                End If


                ' The formatted amount text is turned back into a number for the running total.
                TotaleScadenzaSenzaEuro = TotaleScadenzaSenzaEuro + ConvertiInNumeroPerDB(Griglia.Rows(Indice).Cells(7).FormattedValue)

                If Trim(Griglia.Rows(Indice).Cells(4).FormattedValue) <> "" Then
                    ' The padding right-aligns the amounts, so "1.250,00", which is 8 characters,
                    ' gets 2 leading spaces.
                    RigaTMP = RigaTMP & Replace(RigaCompletaDettaglioTMP, "\{\{dettaglio-scadenze\}\}",
                                                Environment.NewLine & Griglia.Rows(Indice).Cells(1).FormattedValue & "  " _
                                                & Space(10 - Len(Griglia.Rows(Indice).Cells(7).FormattedValue)) _
                                                & Griglia.Rows(Indice).Cells(7).FormattedValue & " €   " _
                                                & Griglia.Rows(Indice).Cells(5).FormattedValue & "  " & Griglia.Rows(Indice).Cells(4).FormattedValue _
                                                & "" & Environment.NewLine)
                Else
                    RigaTMP = RigaTMP & Replace(RigaCompletaDettaglioTMP, "\{\{dettaglio-scadenze\}\}",
                                                Environment.NewLine & Griglia.Rows(Indice).Cells(1).FormattedValue & "  " _
                                                & Space(10 - Len(Griglia.Rows(Indice).Cells(7).FormattedValue)) _
                                                & Griglia.Rows(Indice).Cells(7).FormattedValue & " €   " _
                                                & Griglia.Rows(Indice).Cells(5).FormattedValue & "" & Environment.NewLine)
                End If

                ' These values are remembered for the comparison at the next checked row and for
                ' the customer name that PreparaCorpoDaInviare inserts.
                IndiceAnagraficaTMP = Val(Griglia.Rows(Indice).Cells(2).FormattedValue)
                RagioneSocialeAnagraficaTMP = Griglia.Rows(Indice).Cells(3).FormattedValue

            End If

        Next

        ' The total line is added only when the option is ticked and more than one row was used.
        ' It is padded to 16 characters, so an 8-character formatted total gets 8 spaces after "»
        ' Tot.".
        If InserisciTotaleScadenze.Checked = True And ConteggioRigheUsate > 1 Then
            RigaTMP = RigaTMP & Replace(RigaCompletaDettaglioTMP, "\{\{dettaglio-scadenze\}\}", Environment.NewLine _
                                        & "» Tot." & Space(16 - Len(FormatNumber(TotaleScadenzaSenzaEuro, g_DecimaliValuta))) _
                                        & FormatNumber(TotaleScadenzaSenzaEuro, g_DecimaliValuta) & " €" & Environment.NewLine)
        End If

        Return RigaTMP

    End Function

    ''' <summary>
    ''' Puts the plain string into RichTextBox1 and reads back the RTF that the control generates.
    ''' This overwrites whatever RichTextBox1 held before.
    ''' </summary>
    Public Function ConvertiTextToRTFTramiteRichTextBox(ByVal Stringa As String) As String

        Dim Appoggio As String

        Appoggio = ""

        RichTextBox1.Text = ""
        RichTextBox1.Text = Stringa
        Appoggio = RichTextBox1.Rtf

        Return Appoggio

    End Function

#End Region

#Region "RichTextBox"

    ''' <summary>
    ''' Syncs the toolbar with Corpo's selection. SelectionFont is Nothing when the selection mixes
    ''' fonts; the resulting errors are skipped, and the affected buttons keep their earlier state.
    ''' </summary>
    Public Sub AggiornatbrOpzioniSelezionate()

        On Error Resume Next

        'Determine if text is bolded
        tbrBold.Checked = Corpo.SelectionFont.Bold

        'Determine if text is italic
        tbrItalic.Checked = Corpo.SelectionFont.Italic

        'Determine if text is underlined
        tbrUnderline.Checked = Corpo.SelectionFont.Underline

        'Determine if text is left aligned
        If Corpo.SelectionAlignment = HorizontalAlignment.Left Then
            tbrLeft.Checked = True
            tbrCenter.Checked = False
            tbrRight.Checked = False
        End If

        'Determine if text is center aligned
        If Corpo.SelectionAlignment = HorizontalAlignment.Center Then
            tbrCenter.Checked = True
            tbrLeft.Checked = False
            tbrRight.Checked = False
        End If

        'Determine if text is right aligned
        If Corpo.SelectionAlignment = HorizontalAlignment.Right Then
            tbrRight.Checked = True
            tbrLeft.Checked = False
            tbrCenter.Checked = False
        End If

        'Determine font name
        tbrFont.Text = Corpo.SelectionFont.Name

        'Determine if text is bulleted
        tbrElenchiPuntati.Checked = Corpo.SelectionBullet

        ' This changes the document itself: on every selection change, text without bullets has
        ' its bullet and selection indents reset to 0.
        If Corpo.SelectionBullet = False Then
            Corpo.BulletIndent = 0
            Corpo.SelectionIndent = 0
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Toggles bold and keeps the italic and underline already on the selection. Nothing changes
    ''' when SelectionFont is Nothing, that is, when the selection mixes fonts.
    ''' </summary>
    Private Sub tbrBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrBold.Click


        'Declare local variables
        Dim fH As Font
        Dim fS As FontStyle

        'Hold current text to local variable
        If Corpo.SelectionFont IsNot Nothing Then

            fH = Corpo.SelectionFont

            'if text is bold, then change to not bold
            If Corpo.SelectionFont.Bold = True Then
                fS = FontStyle.Regular

            Else
                'or if not bold, then make bold
                fS = FontStyle.Bold

            End If

            'Determine if text is italic
            'if it is, then add italic to the font style
            If Corpo.SelectionFont.Italic = True Then

                fS = fS Or FontStyle.Italic

            End If

            'Determine if text is underlined
            'if it is, then add underline to the font style
            If Corpo.SelectionFont.Underline = True Then

                fS = fS Or FontStyle.Underline

            End If

            ' A new Font is built from the same family and size, because a Font's style cannot be
            ' changed in place.
            Corpo.SelectionFont = New Font(fH.FontFamily, fH.Size, fS)

        End If

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    ''' <summary>
    ''' Toggles italic and keeps the underline and bold already on the selection.
    ''' </summary>
    Private Sub tbrItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrItalic.Click


        Dim fH As Font
        Dim fS As FontStyle

        'Hold current text to local variable
        If Corpo.SelectionFont IsNot Nothing Then

            fH = Corpo.SelectionFont

            'if text is italic, then change to non-italic
            If Corpo.SelectionFont.Italic = True Then
                fS = FontStyle.Regular
            Else

                'or if not italic, then make italic
                fS = FontStyle.Italic
            End If

            'Determine if text is underlined
            'if it is, then add underline to the font style
            If Corpo.SelectionFont.Underline = True Then
                fS = fS Or FontStyle.Underline
            End If

            'Determine if text is bold
            'if it is, then add font style
            If Corpo.SelectionFont.Bold = True Then
                fS = fS Or FontStyle.Bold
            End If

            Corpo.SelectionFont = New Font(fH.FontFamily, fH.Size, fS)

        End If

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    ''' <summary>
    ''' Toggles underline and keeps the italic and bold already on the selection.
    ''' </summary>
    Private Sub tbrUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrUnderline.Click

        Dim fH As Font
        Dim fS As FontStyle

        'Hold current text to local variable
        If Corpo.SelectionFont IsNot Nothing Then

            fH = Corpo.SelectionFont

            'if text is underlined, then change to not underlined
            If Corpo.SelectionFont.Underline = True Then
                fS = FontStyle.Regular
            Else
                'or if not underlined, then make underlined
                fS = FontStyle.Underline
            End If

            'Determine if text is italic (bold/underline/italic)
            'if it is, then add italic to the font style
            If Corpo.SelectionFont.Italic = True Then
                fS = fS Or FontStyle.Italic
            End If

            'Determine if text is bold (bold/underline/italic)
            'if it is, then add bold to the font style
            If Corpo.SelectionFont.Bold = True Then
                fS = fS Or FontStyle.Bold
            End If

            Corpo.SelectionFont = New Font(fH.FontFamily, fH.Size, fS)

        End If

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    ''' <summary>
    ''' The dialog starts from the selection's font when there is one, and the chosen font is
    ''' applied only when the user clicks OK.
    ''' </summary>
    Private Sub tbrFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrFont.Click

        If Corpo.SelectionFont IsNot Nothing Then

            'Assign current font to font dialog
            FontDialog1.Font = Corpo.SelectionFont

        Else
            FontDialog1.Font = Nothing

        End If

        'Make sure "Apply" button is shown in dialog
        FontDialog1.ShowApply = True

        'Determine if user clicked "OK"
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Corpo.SelectionFont = FontDialog1.Font
            tbrFont.Text = FontDialog1.Font.Name

        End If

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    ''' <summary>
    ''' The buttons are checked here, and AggiornatbrOpzioniSelezionate then recomputes them from
    ''' the resulting alignment.
    ''' </summary>
    Private Sub tbrLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrLeft.Click

        'Left align text
        Corpo.SelectionAlignment = HorizontalAlignment.Left
        tbrLeft.Checked = True
        tbrCenter.Checked = False
        tbrRight.Checked = False

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    Private Sub tbrCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrCenter.Click

        'Center text
        Corpo.SelectionAlignment = HorizontalAlignment.Center
        tbrCenter.Checked = True
        tbrLeft.Checked = False
        tbrRight.Checked = False

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    Private Sub tbrRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrRight.Click

        'Right align text
        Corpo.SelectionAlignment = HorizontalAlignment.Right
        tbrRight.Checked = True
        tbrLeft.Checked = False
        tbrCenter.Checked = False

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    ''' <summary>
    ''' The dialog starts from the control's ForeColor, not from the color of the selection.
    ''' </summary>
    Private Sub tbrColore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrColore.Click

        'Assign forecolor to color dialog
        ColorDialog1.Color = Corpo.ForeColor

        'if user clicks "OK", then assign the dialog color to the selected text
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Corpo.SelectionColor = ColorDialog1.Color
        End If

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    ''' <summary>
    ''' Toggles bullets on the selection. Turning them on sets a 10-pixel bullet and selection
    ''' indent, and turning them off resets both indents to 0.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrElenchiPuntati.Click
        If Corpo.SelectionBullet Then
            Corpo.BulletIndent = 0
            Corpo.SelectionIndent = 0
            Corpo.SelectionBullet = False
            tbrElenchiPuntati.Checked = False
        Else
            Corpo.BulletIndent = 10
            Corpo.SelectionIndent = 10
            Corpo.SelectionBullet = True
            tbrElenchiPuntati.Checked = True
        End If

        'Update tool bar
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so each key is checked against its own edge. Up on the first
    ''' line, Down on the last line, Right at the end and Left at the start are swallowed.
    ''' </summary>
    Private Sub Corpo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Corpo.KeyDown

        'Turn arrow keys off (for bullets)
        If Corpo.GetLineFromCharIndex(Corpo.SelectionStart) = 0 And e.KeyData = Keys.Up Or Corpo.GetLineFromCharIndex(Corpo.SelectionStart) = Corpo.GetLineFromCharIndex(Corpo.TextLength) And e.KeyData = Keys.Down Or Corpo.SelectionStart = Corpo.TextLength And e.KeyData = Keys.Right Or Corpo.SelectionStart = 0 And e.KeyData = Keys.Left Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the toolbar in step with the formatting at the caret or selection.
    ''' </summary>
    Private Sub Corpo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Corpo.SelectionChanged
        Call AggiornatbrOpzioniSelezionate()
    End Sub

#End Region

    ''' <summary>
    ''' Returns the toolbar to defaults: left alignment, no bold, italic, underline or bullets, and
    ''' the control's base font name.
    ''' </summary>
    Public Sub PulisciSelezioniRichText()

        tbrFont.Text = Corpo.Font.Name

        tbrLeft.Checked = True
        tbrCenter.Checked = False
        tbrRight.Checked = False
        tbrBold.Checked = False
        tbrItalic.Checked = False
        tbrUnderline.Checked = False
        tbrElenchiPuntati.Checked = False

    End Sub

    ''' <summary>
    ''' Stores the string under the RTF data format and reads it back from a DataObject. No
    ''' RichTextBox is used, unlike ConvertiTextToRTFTramiteRichTextBox.
    ''' </summary>
    Private Function ConvertiTextToRTF(ByVal RTFtext As String) As String


        Dim dataformat As System.Windows.Forms.DataObject
        Dim rtbBuffer2 As String


        dataformat = New System.Windows.Forms.DataObject
        dataformat.SetData(System.Windows.Forms.DataFormats.Rtf, RTFtext)
        rtbBuffer2 = dataformat.GetData(System.Windows.Forms.DataFormats.Rtf)

        Return rtbBuffer2

    End Function

End Class
