' Fills the article panel of the form with data from the GrigliaPulsanti grid. Each child control
' inside GroupBoxArticoli is matched to a grid row through its Tag and TrovaNumeroPulsante, where
' column 1 of the row holds the button number. CaricaPulsanti walks those controls and, depending
' on each control's type, writes the code, the description, the discounted price or an image read
' from the database. NumeroPulsantePresenteInGriglia does the lookup and passes the matched row
' back through the shared field NumeroRigaGrigliaPulsanti. Page MouseUp events and
' Listino_SelectedIndexChanged rerun CaricaPulsanti, and controls with no matching row are hidden
' or, when AbilitaConfigurazionePulsante is checked, offered for association.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

#Region "Variabili"
    'Dichiarazione delle variabili generali interne alla form
#End Region

#Region "Procedura visualizzazione immagini e nomi pulsanti"
    ''' <summary>
    ''' Rebuilds every article control from the grid and does nothing when TrovaListinoSelezionato
    ''' returns an empty string. ConnessioneDBL is opened only if it is closed, and closed again at
    ''' the end, because the PictureBox branch reads images through it.
    ''' </summary>
    Public Sub CaricaPulsanti()
        Dim Scontolistino, listino, PrezzoNudo As Double
        Dim ScontoAnagr1, ScontoAnagr2 As Double
        Dim LabelTMP As String
        Dim PassImage() As Byte
        If TrovaListinoSelezionato() = "" Then
            Exit Sub
        End If
        If ConnessioneDBL.State = ConnectionState.Closed Then
            ConnessioneDBL.Open()
        End If

        PulisciPulsanti()
        For Each element As Object In GroupBoxArticoli.Controls
            For Each element1 As Object In element.Controls
                ' The lookup below leaves NumeroRigaGrigliaPulsanti untouched when no row matches,
                ' so it is reset to 0 before each call, and only the found branch reads it.
                NumeroRigaGrigliaPulsanti = 0
                If NumeroPulsantePresenteInGriglia(TrovaNumeroPulsante(element1.tag)) = True Then
                    If element1.GetType.Name = "TextBox" Then
                        element1.text = GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(2).FormattedValue
                    End If
                    If element1.GetType.Name = "Label" Then
                        element1.visible = True
                        ' Kit articles (column 5 equal to "ArticoloCompostoKit") are shown in bold
                        ' italic and take their base price from column 6 instead of column 4.
                        If GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(5).FormattedValue = "ArticoloCompostoKit" Then
                            element1.font = New Font("Arial", element1.font.size, FontStyle.Bold Or FontStyle.Italic)
                            PrezzoNudo = ConvertiInNumeroPerDB(GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(6).FormattedValue)
                        Else
                            PrezzoNudo = ConvertiInNumeroPerDB(GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(4).FormattedValue)
                        End If

                        listino = ConvertiInNumeroPerDB(GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(7).FormattedValue)
                        Scontolistino = ConvertiInNumeroPerDB(GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(8).FormattedValue)
                        ScontoAnagr1 = ConvertiInNumero(Sconto1Anagrafica.Text)
                        ScontoAnagr2 = ConvertiInNumero(Sconto2Anagrafica.Text)

                        ' CalcolaSommaSconti merges the customer discounts into the list
                        ' discounts: the first customer discount goes with column 7 and the second
                        ' with column 8.
                        listino = CalcolaSommaSconti(listino, ScontoAnagr1)
                        Scontolistino = CalcolaSommaSconti(Scontolistino, ScontoAnagr2)

                        ' Kit labels end up empty, so the price computed above is not shown for
                        ' them.
                        If GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(5).FormattedValue = "ArticoloCompostoKit" Then
                            element1.text = ""
                        Else
                            ' CalcolaSconto runs only when at least one merged discount is
                            ' nonzero; otherwise the base price is formatted as it is. Both cases
                            ' use g_DecimaliPrezzo decimals.
                            If listino <> 0 Or Scontolistino <> 0 Then
                                element1.text = FormatNumber(CalcolaSconto(PrezzoNudo, listino, Scontolistino), g_DecimaliPrezzo)
                            Else
                                element1.text = FormatNumber(PrezzoNudo, g_DecimaliPrezzo)
                            End If
                        End If
                    End If
                    If element1.GetType.Name = "Button" Then
                        element1.visible = True
                        If VisualizzaCodice.Checked = True Then
                            ' With VisualizzaCodice checked, the caption is "(code) ", then
                            ' Chr(10) & Chr(13), then the description, e.g. "(A12) " on one line
                            ' and "Pane" under it. When it is unchecked, only the description from
                            ' column 3 is shown.
                            element1.text = "(" & GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(2).FormattedValue & ") " & Chr(10) & Chr(13) & GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(3).FormattedValue
                        Else
                            element1.text = GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(3).FormattedValue
                        End If
                        element1.backcolor = SubTotale.BackColor
                        element1.UseVisualStyleBackColor = True
                        ' In configuration mode the button keeps its image, moved to the top
                        ' centre; otherwise the image is dropped and the text is centred.
                        If AbilitaConfigurazionePulsante.Checked = True Then
                            element1.imagealign = ContentAlignment.TopCenter
                        Else
                            element1.image = Nothing
                            element1.imagealign = ContentAlignment.MiddleCenter
                        End If
                    End If
                    If element1.GetType.Name = "PictureBox" Then
                        ' Column 0 holds the article index, and Val turns a non-numeric or empty
                        ' cell into 0.
                        LabelTMP = "SELECT * FROM TabellaImmaginiArticoli where IndiceArticolo = " & Val(GrigliaPulsanti.Rows(NumeroRigaGrigliaPulsanti).Cells(0).FormattedValue)
                        Try
                            Dim comando As New OleDb.OleDbCommand(LabelTMP, ConnessioneDBL)
                            Dim n As Integer = 300000
                            Dim ImgMap(n - 1) As Byte
                            ' SequentialAccess streams the row's columns in order, and only the
                            ' first returned row is read.
                            Dim reader As OleDbDataReader = comando.ExecuteReader(CommandBehavior.SequentialAccess)
                            reader.Read()
                            ' If no row exists or the column cannot be read as bytes, the
                            ' exception is caught below and the picture box keeps whatever image
                            ' it already had.
                            PassImage = reader("Immagine")

                            ''da qui in avanti visualizza l'immagine
                            If PassImage.Length > 0 Then
                                Dim ms As New System.IO.MemoryStream(PassImage, True)
                                ms.Write(PassImage, 0, PassImage.Length)
                                ' Create Bitmap from Stream
                                Dim bmpReload As System.Drawing.Bitmap
                                bmpReload = New System.Drawing.Bitmap(ms)
                                ' Assegno a Picture Box
                                element1.Image = bmpReload
                                element1.SizeMode = PictureBoxSizeMode.Zoom

                            Else
                                element1.Image = ImmagineNoImage.Image
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    ' The enabled state is set on the parent container, not on the child, so the
                    ' last child processed for a container decides it.
                    element.enabled = True
                Else
                    If element1.GetType.Name = "Label" Then
                        element1.visible = False
                    End If
                    If element1.GetType.Name = "PictureBox" Then
                        element1.Image = Nothing
                    End If
                    ' Without a match, configuration mode turns a button still showing "-" into an
                    ' "Associa Articolo" button that spans the container with equal side margins;
                    ' for example, width 200 and Left 10 give a width of 180. The container stays
                    ' enabled.
                    If AbilitaConfigurazionePulsante.Checked = True Then
                        If element1.GetType().Name = "Button" Then

                            If element1.text = "-" Then
                                element1.text = "Associa Articolo"
                                element1.width = element.width - element1.left * 2
                                element1.backcolor = Color.FromArgb(248, 248, 248)
                                element1.UseVisualStyleBackColor = False
                                element1.visible = True
                            End If


                        End If
                        element.enabled = True
                    Else
                        ' Outside configuration mode, the button is reset to the "-" placeholder
                        ' and hidden, and the container is disabled. Its width is 70 scaled by
                        ' RapportoLunghezza times CoeffLunghezza, so a product of 1.5 gives 105.
                        If element1.GetType().Name = "Button" Then
                            element1.text = "-"
                            element1.width = 70 * (RapportoLunghezza * CoeffLunghezza)
                            element1.image = Nothing
                            element1.backcolor = SubTotale.BackColor
                            element1.UseVisualStyleBackColor = True
                            element1.visible = False
                        End If
                        element.enabled = False
                    End If
                End If
            Next
        Next
        GroupBoxArticoli.Visible = True
        If ConnessioneDBL.State = ConnectionState.Open Then
            ConnessioneDBL.Close()
        End If
    End Sub

#End Region

#Region "Procedura per la ricerca della riga corrispondente al numero del pulsante"
    ''' <summary>
    ''' Scans rows from the top and stops at the first one whose column 1, read with Val, equals
    ''' NumeroTMP, storing that row index in NumeroRigaGrigliaPulsanti for CaricaPulsanti. With no
    ''' match the function returns its default False. A number 0 matches any row whose column 1 is
    ''' empty or non-numeric.
    ''' </summary>
    Public Function NumeroPulsantePresenteInGriglia(NumeroTMP As Integer) As Boolean

        Dim NumeroRiga As Integer

        For NumeroRiga = 0 To GrigliaPulsanti.RowCount - 1
            If Val(GrigliaPulsanti.Rows(NumeroRiga).Cells(1).FormattedValue) = NumeroTMP Then
                NumeroPulsantePresenteInGriglia = True

                NumeroRigaGrigliaPulsanti = NumeroRiga
                Exit For
            End If

        Next NumeroRiga


    End Function
#End Region


#Region "Eventi"

    ''' <summary>
    ''' Each page's MouseUp reloads the buttons, and the same event also runs Pagina_MouseUp below.
    ''' </summary>
    Private Sub Pagina1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina1.MouseUp

        CaricaPulsanti()

    End Sub
    Private Sub Pagina2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina2.MouseUp

        CaricaPulsanti()
    End Sub
    Private Sub Pagina3_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina3.MouseUp

        CaricaPulsanti()
    End Sub


    Private Sub Pagina4_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina4.MouseUp

        CaricaPulsanti()
    End Sub


    Private Sub Pagina5_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina5.MouseUp

        CaricaPulsanti()
    End Sub


    Private Sub Pagina6_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina6.MouseUp

        CaricaPulsanti()
    End Sub


    Private Sub Pagina7_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina7.MouseUp
        CaricaPulsanti()
    End Sub
    Private Sub Pagina8_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina8.MouseUp

        CaricaPulsanti()
    End Sub
    Private Sub Pagina9_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina9.MouseUp

        CaricaPulsanti()
    End Sub


    Private Sub Pagina10_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina10.MouseUp
        CaricaPulsanti()
    End Sub
    Private Sub Pagina11_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina11.MouseUp
        CaricaPulsanti()
    End Sub

    Private Sub Pagina12_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina12.MouseUp
        CaricaPulsanti()
    End Sub
    Private Sub Pagina13_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina13.MouseUp
        CaricaPulsanti()
    End Sub

    Private Sub Pagina14_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina14.MouseUp
        CaricaPulsanti()
    End Sub

    Private Sub Pagina15_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina15.MouseUp
        CaricaPulsanti()
    End Sub
    Private Sub Pagina16_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina16.MouseUp
        CaricaPulsanti()
    End Sub
    ' Switching page also sets the page name that the lines take (g_NomePaginaSelezionata).
    Private Sub Pagina_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Pagina1.MouseUp, Pagina2.MouseUp, Pagina3.MouseUp, Pagina4.MouseUp, Pagina5.MouseUp, Pagina6.MouseUp, Pagina7.MouseUp, Pagina8.MouseUp, Pagina9.MouseUp, Pagina10.MouseUp, Pagina11.MouseUp, Pagina12.MouseUp, Pagina13.MouseUp, Pagina14.MouseUp, Pagina15.MouseUp, Pagina16.MouseUp
        ' All sixteen page controls are bound here as well as to their own handlers, so both
        ' handlers run on a single MouseUp.
        ControllaEsistenzaArticoliPagina()
    End Sub

    ''' <summary>
    ''' Reloads all buttons; CaricaPulsanti itself checks TrovaListinoSelezionato and stops if it
    ''' returns an empty string.
    ''' </summary>
    Private Sub Listino_SelectedIndexChanged(sender As Object, e As System.EventArgs)
        CaricaPulsanti()
    End Sub

#End Region
End Class
