' Fills the label-layout pickers of this label printing form with the field names that fit the
' source that opened it. The shared value DichiarazioniGenerali.g_ChiChiamaStampaEtichetteNEW must
' be set before the call, and it picks one of five groups: the
' F_SchedaAnagrafica/F_ElencoAnagrafiche callers, the F_SchedaArticolo/F_Magazzino callers, a
' document's holder, a document's destination, or a document's lines. For the chosen group, the
' five row pickers TipoColonnaRiga1 to TipoColonnaRiga5 each get one identical list, and
' TipoColonnaBarcode gets the code kinds that group can print. Some entries are read at call time
' from shared custom field names, from the form member CampoAltroTMP or from the checkboxes of
' F_Documenti, so their state at that moment shapes the lists.
Partial Public Class F_StampaEtichetteNEW
    Inherits Form

    ''' <summary>
    ''' Rebuilds every list from nothing on each call, because each branch clears a picker before
    ''' adding to it. It can therefore be called again after the caller value, the custom names or
    ''' the F_Documenti checkboxes change, and old entries are dropped rather than piled up. It
    ''' takes no arguments and returns nothing; all input comes from globals, CampoAltroTMP and
    ''' F_Documenti. Only TipoColonnaBarcode has its Text reset; the row pickers are cleared and
    ''' refilled, but their Text is not set here.
    ''' </summary>
    Sub CaricaComboCorrispondenzaCampi()

        ' The caller name has to match one of the listed strings as Select Case compares them. Any
        ' other value matches no Case, so the method leaves every picker exactly as it was, with
        ' no error.
        Select Case DichiarazioniGenerali.g_ChiChiamaStampaEtichetteNEW
            ' Both registry callers share one list: a blank entry, 13 fixed field labels and nine
            ' custom field names, which gives 23 entries in each row picker.
            Case "F_SchedaAnagrafica", "F_ElencoAnagrafiche"
                ' Clearing first is what keeps a second call from adding a duplicate copy of every
                ' entry to the list.
                TipoColonnaRiga1.Items.Clear()
                ' The blank first entry lets a row be set to print nothing. Every branch adds it
                ' first, so position 0 is the blank choice in every picker.
                TipoColonnaRiga1.Items.Add("")
                TipoColonnaRiga1.Items.Add("Codice")
                TipoColonnaRiga1.Items.Add("RagioneSociale")
                TipoColonnaRiga1.Items.Add("Cognome")
                TipoColonnaRiga1.Items.Add("Nome")
                TipoColonnaRiga1.Items.Add("Indirizzo")
                TipoColonnaRiga1.Items.Add("Cap")
                TipoColonnaRiga1.Items.Add("Comune")
                TipoColonnaRiga1.Items.Add("Provincia")
                TipoColonnaRiga1.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga1.Items.Add("TelefonoCasa")
                TipoColonnaRiga1.Items.Add("TelefonoUfficio")
                TipoColonnaRiga1.Items.Add("CellularePersonale")
                TipoColonnaRiga1.Items.Add("CellulareUfficio")
                ' Mid(s, 1, Len(s) - 1) keeps all but the final character of the stored custom
                ' name, so a seven-character value "ABCDEFG" is listed as "ABCDEF". Each name
                ' needs at least one character: for an empty or Nothing value, Len gives 0, the
                ' length passed becomes -1, and Mid throws an ArgumentException.
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)))
                ' ComboBox items may repeat. If a custom name, once shortened, equals a fixed
                ' label such as Codice, that text appears twice in the picker.
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)))
                ' The nine custom names follow CellulareUfficio in order 1 to 9, so they sit at
                ' positions 14 to 22 of the list.
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)))

                ' Row 2 gets the same entries in the same order as row 1, so a given position
                ' names the same field in every row picker. A change to one row's list has to be
                ' repeated in the other four to keep them aligned.
                TipoColonnaRiga2.Items.Clear()
                TipoColonnaRiga2.Items.Add("")
                TipoColonnaRiga2.Items.Add("Codice")
                TipoColonnaRiga2.Items.Add("RagioneSociale")
                TipoColonnaRiga2.Items.Add("Cognome")
                TipoColonnaRiga2.Items.Add("Nome")
                TipoColonnaRiga2.Items.Add("Indirizzo")
                TipoColonnaRiga2.Items.Add("Cap")
                TipoColonnaRiga2.Items.Add("Comune")
                TipoColonnaRiga2.Items.Add("Provincia")
                TipoColonnaRiga2.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga2.Items.Add("TelefonoCasa")
                TipoColonnaRiga2.Items.Add("TelefonoUfficio")
                TipoColonnaRiga2.Items.Add("CellularePersonale")
                TipoColonnaRiga2.Items.Add("CellulareUfficio")
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)))

                ' Row 3 repeats the row 1 list, including the nine shortened custom names.
                TipoColonnaRiga3.Items.Clear()
                TipoColonnaRiga3.Items.Add("")
                TipoColonnaRiga3.Items.Add("Codice")
                TipoColonnaRiga3.Items.Add("RagioneSociale")
                TipoColonnaRiga3.Items.Add("Cognome")
                TipoColonnaRiga3.Items.Add("Nome")
                TipoColonnaRiga3.Items.Add("Indirizzo")
                TipoColonnaRiga3.Items.Add("Cap")
                TipoColonnaRiga3.Items.Add("Comune")
                TipoColonnaRiga3.Items.Add("Provincia")
                TipoColonnaRiga3.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga3.Items.Add("TelefonoCasa")
                TipoColonnaRiga3.Items.Add("TelefonoUfficio")
                TipoColonnaRiga3.Items.Add("CellularePersonale")
                TipoColonnaRiga3.Items.Add("CellulareUfficio")
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)))

                ' Row 4 repeats the row 1 list unchanged.
                TipoColonnaRiga4.Items.Clear()
                TipoColonnaRiga4.Items.Add("")
                TipoColonnaRiga4.Items.Add("Codice")
                TipoColonnaRiga4.Items.Add("RagioneSociale")
                TipoColonnaRiga4.Items.Add("Cognome")
                TipoColonnaRiga4.Items.Add("Nome")
                TipoColonnaRiga4.Items.Add("Indirizzo")
                TipoColonnaRiga4.Items.Add("Cap")
                TipoColonnaRiga4.Items.Add("Comune")
                TipoColonnaRiga4.Items.Add("Provincia")
                TipoColonnaRiga4.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga4.Items.Add("TelefonoCasa")
                TipoColonnaRiga4.Items.Add("TelefonoUfficio")
                TipoColonnaRiga4.Items.Add("CellularePersonale")
                TipoColonnaRiga4.Items.Add("CellulareUfficio")
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)))

                ' Row 5 is the last copy of the same 23-entry list.
                TipoColonnaRiga5.Items.Clear()
                TipoColonnaRiga5.Items.Add("")
                TipoColonnaRiga5.Items.Add("Codice")
                TipoColonnaRiga5.Items.Add("RagioneSociale")
                TipoColonnaRiga5.Items.Add("Cognome")
                TipoColonnaRiga5.Items.Add("Nome")
                TipoColonnaRiga5.Items.Add("Indirizzo")
                TipoColonnaRiga5.Items.Add("Cap")
                TipoColonnaRiga5.Items.Add("Comune")
                TipoColonnaRiga5.Items.Add("Provincia")
                TipoColonnaRiga5.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga5.Items.Add("TelefonoCasa")
                TipoColonnaRiga5.Items.Add("TelefonoUfficio")
                TipoColonnaRiga5.Items.Add("CellularePersonale")
                TipoColonnaRiga5.Items.Add("CellulareUfficio")
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, (Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)))

                ' Registry labels can carry only a QR code here. This group has no linear Barcode
                ' option, unlike the article group.
                TipoColonnaBarcode.Items.Clear()
                TipoColonnaBarcode.Items.Add("")
                TipoColonnaBarcode.Items.Add("QRCode")

                ' Setting Text to an empty string leaves the code picker showing the blank choice,
                ' not text left over from an earlier call.
                TipoColonnaBarcode.Text = ""

            ' Article and stock callers share a list made of a blank entry, 16 fixed labels, four
            ' custom article field names and "Gruppo Provv.", which gives 22 entries in each row
            ' picker.
            Case "F_SchedaArticolo", "F_Magazzino"
                TipoColonnaRiga1.Items.Clear()
                TipoColonnaRiga1.Items.Add("")
                TipoColonnaRiga1.Items.Add("Codice")
                TipoColonnaRiga1.Items.Add("Descrizione")
                TipoColonnaRiga1.Items.Add("UM")
                TipoColonnaRiga1.Items.Add("CodiceIVA")
                TipoColonnaRiga1.Items.Add("PrezzoAcquisto")
                ' Price labels come in pairs, one plain and one with the "ii" suffix, for the
                ' purchase price and for each of the five sales prices. These pairs make up 12 of
                ' the 16 fixed labels.
                TipoColonnaRiga1.Items.Add("PrezzoAcquistoii")
                TipoColonnaRiga1.Items.Add("PrezzoVendita1")
                TipoColonnaRiga1.Items.Add("PrezzoVendita1ii")
                TipoColonnaRiga1.Items.Add("PrezzoVendita2")
                TipoColonnaRiga1.Items.Add("PrezzoVendita2ii")
                TipoColonnaRiga1.Items.Add("PrezzoVendita3")
                TipoColonnaRiga1.Items.Add("PrezzoVendita3ii")
                TipoColonnaRiga1.Items.Add("PrezzoVendita4")
                TipoColonnaRiga1.Items.Add("PrezzoVendita4ii")
                TipoColonnaRiga1.Items.Add("PrezzoVendita5")
                TipoColonnaRiga1.Items.Add("PrezzoVendita5ii")
                ' As in the registry group, the last character of each custom article name is
                ' dropped, so each of the four names must be non-empty or Mid throws.
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Articolo) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Articolo) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Articolo) - 1)))
                TipoColonnaRiga1.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Articolo) - 1)))
                ' "Gruppo Provv." comes after the four custom names, at position 21, so adding or
                ' removing a custom name moves it.
                TipoColonnaRiga1.Items.Add("Gruppo Provv.")

                ' Row 2 repeats the row 1 article list in the same order, which keeps position
                ' meanings equal across rows.
                TipoColonnaRiga2.Items.Clear()
                TipoColonnaRiga2.Items.Add("")
                TipoColonnaRiga2.Items.Add("Codice")
                TipoColonnaRiga2.Items.Add("Descrizione")
                TipoColonnaRiga2.Items.Add("UM")
                TipoColonnaRiga2.Items.Add("CodiceIVA")
                TipoColonnaRiga2.Items.Add("PrezzoAcquisto")
                TipoColonnaRiga2.Items.Add("PrezzoAcquistoii")
                TipoColonnaRiga2.Items.Add("PrezzoVendita1")
                TipoColonnaRiga2.Items.Add("PrezzoVendita1ii")
                TipoColonnaRiga2.Items.Add("PrezzoVendita2")
                TipoColonnaRiga2.Items.Add("PrezzoVendita2ii")
                TipoColonnaRiga2.Items.Add("PrezzoVendita3")
                TipoColonnaRiga2.Items.Add("PrezzoVendita3ii")
                TipoColonnaRiga2.Items.Add("PrezzoVendita4")
                TipoColonnaRiga2.Items.Add("PrezzoVendita4ii")
                TipoColonnaRiga2.Items.Add("PrezzoVendita5")
                TipoColonnaRiga2.Items.Add("PrezzoVendita5ii")
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Articolo) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Articolo) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Articolo) - 1)))
                TipoColonnaRiga2.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Articolo) - 1)))
                ' Each row list ends with "Gruppo Provv.", just as row 1 does.
                TipoColonnaRiga2.Items.Add("Gruppo Provv.")

                ' Rows 3 to 5 below are further copies of the same 22 entries.
                TipoColonnaRiga3.Items.Clear()
                TipoColonnaRiga3.Items.Add("")
                TipoColonnaRiga3.Items.Add("Codice")
                TipoColonnaRiga3.Items.Add("Descrizione")
                TipoColonnaRiga3.Items.Add("UM")
                TipoColonnaRiga3.Items.Add("CodiceIVA")
                TipoColonnaRiga3.Items.Add("PrezzoAcquisto")
                TipoColonnaRiga3.Items.Add("PrezzoAcquistoii")
                TipoColonnaRiga3.Items.Add("PrezzoVendita1")
                TipoColonnaRiga3.Items.Add("PrezzoVendita1ii")
                TipoColonnaRiga3.Items.Add("PrezzoVendita2")
                TipoColonnaRiga3.Items.Add("PrezzoVendita2ii")
                TipoColonnaRiga3.Items.Add("PrezzoVendita3")
                TipoColonnaRiga3.Items.Add("PrezzoVendita3ii")
                TipoColonnaRiga3.Items.Add("PrezzoVendita4")
                TipoColonnaRiga3.Items.Add("PrezzoVendita4ii")
                TipoColonnaRiga3.Items.Add("PrezzoVendita5")
                TipoColonnaRiga3.Items.Add("PrezzoVendita5ii")
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Articolo) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Articolo) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Articolo) - 1)))
                TipoColonnaRiga3.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Articolo) - 1)))
                TipoColonnaRiga3.Items.Add("Gruppo Provv.")

                TipoColonnaRiga4.Items.Clear()
                TipoColonnaRiga4.Items.Add("")
                TipoColonnaRiga4.Items.Add("Codice")
                TipoColonnaRiga4.Items.Add("Descrizione")
                TipoColonnaRiga4.Items.Add("UM")
                TipoColonnaRiga4.Items.Add("CodiceIVA")
                TipoColonnaRiga4.Items.Add("PrezzoAcquisto")
                TipoColonnaRiga4.Items.Add("PrezzoAcquistoii")
                TipoColonnaRiga4.Items.Add("PrezzoVendita1")
                TipoColonnaRiga4.Items.Add("PrezzoVendita1ii")
                TipoColonnaRiga4.Items.Add("PrezzoVendita2")
                TipoColonnaRiga4.Items.Add("PrezzoVendita2ii")
                TipoColonnaRiga4.Items.Add("PrezzoVendita3")
                TipoColonnaRiga4.Items.Add("PrezzoVendita3ii")
                TipoColonnaRiga4.Items.Add("PrezzoVendita4")
                TipoColonnaRiga4.Items.Add("PrezzoVendita4ii")
                TipoColonnaRiga4.Items.Add("PrezzoVendita5")
                TipoColonnaRiga4.Items.Add("PrezzoVendita5ii")
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Articolo) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Articolo) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Articolo) - 1)))
                TipoColonnaRiga4.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Articolo) - 1)))
                TipoColonnaRiga4.Items.Add("Gruppo Provv.")

                TipoColonnaRiga5.Items.Clear()
                TipoColonnaRiga5.Items.Add("")
                TipoColonnaRiga5.Items.Add("Codice")
                TipoColonnaRiga5.Items.Add("Descrizione")
                TipoColonnaRiga5.Items.Add("UM")
                TipoColonnaRiga5.Items.Add("CodiceIVA")
                TipoColonnaRiga5.Items.Add("PrezzoAcquisto")
                TipoColonnaRiga5.Items.Add("PrezzoAcquistoii")
                TipoColonnaRiga5.Items.Add("PrezzoVendita1")
                TipoColonnaRiga5.Items.Add("PrezzoVendita1ii")
                TipoColonnaRiga5.Items.Add("PrezzoVendita2")
                TipoColonnaRiga5.Items.Add("PrezzoVendita2ii")
                TipoColonnaRiga5.Items.Add("PrezzoVendita3")
                TipoColonnaRiga5.Items.Add("PrezzoVendita3ii")
                TipoColonnaRiga5.Items.Add("PrezzoVendita4")
                TipoColonnaRiga5.Items.Add("PrezzoVendita4ii")
                TipoColonnaRiga5.Items.Add("PrezzoVendita5")
                TipoColonnaRiga5.Items.Add("PrezzoVendita5ii")
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo1Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo1Articolo) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo2Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo2Articolo) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo3Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo3Articolo) - 1)))
                TipoColonnaRiga5.Items.Add(Mid(DichiarazioniGenerali.g_NomeCampo4Articolo, 1, (Len(DichiarazioniGenerali.g_NomeCampo4Articolo) - 1)))
                TipoColonnaRiga5.Items.Add("Gruppo Provv.")

                ' Only this group and the document lines group offer both code kinds. Here Barcode
                ' is at position 1 and QRCode at position 2.
                TipoColonnaBarcode.Items.Clear()
                TipoColonnaBarcode.Items.Add("")
                TipoColonnaBarcode.Items.Add("Barcode")
                TipoColonnaBarcode.Items.Add("QRCode")

                ' Same reset as in the registry branch, so the code picker starts on the blank
                ' choice.
                TipoColonnaBarcode.Text = ""

            ' The document holder list is a shorter form of the registry list: the blank entry,
            ' the nine labels from Codice to "Cap Comune (Pr.)", and CampoAltroTMP, for 11
            ' entries. No phone labels and no shared custom names are offered here.
            Case "Documento_StampaIntestatario"
                TipoColonnaRiga1.Items.Clear()
                TipoColonnaRiga1.Items.Add("")
                TipoColonnaRiga1.Items.Add("Codice")
                TipoColonnaRiga1.Items.Add("RagioneSociale")
                TipoColonnaRiga1.Items.Add("Cognome")
                TipoColonnaRiga1.Items.Add("Nome")
                TipoColonnaRiga1.Items.Add("Indirizzo")
                TipoColonnaRiga1.Items.Add("Cap")
                TipoColonnaRiga1.Items.Add("Comune")
                TipoColonnaRiga1.Items.Add("Provincia")
                TipoColonnaRiga1.Items.Add("Cap Comune (Pr.)")
                ' CampoAltroTMP is read at call time and added as it is, without dropping a
                ' character, so it must already hold the wanted text when this runs. If it is
                ' Nothing, Items.Add throws an ArgumentNullException.
                TipoColonnaRiga1.Items.Add(CampoAltroTMP)

                ' Rows 2 to 5 get the same eleven entries, each ending with the current
                ' CampoAltroTMP.
                TipoColonnaRiga2.Items.Clear()
                TipoColonnaRiga2.Items.Add("")
                TipoColonnaRiga2.Items.Add("Codice")
                TipoColonnaRiga2.Items.Add("RagioneSociale")
                TipoColonnaRiga2.Items.Add("Cognome")
                TipoColonnaRiga2.Items.Add("Nome")
                TipoColonnaRiga2.Items.Add("Indirizzo")
                TipoColonnaRiga2.Items.Add("Cap")
                TipoColonnaRiga2.Items.Add("Comune")
                TipoColonnaRiga2.Items.Add("Provincia")
                TipoColonnaRiga2.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga2.Items.Add(CampoAltroTMP)

                TipoColonnaRiga3.Items.Clear()
                TipoColonnaRiga3.Items.Add("")
                TipoColonnaRiga3.Items.Add("Codice")
                TipoColonnaRiga3.Items.Add("RagioneSociale")
                TipoColonnaRiga3.Items.Add("Cognome")
                TipoColonnaRiga3.Items.Add("Nome")
                TipoColonnaRiga3.Items.Add("Indirizzo")
                TipoColonnaRiga3.Items.Add("Cap")
                TipoColonnaRiga3.Items.Add("Comune")
                TipoColonnaRiga3.Items.Add("Provincia")
                TipoColonnaRiga3.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga3.Items.Add(CampoAltroTMP)

                TipoColonnaRiga4.Items.Clear()
                TipoColonnaRiga4.Items.Add("")
                TipoColonnaRiga4.Items.Add("Codice")
                TipoColonnaRiga4.Items.Add("RagioneSociale")
                TipoColonnaRiga4.Items.Add("Cognome")
                TipoColonnaRiga4.Items.Add("Nome")
                TipoColonnaRiga4.Items.Add("Indirizzo")
                TipoColonnaRiga4.Items.Add("Cap")
                TipoColonnaRiga4.Items.Add("Comune")
                TipoColonnaRiga4.Items.Add("Provincia")
                TipoColonnaRiga4.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga4.Items.Add(CampoAltroTMP)

                TipoColonnaRiga5.Items.Clear()
                TipoColonnaRiga5.Items.Add("")
                TipoColonnaRiga5.Items.Add("Codice")
                TipoColonnaRiga5.Items.Add("RagioneSociale")
                TipoColonnaRiga5.Items.Add("Cognome")
                TipoColonnaRiga5.Items.Add("Nome")
                TipoColonnaRiga5.Items.Add("Indirizzo")
                TipoColonnaRiga5.Items.Add("Cap")
                TipoColonnaRiga5.Items.Add("Comune")
                TipoColonnaRiga5.Items.Add("Provincia")
                TipoColonnaRiga5.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga5.Items.Add(CampoAltroTMP)

                TipoColonnaBarcode.Items.Clear()
                TipoColonnaBarcode.Items.Add("")
                ' Holder labels are offered only the QRCode kind.
                TipoColonnaBarcode.Items.Add("QRCode")

                TipoColonnaBarcode.Text = ""


            ' The destination list has its own field set, with no Codice or name labels. It holds
            ' the blank entry, Destinazione, the labels from Indirizzo to "Cap Comune (Pr.)", then
            ' Nazione, Telefono and Note, for ten entries.
            Case "Documento_StampaDestinazione"
                TipoColonnaRiga1.Items.Clear()
                TipoColonnaRiga1.Items.Add("")
                ' Destinazione takes position 1, where the other groups put Codice.
                TipoColonnaRiga1.Items.Add("Destinazione")
                TipoColonnaRiga1.Items.Add("Indirizzo")
                TipoColonnaRiga1.Items.Add("Cap")
                TipoColonnaRiga1.Items.Add("Comune")
                TipoColonnaRiga1.Items.Add("Provincia")
                TipoColonnaRiga1.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga1.Items.Add("Nazione")
                TipoColonnaRiga1.Items.Add("Telefono")
                TipoColonnaRiga1.Items.Add("Note")

                ' Rows 2 to 5 get the same ten entries in the same order. Nothing in this branch
                ' depends on shared custom names or on other forms.
                TipoColonnaRiga2.Items.Clear()
                TipoColonnaRiga2.Items.Add("")
                TipoColonnaRiga2.Items.Add("Destinazione")
                TipoColonnaRiga2.Items.Add("Indirizzo")
                TipoColonnaRiga2.Items.Add("Cap")
                TipoColonnaRiga2.Items.Add("Comune")
                TipoColonnaRiga2.Items.Add("Provincia")
                TipoColonnaRiga2.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga2.Items.Add("Nazione")
                TipoColonnaRiga2.Items.Add("Telefono")
                TipoColonnaRiga2.Items.Add("Note")

                TipoColonnaRiga3.Items.Clear()
                TipoColonnaRiga3.Items.Add("")
                TipoColonnaRiga3.Items.Add("Destinazione")
                TipoColonnaRiga3.Items.Add("Indirizzo")
                TipoColonnaRiga3.Items.Add("Cap")
                TipoColonnaRiga3.Items.Add("Comune")
                TipoColonnaRiga3.Items.Add("Provincia")
                TipoColonnaRiga3.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga3.Items.Add("Nazione")
                TipoColonnaRiga3.Items.Add("Telefono")
                TipoColonnaRiga3.Items.Add("Note")

                TipoColonnaRiga4.Items.Clear()
                TipoColonnaRiga4.Items.Add("")
                TipoColonnaRiga4.Items.Add("Destinazione")
                TipoColonnaRiga4.Items.Add("Indirizzo")
                TipoColonnaRiga4.Items.Add("Cap")
                TipoColonnaRiga4.Items.Add("Comune")
                TipoColonnaRiga4.Items.Add("Provincia")
                TipoColonnaRiga4.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga4.Items.Add("Nazione")
                TipoColonnaRiga4.Items.Add("Telefono")
                TipoColonnaRiga4.Items.Add("Note")

                TipoColonnaRiga5.Items.Clear()
                TipoColonnaRiga5.Items.Add("")
                TipoColonnaRiga5.Items.Add("Destinazione")
                TipoColonnaRiga5.Items.Add("Indirizzo")
                TipoColonnaRiga5.Items.Add("Cap")
                TipoColonnaRiga5.Items.Add("Comune")
                TipoColonnaRiga5.Items.Add("Provincia")
                TipoColonnaRiga5.Items.Add("Cap Comune (Pr.)")
                TipoColonnaRiga5.Items.Add("Nazione")
                TipoColonnaRiga5.Items.Add("Telefono")
                TipoColonnaRiga5.Items.Add("Note")

                TipoColonnaBarcode.Items.Clear()
                TipoColonnaBarcode.Items.Add("")
                ' Destination labels are also offered only QRCode.
                TipoColonnaBarcode.Items.Add("QRCode")

                TipoColonnaBarcode.Text = ""

            ' The document lines list depends on two checkboxes of F_Documenti read at call time.
            ' Its length ranges from 7 entries, with both boxes off, to 10 entries, with both on.
            Case "Documento_StampaRigheDocumento"

                ' The fixed part is the blank entry, Codice, Descrizione, UM, CodiceIVA, Prezzo
                ' and Totale. Unlike the article group, there is a single Prezzo label plus a
                ' Totale label.
                TipoColonnaRiga1.Items.Clear()
                TipoColonnaRiga1.Items.Add("")
                TipoColonnaRiga1.Items.Add("Codice")
                TipoColonnaRiga1.Items.Add("Descrizione")

                TipoColonnaRiga1.Items.Add("UM")
                TipoColonnaRiga1.Items.Add("CodiceIVA")

                TipoColonnaRiga1.Items.Add("Prezzo")
                TipoColonnaRiga1.Items.Add("Totale")

                ' With Lotti checked, Lotto and ScadenzaLotto are added together right after
                ' Totale, at positions 7 and 8.
                If F_Documenti.Lotti.Checked = True Then
                    TipoColonnaRiga1.Items.Add("Lotto")
                    TipoColonnaRiga1.Items.Add("ScadenzaLotto")
                End If

                ' With Seriali checked, the name held in g_NomeCodiceIdentificativoArticolo is
                ' added after the lot labels. It lands at position 9 when Lotti is also checked
                ' and at position 7 when it is not, so any code that relies on positions must
                ' allow for both checkboxes.
                If F_Documenti.Seriali.Checked = True Then
                    ' Unlike the custom names in the first two groups, this name is added as it
                    ' is, with no character dropped.
                    TipoColonnaRiga1.Items.Add(g_NomeCodiceIdentificativoArticolo)
                End If

                ' Rows 2 to 5 repeat the same block, with both checkbox tests, so all five pickers
                ' get the same list for a given checkbox state.
                TipoColonnaRiga2.Items.Clear()
                TipoColonnaRiga2.Items.Add("")
                TipoColonnaRiga2.Items.Add("Codice")
                TipoColonnaRiga2.Items.Add("Descrizione")

                TipoColonnaRiga2.Items.Add("UM")
                TipoColonnaRiga2.Items.Add("CodiceIVA")

                TipoColonnaRiga2.Items.Add("Prezzo")
                TipoColonnaRiga2.Items.Add("Totale")

                If F_Documenti.Lotti.Checked = True Then
                    TipoColonnaRiga2.Items.Add("Lotto")
                    TipoColonnaRiga2.Items.Add("ScadenzaLotto")
                End If

                If F_Documenti.Seriali.Checked = True Then
                    TipoColonnaRiga2.Items.Add(g_NomeCodiceIdentificativoArticolo)
                End If

                TipoColonnaRiga3.Items.Clear()
                TipoColonnaRiga3.Items.Add("")
                TipoColonnaRiga3.Items.Add("Codice")
                TipoColonnaRiga3.Items.Add("Descrizione")

                TipoColonnaRiga3.Items.Add("UM")
                TipoColonnaRiga3.Items.Add("CodiceIVA")

                TipoColonnaRiga3.Items.Add("Prezzo")
                TipoColonnaRiga3.Items.Add("Totale")

                If F_Documenti.Lotti.Checked = True Then
                    TipoColonnaRiga3.Items.Add("Lotto")
                    TipoColonnaRiga3.Items.Add("ScadenzaLotto")
                End If

                If F_Documenti.Seriali.Checked = True Then
                    TipoColonnaRiga3.Items.Add(g_NomeCodiceIdentificativoArticolo)
                End If

                TipoColonnaRiga4.Items.Clear()
                TipoColonnaRiga4.Items.Add("")
                TipoColonnaRiga4.Items.Add("Codice")
                TipoColonnaRiga4.Items.Add("Descrizione")

                TipoColonnaRiga4.Items.Add("UM")
                TipoColonnaRiga4.Items.Add("CodiceIVA")

                TipoColonnaRiga4.Items.Add("Prezzo")
                TipoColonnaRiga4.Items.Add("Totale")

                If F_Documenti.Lotti.Checked = True Then
                    TipoColonnaRiga4.Items.Add("Lotto")
                    TipoColonnaRiga4.Items.Add("ScadenzaLotto")
                End If

                If F_Documenti.Seriali.Checked = True Then
                    TipoColonnaRiga4.Items.Add(g_NomeCodiceIdentificativoArticolo)
                End If

                TipoColonnaRiga5.Items.Clear()
                TipoColonnaRiga5.Items.Add("")
                TipoColonnaRiga5.Items.Add("Codice")
                TipoColonnaRiga5.Items.Add("Descrizione")

                TipoColonnaRiga5.Items.Add("UM")
                TipoColonnaRiga5.Items.Add("CodiceIVA")

                TipoColonnaRiga5.Items.Add("Prezzo")
                TipoColonnaRiga5.Items.Add("Totale")

                If F_Documenti.Lotti.Checked = True Then
                    TipoColonnaRiga5.Items.Add("Lotto")
                    TipoColonnaRiga5.Items.Add("ScadenzaLotto")
                End If

                If F_Documenti.Seriali.Checked = True Then
                    TipoColonnaRiga5.Items.Add(g_NomeCodiceIdentificativoArticolo)
                End If

                'CHECK SUL BARCODE
                TipoColonnaBarcode.Items.Clear()
                ' The code picker is built after the rows and makes its own test of Seriali.
                TipoColonnaBarcode.Items.Add("")
                ' When Seriali is checked, the identifying code name is offered as a code source
                ' as well and is placed before Barcode. That moves Barcode from position 1 to 2
                ' and QRCode from 2 to 3.
                If F_Documenti.Seriali.Checked = True Then
                    TipoColonnaBarcode.Items.Add(g_NomeCodiceIdentificativoArticolo)
                End If
                ' Barcode and QRCode are always offered in this branch, whatever the checkboxes
                ' hold.
                TipoColonnaBarcode.Items.Add("Barcode")
                TipoColonnaBarcode.Items.Add("QRCode")

                ' As in the other branches, the code picker text is cleared so that no earlier
                ' choice shows after the list changes.
                TipoColonnaBarcode.Text = ""

        End Select

    End Sub


End Class
