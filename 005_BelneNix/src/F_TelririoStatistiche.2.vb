' Drives a date range and a destination picker on a statistics form. The Dal and Al boxes show a
' placeholder label only while empty, pass their text through ConvertiInData when focus leaves,
' and are cleared if IsDateCris rejects the result. The destination name combo is filled from
' TabellaDestinazioniAnagrafica together with IndiceDestinazione, which holds each row's key at
' the same position. Picking a name copies that key and then calls CaricaDatiDestinazione to read
' the full row. Queries go through the shared g_Comando string and the shared ConnessioneDB
' connection.
Imports MySql.Data.MySqlClient

Partial Public Class F_TelririoStatistiche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The label is decided from the raw text before conversion, and clearing a rejected value
    ''' later fires TextChanged, which decides the label again.
    ''' </summary>
    Private Sub Dal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.LostFocus


        If Dal.Text = "" Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If

        Dal.Text = ConvertiInData(Dal.Text)
        If IsDateCris(Dal.Text) = False Then
            Dal.Text = ""
        End If

    End Sub

    Private Sub Dal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.TextChanged
        ' The label shows only when the box is both empty and unfocused, so emptying it while
        ' typing never shows it.
        If Dal.Text = "" And Dal.Focused = False Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If
    End Sub

    Private Sub LabelAlDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAlDocumento.Click

        ' Any error in the calendar round trip is skipped, so execution continues and Al still
        ' receives focus.
        On Error Resume Next

        ' The current date reaches F_Calendario through the global g_DataSelezionata, and an empty
        ' value back leaves Al unchanged.
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        ' Focusing Al runs Al_GotFocus, which hides the label and selects the existing text.
        Al.Focus()

        On Error GoTo 0

    End Sub

    Private Sub Al_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Al.GotFocus
        LabelAlDocumento.Visible = False
        If Al.Text <> "" Then
            Al.SelectAll()
        End If
    End Sub

    Private Sub Al_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Al.LostFocus

        If Al.Text = "" Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If

        Al.Text = ConvertiInData(Al.Text)
        If IsDateCris(Al.Text) = False Then
            Al.Text = ""
        End If

    End Sub

    Private Sub Al_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Al.Focused = False Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If
    End Sub

    Private Sub ResetDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDestinazione.Click
        ' Clearing the name fires its TextChanged, which shows the placeholder if the combo is not
        ' focused.
        RagioneSocialeDestinazione.Text = ""
        CodiceDestinazione.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds both combos in step, so item i of IndiceDestinazione is always the key of item i of
    ''' RagioneSocialeDestinazione.
    ''' </summary>
    Public Sub CaricaComboRagioneSocialeDestinazione()


        Dim CMD As New MySqlCommand
        Dim MyLeggi As MySqlDataReader

        Dim Appoggio As String

        'Svuoto la combo
        Appoggio = RagioneSocialeDestinazione.Text
        ' The text is saved and restored around Items.Clear so the value already shown survives
        ' the reload.
        RagioneSocialeDestinazione.Text = ""
        RagioneSocialeDestinazione.Items.Clear()
        RagioneSocialeDestinazione.Text = Appoggio

        Appoggio = IndiceDestinazione.Text
        IndiceDestinazione.Text = ""
        IndiceDestinazione.Items.Clear()
        IndiceDestinazione.Text = Appoggio


        ' Rows with an empty CodiceDestinazione are never listed.
        g_Comando = " select Indice, RagioneSocialeDestinazione from TabellaDestinazioniAnagrafica" & _
                    " where CodiceDestinazione <> '' "

        'Filtro in base al codice anagrafica ?
        If Me.IndiceAnagrafica.Text <> "" Then
            ' Val turns the text into a number, so "12" becomes 12 and text with no leading digits
            ' becomes 0.
            g_Comando = g_Comando & " and IndiceAnagrafica = " & Val(Me.IndiceAnagrafica.Text) & " "
        End If

        g_Comando = g_Comando & " ORDER by RagioneSocialeDestinazione "

        CMD.CommandText = g_Comando

        CMD.Connection = ConnessioneDB
        MyLeggi = CMD.ExecuteReader()

        If MyLeggi.HasRows = True Then

            Do While MyLeggi.Read()

                ' A row with a null name is skipped along with its key, which keeps the two lists
                ' aligned.
                If Not IsDBNull(MyLeggi!RagioneSocialeDestinazione) Then
                    RagioneSocialeDestinazione.Items.Add(MyLeggi!RagioneSocialeDestinazione)
                    IndiceDestinazione.Items.Add(MyLeggi!Indice)
                End If

            Loop

        End If

        ' The reader is closed before returning because ConnessioneDB is shared and the MySQL
        ' connector allows only one open reader per connection.
        MyLeggi.Close()

    End Sub

    Private Sub RagioneSocialeDestinazione_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.SelectedIndexChanged

        On Error Resume Next

        ' The key is taken from the same position as the chosen name; if that lookup errors, the
        ' error is skipped and CaricaDatiDestinazione still runs with whatever IndiceDestinazione
        ' holds.
        Me.IndiceDestinazione.Text = IndiceDestinazione.Items(Me.RagioneSocialeDestinazione.SelectedIndex)

        CaricaDatiDestinazione()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Reads the destination whose Indice matches IndiceDestinazione and fills its code and name;
    ''' if no row matches, both are cleared.
    ''' </summary>
    Public Sub CaricaDatiDestinazione()

        Dim CMD As New MySqlCommand
        Dim MyLeggi As MySqlDataReader


        'Leggo e carico tutta l'anagrfica selezionata
        g_Comando = " select * from TabellaDestinazioniAnagrafica where Indice = " & Val(Me.IndiceDestinazione.Text) & " "

        CMD.CommandText = g_Comando

        CMD.Connection = ConnessioneDB
        MyLeggi = CMD.ExecuteReader()

        If MyLeggi.HasRows = True Then

            ' Only the first row is read, since Indice is matched exactly.
            MyLeggi.Read()

            If Not IsDBNull(MyLeggi!CodiceDestinazione) Then
                Me.CodiceDestinazione.Text = MyLeggi!CodiceDestinazione
            Else
                Me.CodiceDestinazione.Text = ""
            End If

            ' Writing the name here fires TextChanged, which updates the placeholder label.
            Me.RagioneSocialeDestinazione.Text = MyLeggi!RagioneSocialeDestinazione

        Else

            'Non ci sono Destinazioni
            Me.CodiceDestinazione.Text = ""
            Me.RagioneSocialeDestinazione.Text = ""

        End If

        MyLeggi.Close()


    End Sub

    Private Sub LabelRagioneSocialeDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRagioneSocialeDestinazione.Click
        ' Clicking the placeholder hides it and moves focus into the combo underneath.
        Me.LabelRagioneSocialeDestinazione.Visible = False
        Me.RagioneSocialeDestinazione.Focus()
    End Sub

    Private Sub RagioneSocialeDestinazione_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.GotFocus
        Me.LabelRagioneSocialeDestinazione.Visible = False
        If Me.RagioneSocialeDestinazione.Text <> "" Then
            Me.RagioneSocialeDestinazione.SelectAll()
        End If
    End Sub

    Private Sub RagioneSocialeDestinazione_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSocialeDestinazione.KeyPress
        Dim Lettera As Short
        Lettera = Asc(e.KeyChar)
        ' Enter (code 13) is marked handled so the combo does not process it, while every other
        ' key passes through.
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub RagioneSocialeDestinazione_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.LostFocus
        ' On leaving, the placeholder reappears only if nothing was entered.
        If Me.RagioneSocialeDestinazione.Text = "" Then
            Me.LabelRagioneSocialeDestinazione.Visible = True
        Else
            Me.LabelRagioneSocialeDestinazione.Visible = False
        End If
    End Sub

    Private Sub RagioneSocialeDestinazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.TextChanged
        If Me.RagioneSocialeDestinazione.Text = "" And Me.RagioneSocialeDestinazione.Focused = False Then
            Me.LabelRagioneSocialeDestinazione.Visible = True
        Else
            Me.LabelRagioneSocialeDestinazione.Visible = False
        End If
    End Sub

End Class
