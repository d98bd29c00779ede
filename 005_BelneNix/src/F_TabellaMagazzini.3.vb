' A form that edits a fixed set of twenty warehouse slots, each shown as a description text box
' and an "active" check box, plus a set of Predefinito controls marking one slot as the default.
' CaricaMagazzini fills the slots from TabellaMagazzini rows, read through the shared
' ConnessioneDB connection and the shared g_Comando string. It then checks the default slot's
' control from an INI setting stored per database. ControllaCampi normalises the slots in place:
' it keeps slot 01 active and named, gives active slots a placeholder name, and blanks inactive
' ones.
Partial Public Class F_TabellaMagazzini
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each row is routed to its pair of controls by the Codice value, which must be exactly the
    ''' two-digit text "01" to "20". A row with "1" or "21" matches no Case and is skipped silently.
    ''' A slot with no matching row keeps whatever its controls already held, and with duplicate
    ''' codes the last row read wins.
    ''' </summary>
    Public Sub CaricaMagazzini()
        ' A new command is built on every call, but it reuses ConnessioneDB, which must already be
        ' open when ExecuteReader runs.
        Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim MioRead As MySql.Data.MySqlClient.MySqlDataReader
        Dim Codice As String
        ' Reused further down to hold the default-warehouse code read from the INI file; the query
        ' results never touch it.
        Codice = ""

        ' Assigning g_Comando overwrites the shared text it held before this call. Rows with
        ' Indice 0 or lower are excluded by the query.
        g_Comando = " select * from TabellaMagazzini where Indice > 0 "

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        MioRead = Cmd.ExecuteReader()
        ' With no rows nothing in the slots changes, and the reader is still closed below.
        If MioRead.HasRows = True Then
            Do While MioRead.Read()
                Select Case MioRead("Codice")
                    Case "01"
                        ' Converti10 turns the stored Attivo value into the Boolean that Checked
                        ' needs. The description and the flag always come from the same row.
                        DescrizioneMagazzino01.Text = MioRead("Descrizione")
                        AttivoMagazzino01.Checked = Converti10(MioRead("Attivo"))
                    Case "02"
                        DescrizioneMagazzino02.Text = MioRead("Descrizione")
                        AttivoMagazzino02.Checked = Converti10(MioRead("Attivo"))
                    Case "03"
                        DescrizioneMagazzino03.Text = MioRead("Descrizione")
                        AttivoMagazzino03.Checked = Converti10(MioRead("Attivo"))
                    Case "04"
                        DescrizioneMagazzino04.Text = MioRead("Descrizione")
                        AttivoMagazzino04.Checked = Converti10(MioRead("Attivo"))
                    Case "05"
                        DescrizioneMagazzino05.Text = MioRead("Descrizione")
                        AttivoMagazzino05.Checked = Converti10(MioRead("Attivo"))
                    Case "06"
                        DescrizioneMagazzino06.Text = MioRead("Descrizione")
                        AttivoMagazzino06.Checked = Converti10(MioRead("Attivo"))
                    Case "07"
                        DescrizioneMagazzino07.Text = MioRead("Descrizione")
                        AttivoMagazzino07.Checked = Converti10(MioRead("Attivo"))
                    Case "08"
                        DescrizioneMagazzino08.Text = MioRead("Descrizione")
                        AttivoMagazzino08.Checked = Converti10(MioRead("Attivo"))
                    Case "09"
                        DescrizioneMagazzino09.Text = MioRead("Descrizione")
                        AttivoMagazzino09.Checked = Converti10(MioRead("Attivo"))
                    Case "10"
                        DescrizioneMagazzino10.Text = MioRead("Descrizione")
                        AttivoMagazzino10.Checked = Converti10(MioRead("Attivo"))
                    Case "11"
                        DescrizioneMagazzino11.Text = MioRead("Descrizione")
                        AttivoMagazzino11.Checked = Converti10(MioRead("Attivo"))
                    Case "12"
                        DescrizioneMagazzino12.Text = MioRead("Descrizione")
                        AttivoMagazzino12.Checked = Converti10(MioRead("Attivo"))
                    Case "13"
                        DescrizioneMagazzino13.Text = MioRead("Descrizione")
                        AttivoMagazzino13.Checked = Converti10(MioRead("Attivo"))
                    Case "14"
                        DescrizioneMagazzino14.Text = MioRead("Descrizione")
                        AttivoMagazzino14.Checked = Converti10(MioRead("Attivo"))
                    Case "15"
                        DescrizioneMagazzino15.Text = MioRead("Descrizione")
                        AttivoMagazzino15.Checked = Converti10(MioRead("Attivo"))
                    Case "16"
                        DescrizioneMagazzino16.Text = MioRead("Descrizione")
                        AttivoMagazzino16.Checked = Converti10(MioRead("Attivo"))
                    Case "17"
                        DescrizioneMagazzino17.Text = MioRead("Descrizione")
                        AttivoMagazzino17.Checked = Converti10(MioRead("Attivo"))
                    Case "18"
                        DescrizioneMagazzino18.Text = MioRead("Descrizione")
                        AttivoMagazzino18.Checked = Converti10(MioRead("Attivo"))
                    Case "19"
                        DescrizioneMagazzino19.Text = MioRead("Descrizione")
                        AttivoMagazzino19.Checked = Converti10(MioRead("Attivo"))
                    ' "20" is the highest code handled because the form has no controls past slot
                    ' 20.
                    Case "20"
                        DescrizioneMagazzino20.Text = MioRead("Descrizione")
                        AttivoMagazzino20.Checked = Converti10(MioRead("Attivo"))
                End Select
            Loop
        End If
        ' MySQL allows only one open reader per connection, so the reader must be closed before
        ' ConnessioneDB runs any other command.
        MioRead.Close()

        ' The file sits under the user's roaming AppData in a BelneNix folder. The section is
        ' g_NomeDatabase, so each database keeps its own default warehouse. If the key is missing,
        ' the result is "".
        Codice = LeggiSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", "", False)
        ' A missing key ("") and any unrecognised value both select slot 1. For example, a stored
        ' "7" without zero padding falls to Case Else and checks Predefinito1. Falling back to
        ' slot 01 suits ControllaCampi, which never lets slot 01 be inactive. Only the chosen
        ' control is set to True here; no other Predefinito control is touched.
        Select Case Codice
            Case ""
                Predefinito1.Checked = True
            Case "01"
                Predefinito1.Checked = True
            Case "02"
                Predefinito2.Checked = True
            Case "03"
                Predefinito3.Checked = True
            Case "04"
                Predefinito4.Checked = True
            Case "05"
                Predefinito5.Checked = True
            Case "06"
                Predefinito6.Checked = True
            Case "07"
                Predefinito7.Checked = True
            Case "08"
                Predefinito8.Checked = True
            Case "09"
                Predefinito9.Checked = True
            Case "10"
                Predefinito10.Checked = True
            Case "11"
                Predefinito11.Checked = True
            Case "12"
                Predefinito12.Checked = True
            Case "13"
                Predefinito13.Checked = True
            Case "14"
                Predefinito14.Checked = True
            Case "15"
                Predefinito15.Checked = True
            Case "16"
                Predefinito16.Checked = True
            Case "17"
                Predefinito17.Checked = True
            Case "18"
                Predefinito18.Checked = True
            Case "19"
                Predefinito19.Checked = True
            Case "20"
                Predefinito20.Checked = True
            Case Else
                Predefinito1.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' The method returns nothing and changes only the slot controls. In the first pass, slot 01 is
    ''' forced on and every active slot whose description is blank or only spaces gets "Magazzino
    ''' NN". In the second pass, every inactive slot from 02 to 20 has its description erased.
    ''' Example: slot 05 active with "   " becomes "Magazzino 05"; slot 06 unchecked with "Retro"
    ''' becomes "".
    ''' </summary>
    Public Sub ControllaCampi()
        ' Slot 01 can't be switched off, because an unchecked box is turned back on here. This
        ' keeps at least one active, named warehouse at all times.
        If AttivoMagazzino01.Checked = False Then
            AttivoMagazzino01.Checked = True
        End If
        ' Trim makes a description of only spaces count as empty, so "  " is replaced by the
        ' placeholder too.
        If Trim(DescrizioneMagazzino01.Text) = "" Then
            DescrizioneMagazzino01.Text = "Magazzino 01"
        End If

        ' VB's And evaluates both sides without short-circuiting. That is harmless here, since
        ' both sides are plain property reads. The placeholder number matches the slot number, so
        ' each slot gets a distinct default name.
        If AttivoMagazzino02.Checked = True And Trim(DescrizioneMagazzino02.Text) = "" Then
            DescrizioneMagazzino02.Text = "Magazzino 02"
        End If
        If AttivoMagazzino03.Checked = True And Trim(DescrizioneMagazzino03.Text) = "" Then
            DescrizioneMagazzino03.Text = "Magazzino 03"
        End If
        If AttivoMagazzino04.Checked = True And Trim(DescrizioneMagazzino04.Text) = "" Then
            DescrizioneMagazzino04.Text = "Magazzino 04"
        End If
        If AttivoMagazzino05.Checked = True And Trim(DescrizioneMagazzino05.Text) = "" Then
            DescrizioneMagazzino05.Text = "Magazzino 05"
        End If
        If AttivoMagazzino06.Checked = True And Trim(DescrizioneMagazzino06.Text) = "" Then
            DescrizioneMagazzino06.Text = "Magazzino 06"
        End If
        If AttivoMagazzino07.Checked = True And Trim(DescrizioneMagazzino07.Text) = "" Then
            DescrizioneMagazzino07.Text = "Magazzino 07"
        End If
        If AttivoMagazzino08.Checked = True And Trim(DescrizioneMagazzino08.Text) = "" Then
            DescrizioneMagazzino08.Text = "Magazzino 08"
        End If
        If AttivoMagazzino09.Checked = True And Trim(DescrizioneMagazzino09.Text) = "" Then
            DescrizioneMagazzino09.Text = "Magazzino 09"
        End If
        If AttivoMagazzino10.Checked = True And Trim(DescrizioneMagazzino10.Text) = "" Then
            DescrizioneMagazzino10.Text = "Magazzino 10"
        End If
        If AttivoMagazzino11.Checked = True And Trim(DescrizioneMagazzino11.Text) = "" Then
            DescrizioneMagazzino11.Text = "Magazzino 11"
        End If
        If AttivoMagazzino12.Checked = True And Trim(DescrizioneMagazzino12.Text) = "" Then
            DescrizioneMagazzino12.Text = "Magazzino 12"
        End If
        If AttivoMagazzino13.Checked = True And Trim(DescrizioneMagazzino13.Text) = "" Then
            DescrizioneMagazzino13.Text = "Magazzino 13"
        End If
        If AttivoMagazzino14.Checked = True And Trim(DescrizioneMagazzino14.Text) = "" Then
            DescrizioneMagazzino14.Text = "Magazzino 14"
        End If
        If AttivoMagazzino15.Checked = True And Trim(DescrizioneMagazzino15.Text) = "" Then
            DescrizioneMagazzino15.Text = "Magazzino 15"
        End If
        If AttivoMagazzino16.Checked = True And Trim(DescrizioneMagazzino16.Text) = "" Then
            DescrizioneMagazzino16.Text = "Magazzino 16"
        End If
        If AttivoMagazzino17.Checked = True And Trim(DescrizioneMagazzino17.Text) = "" Then
            DescrizioneMagazzino17.Text = "Magazzino 17"
        End If
        If AttivoMagazzino18.Checked = True And Trim(DescrizioneMagazzino18.Text) = "" Then
            DescrizioneMagazzino18.Text = "Magazzino 18"
        End If
        If AttivoMagazzino19.Checked = True And Trim(DescrizioneMagazzino19.Text) = "" Then
            DescrizioneMagazzino19.Text = "Magazzino 19"
        End If
        If AttivoMagazzino20.Checked = True And Trim(DescrizioneMagazzino20.Text) = "" Then
            DescrizioneMagazzino20.Text = "Magazzino 20"
        End If
        ' Slots from 02 on drop any typed description once unchecked, so an inactive slot is
        ' always left with empty text. The two passes work on disjoint slots, active and inactive,
        ' so their order does not change the result.
        If AttivoMagazzino02.Checked = False Then
            DescrizioneMagazzino02.Text = ""
        End If
        If AttivoMagazzino03.Checked = False Then
            DescrizioneMagazzino03.Text = ""
        End If
        If AttivoMagazzino04.Checked = False Then
            DescrizioneMagazzino04.Text = ""
        End If
        If AttivoMagazzino05.Checked = False Then
            DescrizioneMagazzino05.Text = ""
        End If
        If AttivoMagazzino06.Checked = False Then
            DescrizioneMagazzino06.Text = ""
        End If
        If AttivoMagazzino07.Checked = False Then
            DescrizioneMagazzino07.Text = ""
        End If
        If AttivoMagazzino08.Checked = False Then
            DescrizioneMagazzino08.Text = ""
        End If
        If AttivoMagazzino09.Checked = False Then
            DescrizioneMagazzino09.Text = ""
        End If
        If AttivoMagazzino10.Checked = False Then
            DescrizioneMagazzino10.Text = ""
        End If
        If AttivoMagazzino11.Checked = False Then
            DescrizioneMagazzino11.Text = ""
        End If
        If AttivoMagazzino12.Checked = False Then
            DescrizioneMagazzino12.Text = ""
        End If
        If AttivoMagazzino13.Checked = False Then
            DescrizioneMagazzino13.Text = ""
        End If
        If AttivoMagazzino14.Checked = False Then
            DescrizioneMagazzino14.Text = ""
        End If
        If AttivoMagazzino15.Checked = False Then
            DescrizioneMagazzino15.Text = ""
        End If
        If AttivoMagazzino16.Checked = False Then
            DescrizioneMagazzino16.Text = ""
        End If
        If AttivoMagazzino17.Checked = False Then
            DescrizioneMagazzino17.Text = ""
        End If
        If AttivoMagazzino18.Checked = False Then
            DescrizioneMagazzino18.Text = ""
        End If
        If AttivoMagazzino19.Checked = False Then
            DescrizioneMagazzino19.Text = ""
        End If
        ' Slot 20 is the last one handled. Adding slots means extending both passes here and both
        ' Select Case blocks in CaricaMagazzini.
        If AttivoMagazzino20.Checked = False Then
            DescrizioneMagazzino20.Text = ""
        End If

    End Sub

End Class
