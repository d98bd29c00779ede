' Loads a saved label layout from the database into this form's controls. One query returns every
' setting row stored under the index typed in the Indice box. Each row carries a setting name plus
' a string value column and an integer value column, and the name decides which control receives
' which value. Checked states come from the integer column, texts and numeric fields from the
' string column, and colors from a string holding a packed ARGB integer. Once the rows are read
' the reader is closed, and only then are the preview and the paper-type parameters refreshed, so
' both work from the values just loaded.
Imports MySql.Data.MySqlClient

Partial Public Class F_StampaEtichetteNEWConfigurazione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ExecuteReader needs ConnessioneDB to be open already, because this method never opens a
    ''' connection itself. A control whose setting has no row keeps whatever it showed before, so an
    ''' index with few saved rows leaves earlier values in place.
    ''' </summary>
    Public Sub CaricaDatiEtichetta()

        Dim Comando As New MySqlCommand
        Dim Lettore As MySql.Data.MySqlClient.MySqlDataReader
        Dim NomeVariabile As Object
        Dim ColoreRGB As Color

        ' The query text is stored in g_Comando, which is not declared in this method, so other
        ' code that reads that variable afterwards will see this SELECT.
        g_Comando = "Select * FROM TabellaVariabiliNEW WHERE IndiceTEXT = @IndiceTEXT "

        Comando.CommandText = g_Comando
        ' Indice.Text is bound as a parameter rather than concatenated, so the index is passed as
        ' a value and quotes in it do not change the statement's text.
        Comando.Parameters.AddWithValue("@IndiceTEXT", Me.Indice.Text)

        Comando.Connection = ConnessioneDB

        ' Connector/NET allows only one open data reader per connection, so this reader must be
        ' closed before any other command runs on ConnessioneDB.
        Lettore = Comando.ExecuteReader

        ' With no matching rows the loop is skipped and every control keeps its current value.
        If Lettore.HasRows = True Then
            While Lettore.Read() = True

                ' This column holds the setting key, and its value selects one branch below. A
                ' name that matches no branch is read and ignored. If the same name appears in
                ' several rows, the last row read wins, because each match simply overwrites the
                ' control.
                NomeVariabile = Lettore.Item("NomeVariabile")


                ' Every key is the F_StampaEtichetteNEW_ prefix followed by the control name.
                ' Adding a setting means adding a branch with that exact key and the matching
                ' value column.
                If NomeVariabile = "F_StampaEtichetteNEW_NomeEtichetta" Then
                    Me.NomeEtichetta.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Verticale" Then
                    ' On/off settings are stored as integers and turned into a Checked state
                    ' through Converti10. CInt throws an exception when the column is DBNull,
                    ' which stops the load partway through.
                    Me.Verticale.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Orizzontale" Then
                    Me.Orizzontale.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga1Verticale" Then
                    Me.Riga1Verticale.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga2Verticale" Then
                    Me.Riga2Verticale.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga3Verticale" Then
                    Me.Riga3Verticale.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga4Verticale" Then
                    Me.Riga4Verticale.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga5Verticale" Then
                    Me.Riga5Verticale.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga1" Then
                    Me.Riga1.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga2" Then
                    Me.Riga2.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga3" Then
                    Me.Riga3.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga4" Then
                    Me.Riga4.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_Riga5" Then
                    Me.Riga5.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_DimensioneRiga1" Then
                    ' Sizes, positions and barcode dimensions are kept as text in ValoreString and
                    ' copied unchanged into text boxes, with no parsing at this point.
                    Me.DimensioneRiga1.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_DimensioneRiga2" Then
                    Me.DimensioneRiga2.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_DimensioneRiga3" Then
                    Me.DimensioneRiga3.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_DimensioneRiga4" Then
                    Me.DimensioneRiga4.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_DimensioneRiga5" Then
                    Me.DimensioneRiga5.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_GrassettoRiga1" Then
                    Me.GrassettoRiga1.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_GrassettoRiga2" Then
                    Me.GrassettoRiga2.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_GrassettoRiga3" Then
                    Me.GrassettoRiga3.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_GrassettoRiga4" Then
                    Me.GrassettoRiga4.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_GrassettoRiga5" Then
                    Me.GrassettoRiga5.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_VisualizzaRiga1" Then
                    Me.VisualizzaRiga1.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_VisualizzaRiga2" Then
                    Me.VisualizzaRiga2.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_VisualizzaRiga3" Then
                    Me.VisualizzaRiga3.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_VisualizzaRiga4" Then
                    Me.VisualizzaRiga4.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_VisualizzaRiga5" Then
                    Me.VisualizzaRiga5.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_VisualizzaCodiceABarre" Then
                    Me.VisualizzaCodiceABarre.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_FontRiga1" Then
                    Me.FontRiga1.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_FontRiga2" Then
                    Me.FontRiga2.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_FontRiga3" Then
                    Me.FontRiga3.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_FontRiga4" Then
                    Me.FontRiga4.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_FontRiga5" Then
                    Me.FontRiga5.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_XRiga1" Then
                    Me.XRiga1.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_XRiga2" Then
                    Me.XRiga2.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_XRiga3" Then
                    Me.XRiga3.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_XRiga4" Then
                    Me.XRiga4.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_XRiga5" Then
                    Me.XRiga5.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_YRiga1" Then
                    Me.YRiga1.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_YRiga2" Then
                    Me.YRiga2.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_YRiga3" Then
                    Me.YRiga3.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_YRiga4" Then
                    Me.YRiga4.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_YRiga5" Then
                    Me.YRiga5.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_TipoBarcode" Then
                    ' The barcode and QR code choices are two separate stored flags, each applied
                    ' on its own. The form therefore shows whatever combination the rows contain.
                    Me.TipoBarcode.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_TipoQRCode" Then
                    Me.TipoQRCode.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_SoloBarcode" Then
                    Me.SoloBarcode.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_CodiceABarre" Then
                    Me.CodiceABarre.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_LarghezzaBarcode" Then
                    Me.LarghezzaBarcode.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_AltezzaBarcode" Then
                    Me.AltezzaBarcode.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_XBarcode" Then
                    Me.XBarcode.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_YBarcode" Then
                    Me.YBarcode.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_FormatoCarta" Then
                    ' The paper format and its code are loaded as two separate texts, and nothing
                    ' here checks that they agree.
                    Me.FormatoCarta.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_CodiceFormatoCarta" Then
                    Me.CodiceFormatoCarta.Text = Lettore.Item("ValoreString")
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_CorsivoRiga1" Then
                    Me.CorsivoRiga1.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_CorsivoRiga2" Then
                    Me.CorsivoRiga2.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_CorsivoRiga3" Then
                    Me.CorsivoRiga3.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_CorsivoRiga4" Then
                    Me.CorsivoRiga4.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_CorsivoRiga5" Then
                    Me.CorsivoRiga5.Checked = Converti10(CInt(Lettore.Item("ValoreInteger")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_ColoreRiga1" Then
                    ' A color is stored as the decimal text of a 32-bit ARGB integer. CInt parses
                    ' that text, and Color.FromArgb unpacks alpha, red, green and blue from its
                    ' bytes. For example, "-16777216" (0xFF000000) gives opaque black, while "255"
                    ' gives alpha 0 and blue 255, a fully transparent color. Text that is not a
                    ' number makes CInt throw.
                    Me.ColoreRiga1.BackColor = Color.FromArgb(CInt(Lettore.Item("ValoreString")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_ColoreRiga2" Then
                    Me.ColoreRiga2.BackColor = Color.FromArgb(CInt(Lettore.Item("ValoreString")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_ColoreRiga3" Then
                    Me.ColoreRiga3.BackColor = Color.FromArgb(CInt(Lettore.Item("ValoreString")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_ColoreRiga4" Then
                    Me.ColoreRiga4.BackColor = Color.FromArgb(CInt(Lettore.Item("ValoreString")))
                ElseIf NomeVariabile = "F_StampaEtichetteNEW_ColoreRiga5" Then
                    Me.ColoreRiga5.BackColor = Color.FromArgb(CInt(Lettore.Item("ValoreString")))
                End If

            End While
        End If

        ' Closing the reader here, before the two refresh calls, frees the connection for any
        ' command those calls may run.
        Lettore.Close()


        ' This runs only after all controls are filled, so the preview reflects the loaded layout
        ' rather than a mix of old and new values.
        AggiornaAnteprima()

        ' This is also called last, after the preview, so it acts on the fully loaded paper format
        ' fields.
        AggiornaParametriTipoCarta()


    End Sub

End Class
