' Configures a receipt printer on a serial port, or previews the items of the current sale before
' printing, depending on whether g_ChiChiamaConfigurazioniMF is "Configurazioni" or "Cassa". Load
' blanks the fields, loads VAT codes and saved settings, copies the port settings into
' SerialPort1, and then keeps only the tab page for the calling mode. In "Cassa" mode the
' read-only grid is filled from the rows and total of F_Banco, plus optional discount and Abbuono
' rows. Two checkbox states are written on closing and read back on loading. Chiudi saves the
' other settings only in "Configurazioni" mode.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.IO.Ports

Partial Public Class F_Banco_MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form regains focus, so any grid selection is dropped again and, in
    ''' "Cassa" mode, focus returns to StampaScontrino.
    ''' </summary>
    Private Sub F_Banco_MF_Activated(sender As Object, E As EventArgs) Handles Me.Activated

        Griglia.ClearSelection()
        If g_ChiChiamaConfigurazioniMF = "Cassa" Then
            StampaScontrino.Focus()
        End If

    End Sub
    Private Sub F_Banco_MF_FormClosing(sender As Object, E As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Boolean.GetHashCode gives 1 for True and 0 for False, so each checkbox is stored as an
        ' integer flag that Load reads back through Converti10.
        ScriviVarInteger("F_Banco_MF_NonInserireRiferimentoDocumento", NonInserireRiferimentoDocumento.Checked.GetHashCode)
        ScriviVarInteger("F_Banco_MF_AbilitaTastoChiusure", AbilitaTastoChiusure.Checked.GetHashCode)
    End Sub

    Private Sub F_Banco_MF_Load(sender As Object, E As EventArgs) Handles MyBase.Load

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        ' Removing and re-adding the two pages puts them at the end of the tab strip in this
        ' order; any error during this reordering is ignored.
        On Error Resume Next
        TabControl1.TabPages.Remove(PageConfigurazioni)
        TabControl1.TabPages.Remove(PageStampaScontrino)
        TabControl1.TabPages.Add(PageConfigurazioni)
        TabControl1.TabPages.Add(PageStampaScontrino)
        On Error GoTo 0

        ' From here any runtime error jumps to L0, which applies ImpostazioniConfigurazioniDefault
        ' and then resumes at the statement after the one that failed.
        On Error GoTo L0
        Dim Errore As Boolean = False
        PulisciCampi()
        CaricaCodiciIva()
        CaricaConfigurazioni()

        GroupBoxMessaggioDiCortesia.Visible = True

        ' These run after PulisciCampi and CaricaConfigurazioni, so the two boxes end up showing
        ' what FormClosing last stored.
        NonInserireRiferimentoDocumento.Checked = Converti10(LeggiVarInteger("F_Banco_MF_NonInserireRiferimentoDocumento"))
        AbilitaTastoChiusure.Checked = Converti10(LeggiVarInteger("F_Banco_MF_AbilitaTastoChiusure"))

        ' Val turns empty or non-numeric text into 0, and SerialPort throws on a baud rate of 0,
        ' on 0 data bits or on an empty port name; the error lands in L0 and loading continues
        ' with the next assignment.
        SerialPort1.BaudRate = CInt(Val(BaudRate.Text))
        SerialPort1.PortName = Porta.Text
        SerialPort1.DataBits = CInt(Val(DataBit.Text))
        ' Each text must match an enum name exactly; text that matches none leaves the SerialPort1
        ' property unchanged.
        If Parita.Text = "None" Then
            SerialPort1.Parity = Parity.None
        End If
        If Parita.Text = "Odd" Then
            SerialPort1.Parity = Parity.Odd
        End If
        If Parita.Text = "Even" Then
            SerialPort1.Parity = Parity.Even
        End If
        If Parita.Text = "Mark" Then
            SerialPort1.Parity = Parity.Mark
        End If
        If Parita.Text = "Space" Then
            SerialPort1.Parity = Parity.Space
        End If
        If StopBit.Text = "None" Then
            SerialPort1.StopBits = StopBits.None
        End If
        If StopBit.Text = "One" Then
            SerialPort1.StopBits = StopBits.One
        End If
        If StopBit.Text = "Two" Then
            SerialPort1.StopBits = StopBits.Two
        End If
        If StopBit.Text = "OnePointFive" Then
            SerialPort1.StopBits = StopBits.OnePointFive
        End If
        If SlowControl.Text = "None" Then
            SerialPort1.Handshake = Handshake.None
        End If
        If SlowControl.Text = "XOnXOff" Then
            SerialPort1.Handshake = Handshake.XOnXOff
        End If
        If SlowControl.Text = "RequestToSend" Then
            SerialPort1.Handshake = Handshake.RequestToSend
        End If
        If SlowControl.Text = "RequestToSendXOnXOff" Then
            SerialPort1.Handshake = Handshake.RequestToSendXOnXOff
        End If

        If Errore = False Then
            If g_ChiChiamaConfigurazioniMF = "Cassa" Then
                TabControl1.TabPages.Remove(PageConfigurazioni)
                ' Under Mono the page left selected stays hidden until shown.
                PageStampaScontrino.Show()
                ' The grid is laid out before InserisciArticoliInGriglia, which writes to rows by
                ' index.
                DimensionaGriglia()
                InserisciArticoliInGriglia()
            End If
            If g_ChiChiamaConfigurazioniMF = "Configurazioni" Then
                TabControl1.TabPages.Remove(PageStampaScontrino)
            End If
        Else
            ' Fills the grid with two fixed sample items, using comma decimals, instead of the
            ' sale lines.
            DimensionaGriglia()
            Griglia.Rows.Add(1)
            Griglia.Rows(0).Cells(0).Value = "01"
            Griglia.Rows(0).Cells(1).Value = "CALCOLATRICE"
            Griglia.Rows(0).Cells(2).Value = "1"
            Griglia.Rows(0).Cells(3).Value = "10,00"
            Griglia.Rows(0).Cells(4).Value = "10,00"
            Griglia.Rows(0).Cells(5).Value = "21"
            Griglia.Rows(0).Cells(6).Value = "NR"
            Griglia.Rows(0).Cells(7).Value = "21"
            Griglia.Rows.Add(1)
            Griglia.Rows(1).Cells(0).Value = "02"
            Griglia.Rows(1).Cells(1).Value = "MATITA"
            Griglia.Rows(1).Cells(2).Value = "8"
            Griglia.Rows(1).Cells(3).Value = "0,50"
            Griglia.Rows(1).Cells(4).Value = "4,00"
            Griglia.Rows(1).Cells(5).Value = "21"
            Griglia.Rows(1).Cells(6).Value = "NR"
            Griglia.Rows(1).Cells(7).Value = "21"
        End If

        Griglia.ClearSelection()
        ' The grid is disabled in both modes, so it only displays rows and cannot be selected or
        ' edited.
        Griglia.Enabled = False
        If g_ChiChiamaConfigurazioniMF = "Cassa" Then
            StampaScontrino.Focus()
        End If

        On Error GoTo 0
        Exit Sub

L0:
        ImpostazioniConfigurazioniDefault()
        ' Resume Next continues after the failing statement, not after L0, so the rest of Load
        ' still runs.
        Resume Next

    End Sub

    ''' <summary>
    ''' Copies the sale lines of F_Banco.RigheScontrino into Griglia as displayed text, then appends
    ''' a discount row and an Abbuono row when g_ScontoBanco or g_AbbuonoBanco is not zero.
    ''' </summary>
    Sub InserisciArticoliInGriglia()

        Dim k As Integer

        ' The total is read before any row is added, so the discount is based on the F_Banco total
        ' alone.
        Dim TotaleScontrino As String = F_Banco.TotaleScontrino.Text

        ' Rows are addressed by k, which assumes Griglia starts empty; source column 5 is skipped,
        ' so grid columns 5 to 9 take source columns 6 to 10.
        For k = 0 To F_Banco.RigheScontrino.RowCount - 1
            Griglia.Rows.Add(1)
            Griglia.Rows(k).Cells(0).Value = F_Banco.RigheScontrino.Rows(k).Cells(0).FormattedValue
            Griglia.Rows(k).Cells(1).Value = F_Banco.RigheScontrino.Rows(k).Cells(1).FormattedValue
            Griglia.Rows(k).Cells(2).Value = F_Banco.RigheScontrino.Rows(k).Cells(2).FormattedValue
            Griglia.Rows(k).Cells(3).Value = F_Banco.RigheScontrino.Rows(k).Cells(3).FormattedValue
            Griglia.Rows(k).Cells(4).Value = F_Banco.RigheScontrino.Rows(k).Cells(4).FormattedValue
            Griglia.Rows(k).Cells(5).Value = F_Banco.RigheScontrino.Rows(k).Cells(6).FormattedValue
            Griglia.Rows(k).Cells(6).Value = F_Banco.RigheScontrino.Rows(k).Cells(7).FormattedValue
            Griglia.Rows(k).Cells(7).Value = F_Banco.RigheScontrino.Rows(k).Cells(8).FormattedValue
            Griglia.Rows(k).Cells(8).Value = F_Banco.RigheScontrino.Rows(k).Cells(9).FormattedValue
            Griglia.Rows(k).Cells(9).Value = F_Banco.RigheScontrino.Rows(k).Cells(10).FormattedValue
        Next k

        ' After the loop k equals RowCount, the index of the next free row, so the extra rows
        ' follow the sale lines directly.
        If g_ScontoBanco <> 0 Then
            Griglia.Rows.Add(1)
            Griglia.Rows(k).Cells(0).Value = ""
            Griglia.Rows(k).Cells(1).Value = "Sconto su Tot. " & g_ScontoBanco & "%"
            Griglia.Rows(k).Cells(2).Value = "1"
            ' The discount is the total times the percentage, negated: a total of 50,00 with
            ' g_ScontoBanco 10 gives 50 / 100 * 10 = 5, shown as -5,00. Cell 4 copies it because
            ' the quantity is 1.
            Griglia.Rows(k).Cells(3).Value = "-" & FormatNumber(ConvertiInNumero(TotaleScontrino) / 100 * g_ScontoBanco, 2)
            Griglia.Rows(k).Cells(4).Value = Griglia.Rows(k).Cells(3).Value
            Griglia.Rows(k).Cells(5).Value = g_CodiceIvaScontoAbbuonoBanco
            Griglia.Rows(k).Cells(6).Value = ""
            Griglia.Rows(k).Cells(7).Value = TrovaValoreCodiceIva(g_CodiceIvaScontoAbbuonoBanco)
            Griglia.Rows(k).Cells(8).Value = "Sconto Totale"
            Griglia.Rows(k).Cells(9).Value = ""
            ' k advances so that an Abbuono row goes below the discount instead of overwriting it.
            k = k + 1
        End If
        If g_AbbuonoBanco <> 0 Then
            Griglia.Rows.Add(1)
            Griglia.Rows(k).Cells(0).Value = ""
            Griglia.Rows(k).Cells(1).Value = "Abbuono su Totale"
            Griglia.Rows(k).Cells(2).Value = "1"
            ' Unlike the discount, the Abbuono amount gets no minus sign here and is shown with
            ' the sign it already has.
            Griglia.Rows(k).Cells(3).Value = FormatNumber(g_AbbuonoBanco, 2)
            Griglia.Rows(k).Cells(4).Value = FormatNumber(g_AbbuonoBanco, 2)
            Griglia.Rows(k).Cells(5).Value = g_CodiceIvaScontoAbbuonoBanco
            Griglia.Rows(k).Cells(6).Value = ""
            Griglia.Rows(k).Cells(7).Value = TrovaValoreCodiceIva(g_CodiceIvaScontoAbbuonoBanco)
            Griglia.Rows(k).Cells(8).Value = "Abbuono Totale"
            Griglia.Rows(k).Cells(9).Value = ""

        End If

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Blanks every configuration field so that nothing stale remains before CaricaConfigurazioni
    ''' fills them during Load.
    ''' </summary>
    Sub PulisciCampi()

        AperturaAutomaticaCassetto.Checked = False
        Porta.Text = ""
        BaudRate.Text = ""
        Parita.Text = ""
        DataBit.Text = ""
        StopBit.Text = ""
        SlowControl.Text = ""
        SeparatoreDecimaliQuantita.Text = ""
        SeparatoreDecimaliPrezzo.Text = ""
        Totalizzatore.Text = ""
        ProponiImportoRicevuto.Checked = False
        AbilitaTastoChiusure.Checked = False
        CodiceIva1.Text = "" : CodiceIva2.Text = "" : CodiceIva3.Text = "" : CodiceIva4.Text = "" : CodiceIva5.Text = ""
        CodiceIva6.Text = "" : CodiceIva7.Text = "" : CodiceIva8.Text = "" : CodiceIva9.Text = "" : CodiceIva10.Text = ""
        RepartoPLU1.Text = "" : RepartoPLU2.Text = "" : RepartoPLU3.Text = "" : RepartoPLU4.Text = "" : RepartoPLU5.Text = ""
        RepartoPLU6.Text = "" : RepartoPLU7.Text = "" : RepartoPLU8.Text = "" : RepartoPLU9.Text = "" : RepartoPLU10.Text = ""
        IP.Text = ""
        PortaTCPIP.Text = ""


    End Sub

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click

        ' SalvaConfigurazioni is called only in "Configurazioni" mode; in "Cassa" mode only the
        ' two checkbox values written by FormClosing are stored.
        If g_ChiChiamaConfigurazioniMF = "Configurazioni" Then
            SalvaConfigurazioni()
        End If
        Me.Close()

    End Sub

End Class
