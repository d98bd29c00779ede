' Extends the article-card form with combo-box loading, combo-list configuration and a key filter
' for the fifth sales-discount box. CaricaCombo refills five combo boxes, Campo1 to Campo5, from
' TabellaDatiCombo over the shared connection ConnessioneDB, and each list starts with an empty
' entry. Five ConfiguraCampo click handlers each reopen the F_DatiCombo dialog on a fresh
' instance. They pass the list to edit through the global g_RiferimentoCombo, which is set before
' ShowDialog and cleared after it returns.
Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by CaricaCombo from the Campo4_Articolo and Campo5_Articolo rows.
    ''' </summary>
    Friend WithEvents Campo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo5 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Set to True by each ConfiguraCampo handler just before the combo-data dialog opens.
    ''' </summary>
    Dim AggiornaCombo As Boolean

    Private Sub ScontoVendita5TEXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ScontoVendita5TEXT.KeyPress
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' se preme il punto lo trasforma in virgola
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Select Case (Asc(e.KeyChar))
            Case Is = 46
                e.KeyChar = Chr(44)
            Case Is = 13
                e.Handled = True
        End Select
        Dim keyascii As Integer
        keyascii = Convert.ToInt32(e.KeyChar)
        ' The final Handled value is decided here: it is true only for Enter (13), so Enter is
        ' swallowed and every other key, including the converted comma, reaches the box.
        e.Handled = (keyascii = 13)
    End Sub

    ''' <summary>
    ''' Rebuilds all five lists from scratch: items are cleared first, so calling it again does not
    ''' duplicate entries.
    ''' </summary>
    Public Sub CaricaCombo()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' carica le combo a partire dalla tabella DatiCombo
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim cmCmdTmp As New MySql.Data.MySqlClient.MySqlCommand
        Dim MyDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim Riferimento As Object
        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()
        Campo5.Items.Clear()
        ' A blank first item in each list lets the user leave a field empty; if the query returns
        ' no rows, this blank is each combo's only item.
        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")
        Campo5.Items.Add("")
        ' Ordering by RiferimentoCombo, then NumeroRiga keeps each combo's entries in stored row
        ' order, because rows are appended as they are read; the statement is also kept in the
        ' global g_Comando.
        g_Comando = "Select * From TabellaDatiCombo Where " & _
                    "RiferimentoCombo = 'Campo1_Articolo' or " & _
                    "RiferimentoCombo = 'Campo2_Articolo' or " & _
                    "RiferimentoCombo = 'Campo3_Articolo' or " & _
                    "RiferimentoCombo = 'Campo4_Articolo' or " & _
                    "RiferimentoCombo = 'Campo5_Articolo' " & _
                    "ORDER BY RiferimentoCombo, NumeroRiga"
        cmCmdTmp.CommandText = g_Comando
        cmCmdTmp.Connection = ConnessioneDB
        MyDataReader = cmCmdTmp.ExecuteReader()
        If MyDataReader.HasRows Then
            Do While MyDataReader.Read()
                Riferimento = MyDataReader.Item("RiferimentoCombo")
                ' Each row goes to the combo that matches its reference string, and its
                ' Descrizione value becomes the item.
                Select Case Riferimento
                    Case "Campo1_Articolo"
                        Campo1.Items.Add(MyDataReader.Item("Descrizione"))
                    Case "Campo2_Articolo"
                        Campo2.Items.Add(MyDataReader.Item("Descrizione"))
                    Case "Campo3_Articolo"
                        Campo3.Items.Add(MyDataReader.Item("Descrizione"))
                    Case "Campo4_Articolo"
                        Campo4.Items.Add(MyDataReader.Item("Descrizione"))
                    Case "Campo5_Articolo"
                        Campo5.Items.Add(MyDataReader.Item("Descrizione"))
                End Select
            Loop
        End If
        ' The reader is closed so the shared connection can run other commands, since MySQL allows
        ' one open reader per connection.
        MyDataReader.Close()
    End Sub

    Private Sub ConfiguraCampo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo1.Click
        ' Any error from disposing the previous dialog is ignored, and normal error handling
        ' resumes right after; the next use of the default instance F_DatiCombo then works on a
        ' new form.
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Campo1 Articolo"
        ' The dialog learns which list to edit from this global, which is cleared once the modal
        ' dialog returns.
        g_RiferimentoCombo = "Campo1_Articolo"
        AggiornaCombo = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    ''' <summary>
    ''' Same sequence as ConfiguraCampo1_Click, for the Campo2_Articolo list.
    ''' </summary>
    Private Sub ConfiguraCampo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo2.Click
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Campo2 Articolo"
        g_RiferimentoCombo = "Campo2_Articolo"
        AggiornaCombo = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    ''' <summary>
    ''' Same sequence as ConfiguraCampo1_Click, for the Campo3_Articolo list.
    ''' </summary>
    Private Sub ConfiguraCampo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo3.Click
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Campo3 Articolo"
        g_RiferimentoCombo = "Campo3_Articolo"
        AggiornaCombo = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    ''' <summary>
    ''' Same sequence as ConfiguraCampo1_Click, for the Campo4_Articolo list.
    ''' </summary>
    Private Sub ConfiguraCampo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo4.Click
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Campo4 Articolo"
        g_RiferimentoCombo = "Campo4_Articolo"
        AggiornaCombo = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    ''' <summary>
    ''' Same sequence as ConfiguraCampo1_Click, for the Campo5_Articolo list.
    ''' </summary>
    Private Sub ConfiguraCampo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCampo5.Click
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Campo5 Articolo"
        g_RiferimentoCombo = "Campo5_Articolo"
        AggiornaCombo = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click

    End Sub
End Class
