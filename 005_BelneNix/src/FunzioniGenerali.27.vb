' Seeds two default label-printing configurations, keyed "01" and "02", into the shared variables
' table through the two-dimensional array VTabellaVariabiliNEW. Each configuration is built the
' same way: clear the array, fill rows 1 to 65 with one variable per row, then hand the array to
' ScriviInTabellaVariabiliNEW to be persisted. The order of calls matters: the first batch must be
' written before the second clear and refill, because both configurations reuse the same rows.
' Column 1 of every row carries the configuration key, column 2 the variable name, and column 3 or
' column 4 the value.
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Security.Cryptography

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Writes both default label layouts in one pass, with no parameters and no return value; any
    ''' change to one row's variable name has to be made in both blocks so that row k means the same
    ''' setting in both configurations.
    ''' </summary>
    Public Sub CreaConfigurazioniEtichetteDefault()

        ' Configuration key copied into column 1 of every row, so the persisting routine can group
        ' the 65 variables under one label layout; it is reassigned to "02" before the second
        ' block reuses the array.
        Dim NomeCampo As String

        ' Resets the shared array before filling it, so the batch holds only the rows this routine
        ' sets and no leftovers from earlier callers.
        PulisciVettoreTabellaVariabiliNEW()

        ' Key of the first layout; every row below repeats it in column 1 rather than storing it
        ' once.
        NomeCampo = "01"

        ' Row 1 names the layout; text-like and numeric settings are stored in column 3, while
        ' on/off switches further down use column 4 instead.
        VTabellaVariabiliNEW(1, 1) = NomeCampo
        VTabellaVariabiliNEW(1, 2) = "F_StampaEtichetteNEW_NomeEtichetta"
        VTabellaVariabiliNEW(1, 3) = "Pacchi100x60"

        ' Printer name left empty, so this default is not tied to any installed printer.
        VTabellaVariabiliNEW(2, 1) = NomeCampo
        VTabellaVariabiliNEW(2, 2) = "F_StampaEtichetteNEW_Stampante"
        VTabellaVariabiliNEW(2, 3) = ""

        VTabellaVariabiliNEW(3, 1) = NomeCampo
        VTabellaVariabiliNEW(3, 2) = "F_StampaEtichetteNEW_Riga1"
        VTabellaVariabiliNEW(3, 3) = "Azienda di prova ..."

        VTabellaVariabiliNEW(4, 1) = NomeCampo
        VTabellaVariabiliNEW(4, 2) = "F_StampaEtichetteNEW_Riga2"
        VTabellaVariabiliNEW(4, 3) = "Via Milano, 123/A"

        VTabellaVariabiliNEW(5, 1) = NomeCampo
        VTabellaVariabiliNEW(5, 2) = "F_StampaEtichetteNEW_Riga3"
        VTabellaVariabiliNEW(5, 3) = "00100 Roma (RM)"

        VTabellaVariabiliNEW(6, 1) = NomeCampo
        VTabellaVariabiliNEW(6, 2) = "F_StampaEtichetteNEW_Riga4"
        VTabellaVariabiliNEW(6, 3) = "Tel. 06.12345678"

        VTabellaVariabiliNEW(7, 1) = NomeCampo
        VTabellaVariabiliNEW(7, 2) = "F_StampaEtichetteNEW_Riga5"
        VTabellaVariabiliNEW(7, 3) = ""

        VTabellaVariabiliNEW(8, 1) = NomeCampo
        VTabellaVariabiliNEW(8, 2) = "F_StampaEtichetteNEW_DimensioneRiga1"
        VTabellaVariabiliNEW(8, 3) = 28

        VTabellaVariabiliNEW(9, 1) = NomeCampo
        VTabellaVariabiliNEW(9, 2) = "F_StampaEtichetteNEW_DimensioneRiga2"
        VTabellaVariabiliNEW(9, 3) = 28

        VTabellaVariabiliNEW(10, 1) = NomeCampo
        VTabellaVariabiliNEW(10, 2) = "F_StampaEtichetteNEW_DimensioneRiga3"
        VTabellaVariabiliNEW(10, 3) = 28

        VTabellaVariabiliNEW(11, 1) = NomeCampo
        VTabellaVariabiliNEW(11, 2) = "F_StampaEtichetteNEW_DimensioneRiga4"
        VTabellaVariabiliNEW(11, 3) = 28

        VTabellaVariabiliNEW(12, 1) = NomeCampo
        VTabellaVariabiliNEW(12, 2) = "F_StampaEtichetteNEW_DimensioneRiga5"
        VTabellaVariabiliNEW(12, 3) = 9

        ' Rows 13 to 17 set the font family of each line; every line of both layouts uses the same
        ' family.
        VTabellaVariabiliNEW(13, 1) = NomeCampo
        VTabellaVariabiliNEW(13, 2) = "F_StampaEtichetteNEW_FontRiga1"
        VTabellaVariabiliNEW(13, 3) = "Arial"

        VTabellaVariabiliNEW(14, 1) = NomeCampo
        VTabellaVariabiliNEW(14, 2) = "F_StampaEtichetteNEW_FontRiga2"
        VTabellaVariabiliNEW(14, 3) = "Arial"

        VTabellaVariabiliNEW(15, 1) = NomeCampo
        VTabellaVariabiliNEW(15, 2) = "F_StampaEtichetteNEW_FontRiga3"
        VTabellaVariabiliNEW(15, 3) = "Arial"

        VTabellaVariabiliNEW(16, 1) = NomeCampo
        VTabellaVariabiliNEW(16, 2) = "F_StampaEtichetteNEW_FontRiga4"
        VTabellaVariabiliNEW(16, 3) = "Arial"

        VTabellaVariabiliNEW(17, 1) = NomeCampo
        VTabellaVariabiliNEW(17, 2) = "F_StampaEtichetteNEW_FontRiga5"
        VTabellaVariabiliNEW(17, 3) = "Arial"

        ' Rows 18 to 22 are the horizontal positions of the lines; all zero here, so every line
        ' starts at the same left edge.
        VTabellaVariabiliNEW(18, 1) = NomeCampo
        VTabellaVariabiliNEW(18, 2) = "F_StampaEtichetteNEW_XRiga1"
        VTabellaVariabiliNEW(18, 3) = 0

        VTabellaVariabiliNEW(19, 1) = NomeCampo
        VTabellaVariabiliNEW(19, 2) = "F_StampaEtichetteNEW_XRiga2"
        VTabellaVariabiliNEW(19, 3) = 0

        VTabellaVariabiliNEW(20, 1) = NomeCampo
        VTabellaVariabiliNEW(20, 2) = "F_StampaEtichetteNEW_XRiga3"
        VTabellaVariabiliNEW(20, 3) = 0

        VTabellaVariabiliNEW(21, 1) = NomeCampo
        VTabellaVariabiliNEW(21, 2) = "F_StampaEtichetteNEW_XRiga4"
        VTabellaVariabiliNEW(21, 3) = 0

        VTabellaVariabiliNEW(22, 1) = NomeCampo
        VTabellaVariabiliNEW(22, 2) = "F_StampaEtichetteNEW_XRiga5"
        VTabellaVariabiliNEW(22, 3) = 0

        VTabellaVariabiliNEW(23, 1) = NomeCampo
        VTabellaVariabiliNEW(23, 2) = "F_StampaEtichetteNEW_YRiga1"
        VTabellaVariabiliNEW(23, 3) = 2

        VTabellaVariabiliNEW(24, 1) = NomeCampo
        VTabellaVariabiliNEW(24, 2) = "F_StampaEtichetteNEW_YRiga2"
        VTabellaVariabiliNEW(24, 3) = 14

        VTabellaVariabiliNEW(25, 1) = NomeCampo
        VTabellaVariabiliNEW(25, 2) = "F_StampaEtichetteNEW_YRiga3"
        VTabellaVariabiliNEW(25, 3) = 26

        VTabellaVariabiliNEW(26, 1) = NomeCampo
        VTabellaVariabiliNEW(26, 2) = "F_StampaEtichetteNEW_YRiga4"
        VTabellaVariabiliNEW(26, 3) = 38

        VTabellaVariabiliNEW(27, 1) = NomeCampo
        VTabellaVariabiliNEW(27, 2) = "F_StampaEtichetteNEW_YRiga5"
        VTabellaVariabiliNEW(27, 3) = 0

        ' Rows 28 to 32 describe the barcode: its content, width, height and position; this layout
        ' has no barcode, so all five are empty strings rather than numbers.
        VTabellaVariabiliNEW(28, 1) = NomeCampo
        VTabellaVariabiliNEW(28, 2) = "F_StampaEtichetteNEW_CodiceABarre"
        VTabellaVariabiliNEW(28, 3) = ""

        ' In the second layout the same row holds the number 0, so whatever reads these rows back
        ' must accept either an empty string or a number for the same variable.
        VTabellaVariabiliNEW(29, 1) = NomeCampo
        VTabellaVariabiliNEW(29, 2) = "F_StampaEtichetteNEW_LarghezzaBarcode"
        VTabellaVariabiliNEW(29, 3) = ""

        VTabellaVariabiliNEW(30, 1) = NomeCampo
        VTabellaVariabiliNEW(30, 2) = "F_StampaEtichetteNEW_AltezzaBarcode"
        VTabellaVariabiliNEW(30, 3) = ""

        VTabellaVariabiliNEW(31, 1) = NomeCampo
        VTabellaVariabiliNEW(31, 2) = "F_StampaEtichetteNEW_XBarcode"
        VTabellaVariabiliNEW(31, 3) = ""

        VTabellaVariabiliNEW(32, 1) = NomeCampo
        VTabellaVariabiliNEW(32, 2) = "F_StampaEtichetteNEW_YBarcode"
        VTabellaVariabiliNEW(32, 3) = ""

        VTabellaVariabiliNEW(33, 1) = NomeCampo
        VTabellaVariabiliNEW(33, 2) = "F_StampaEtichetteNEW_GrassettoRiga1"
        VTabellaVariabiliNEW(33, 4) = 1

        VTabellaVariabiliNEW(34, 1) = NomeCampo
        VTabellaVariabiliNEW(34, 2) = "F_StampaEtichetteNEW_GrassettoRiga2"
        VTabellaVariabiliNEW(34, 4) = 0

        VTabellaVariabiliNEW(35, 1) = NomeCampo
        VTabellaVariabiliNEW(35, 2) = "F_StampaEtichetteNEW_GrassettoRiga3"
        VTabellaVariabiliNEW(35, 4) = 0

        VTabellaVariabiliNEW(36, 1) = NomeCampo
        VTabellaVariabiliNEW(36, 2) = "F_StampaEtichetteNEW_GrassettoRiga4"
        VTabellaVariabiliNEW(36, 4) = 0

        VTabellaVariabiliNEW(37, 1) = NomeCampo
        VTabellaVariabiliNEW(37, 2) = "F_StampaEtichetteNEW_GrassettoRiga5"
        VTabellaVariabiliNEW(37, 4) = 0

        ' Rows 38 and 39 form a complementary pair for page orientation: this layout sets
        ' Orizzontale to 1 and Verticale to 0, and the second layout swaps them.
        VTabellaVariabiliNEW(38, 1) = NomeCampo
        VTabellaVariabiliNEW(38, 2) = "F_StampaEtichetteNEW_Verticale"
        VTabellaVariabiliNEW(38, 4) = 0

        VTabellaVariabiliNEW(39, 1) = NomeCampo
        VTabellaVariabiliNEW(39, 2) = "F_StampaEtichetteNEW_Orizzontale"
        VTabellaVariabiliNEW(39, 4) = 1

        ' Rows 40 to 44 are per-line rotation flags, kept separate from the page orientation pair
        ' above; none is set in this layout.
        VTabellaVariabiliNEW(40, 1) = NomeCampo
        VTabellaVariabiliNEW(40, 2) = "F_StampaEtichetteNEW_Riga1Verticale"
        VTabellaVariabiliNEW(40, 4) = 0

        VTabellaVariabiliNEW(41, 1) = NomeCampo
        VTabellaVariabiliNEW(41, 2) = "F_StampaEtichetteNEW_Riga2Verticale"
        VTabellaVariabiliNEW(41, 4) = 0

        VTabellaVariabiliNEW(42, 1) = NomeCampo
        VTabellaVariabiliNEW(42, 2) = "F_StampaEtichetteNEW_Riga3Verticale"
        VTabellaVariabiliNEW(42, 4) = 0

        VTabellaVariabiliNEW(43, 1) = NomeCampo
        VTabellaVariabiliNEW(43, 2) = "F_StampaEtichetteNEW_Riga4Verticale"
        VTabellaVariabiliNEW(43, 4) = 0

        VTabellaVariabiliNEW(44, 1) = NomeCampo
        VTabellaVariabiliNEW(44, 2) = "F_StampaEtichetteNEW_Riga5Verticale"
        VTabellaVariabiliNEW(44, 4) = 0

        VTabellaVariabiliNEW(45, 1) = NomeCampo
        VTabellaVariabiliNEW(45, 2) = "F_StampaEtichetteNEW_VisualizzaRiga1"
        VTabellaVariabiliNEW(45, 4) = 1

        VTabellaVariabiliNEW(46, 1) = NomeCampo
        VTabellaVariabiliNEW(46, 2) = "F_StampaEtichetteNEW_VisualizzaRiga2"
        VTabellaVariabiliNEW(46, 4) = 1

        VTabellaVariabiliNEW(47, 1) = NomeCampo
        VTabellaVariabiliNEW(47, 2) = "F_StampaEtichetteNEW_VisualizzaRiga3"
        VTabellaVariabiliNEW(47, 4) = 1

        VTabellaVariabiliNEW(48, 1) = NomeCampo
        VTabellaVariabiliNEW(48, 2) = "F_StampaEtichetteNEW_VisualizzaRiga4"
        VTabellaVariabiliNEW(48, 4) = 1

        VTabellaVariabiliNEW(49, 1) = NomeCampo
        VTabellaVariabiliNEW(49, 2) = "F_StampaEtichetteNEW_VisualizzaRiga5"
        VTabellaVariabiliNEW(49, 4) = 0

        ' Barcode display is off here, consistent with the empty barcode content in row 28.
        VTabellaVariabiliNEW(50, 1) = NomeCampo
        VTabellaVariabiliNEW(50, 2) = "F_StampaEtichetteNEW_VisualizzaCodiceABarre"
        VTabellaVariabiliNEW(50, 4) = 0

        ' Rows 51 and 52 choose the symbol type as another complementary pair; both layouts select
        ' the linear barcode and leave the QR code off.
        VTabellaVariabiliNEW(51, 1) = NomeCampo
        VTabellaVariabiliNEW(51, 2) = "F_StampaEtichetteNEW_TipoBarcode"
        VTabellaVariabiliNEW(51, 4) = 1

        VTabellaVariabiliNEW(52, 1) = NomeCampo
        VTabellaVariabiliNEW(52, 2) = "F_StampaEtichetteNEW_TipoQRCode"
        VTabellaVariabiliNEW(52, 4) = 0

        ' Row 53 would print only the code without the text lines; it is off in both layouts.
        VTabellaVariabiliNEW(53, 1) = NomeCampo
        VTabellaVariabiliNEW(53, 2) = "F_StampaEtichetteNEW_SoloBarcode"
        VTabellaVariabiliNEW(53, 4) = 0

        ' Rows 54 and 55 hold a paper format code and its description; both are empty, so no paper
        ' size is preset for either layout.
        VTabellaVariabiliNEW(54, 1) = NomeCampo
        VTabellaVariabiliNEW(54, 2) = "F_StampaEtichetteNEW_CodiceFormatoCarta"
        VTabellaVariabiliNEW(54, 3) = ""

        VTabellaVariabiliNEW(55, 1) = NomeCampo
        VTabellaVariabiliNEW(55, 2) = "F_StampaEtichetteNEW_FormatoCarta"
        VTabellaVariabiliNEW(55, 3) = ""

        ' Rows 56 to 60 are the italic flags for each line, all off in both layouts.
        VTabellaVariabiliNEW(56, 1) = NomeCampo
        VTabellaVariabiliNEW(56, 2) = "F_StampaEtichetteNEW_CorsivoRiga1"
        VTabellaVariabiliNEW(56, 4) = 0

        VTabellaVariabiliNEW(57, 1) = NomeCampo
        VTabellaVariabiliNEW(57, 2) = "F_StampaEtichetteNEW_CorsivoRiga2"
        VTabellaVariabiliNEW(57, 4) = 0

        VTabellaVariabiliNEW(58, 1) = NomeCampo
        VTabellaVariabiliNEW(58, 2) = "F_StampaEtichetteNEW_CorsivoRiga3"
        VTabellaVariabiliNEW(58, 4) = 0

        VTabellaVariabiliNEW(59, 1) = NomeCampo
        VTabellaVariabiliNEW(59, 2) = "F_StampaEtichetteNEW_CorsivoRiga4"
        VTabellaVariabiliNEW(59, 4) = 0

        VTabellaVariabiliNEW(60, 1) = NomeCampo
        VTabellaVariabiliNEW(60, 2) = "F_StampaEtichetteNEW_CorsivoRiga5"
        VTabellaVariabiliNEW(60, 4) = 0

        ' Rows 61 to 65 store each line's colour as a signed ARGB integer in column 3;
        ' Color.Black.ToArgb() gives alpha 255 with zero red, green and blue, which is -16777216.
        VTabellaVariabiliNEW(61, 1) = NomeCampo
        VTabellaVariabiliNEW(61, 2) = "F_StampaEtichetteNEW_ColoreRiga1"
        VTabellaVariabiliNEW(61, 3) = System.Drawing.Color.Black.ToArgb()

        VTabellaVariabiliNEW(62, 1) = NomeCampo
        VTabellaVariabiliNEW(62, 2) = "F_StampaEtichetteNEW_ColoreRiga2"
        VTabellaVariabiliNEW(62, 3) = System.Drawing.Color.Black.ToArgb()

        VTabellaVariabiliNEW(63, 1) = NomeCampo
        VTabellaVariabiliNEW(63, 2) = "F_StampaEtichetteNEW_ColoreRiga3"
        VTabellaVariabiliNEW(63, 3) = System.Drawing.Color.Black.ToArgb()

        VTabellaVariabiliNEW(64, 1) = NomeCampo
        VTabellaVariabiliNEW(64, 2) = "F_StampaEtichetteNEW_ColoreRiga4"
        VTabellaVariabiliNEW(64, 3) = System.Drawing.Color.Black.ToArgb()

        VTabellaVariabiliNEW(65, 1) = NomeCampo
        VTabellaVariabiliNEW(65, 2) = "F_StampaEtichetteNEW_ColoreRiga5"
        VTabellaVariabiliNEW(65, 3) = System.Drawing.Color.Black.ToArgb()

        ' Lets Windows Forms process pending messages before the write, so the interface can
        ' repaint during the call that follows.
        Application.DoEvents()

        ' Persists the first layout's 65 rows; this must happen before the array is cleared, or
        ' the "01" values would be lost.
        ScriviInTabellaVariabiliNEW()

        ' Clears the array again so that no value from the first layout stays in a row that the
        ' second block does not overwrite.
        PulisciVettoreTabellaVariabiliNEW()

        ' Key of the second layout; rows 1 to 65 keep exactly the same variable names as in the
        ' first block.
        NomeCampo = "02"

        ' Second layout: a smaller product label with a code, a description, a price and a
        ' barcode.
        VTabellaVariabiliNEW(1, 1) = NomeCampo
        VTabellaVariabiliNEW(1, 2) = "F_StampaEtichetteNEW_NomeEtichetta"
        VTabellaVariabiliNEW(1, 3) = "Etichette60x30"

        VTabellaVariabiliNEW(2, 1) = NomeCampo
        VTabellaVariabiliNEW(2, 2) = "F_StampaEtichetteNEW_Stampante"
        VTabellaVariabiliNEW(2, 3) = ""

        VTabellaVariabiliNEW(3, 1) = NomeCampo
        VTabellaVariabiliNEW(3, 2) = "F_StampaEtichetteNEW_Riga1"
        VTabellaVariabiliNEW(3, 3) = "0000125"

        VTabellaVariabiliNEW(4, 1) = NomeCampo
        VTabellaVariabiliNEW(4, 2) = "F_StampaEtichetteNEW_Riga2"
        VTabellaVariabiliNEW(4, 3) = "Processore Intel I9 8500"

        VTabellaVariabiliNEW(5, 1) = NomeCampo
        VTabellaVariabiliNEW(5, 2) = "F_StampaEtichetteNEW_Riga3"
        VTabellaVariabiliNEW(5, 3) = "200,00 €"

        VTabellaVariabiliNEW(6, 1) = NomeCampo
        VTabellaVariabiliNEW(6, 2) = "F_StampaEtichetteNEW_Riga4"
        VTabellaVariabiliNEW(6, 3) = ""

        VTabellaVariabiliNEW(7, 1) = NomeCampo
        VTabellaVariabiliNEW(7, 2) = "F_StampaEtichetteNEW_Riga5"
        VTabellaVariabiliNEW(7, 3) = ""

        VTabellaVariabiliNEW(8, 1) = NomeCampo
        VTabellaVariabiliNEW(8, 2) = "F_StampaEtichetteNEW_DimensioneRiga1"
        VTabellaVariabiliNEW(8, 3) = 9

        VTabellaVariabiliNEW(9, 1) = NomeCampo
        VTabellaVariabiliNEW(9, 2) = "F_StampaEtichetteNEW_DimensioneRiga2"
        VTabellaVariabiliNEW(9, 3) = 12

        VTabellaVariabiliNEW(10, 1) = NomeCampo
        VTabellaVariabiliNEW(10, 2) = "F_StampaEtichetteNEW_DimensioneRiga3"
        VTabellaVariabiliNEW(10, 3) = 12

        VTabellaVariabiliNEW(11, 1) = NomeCampo
        VTabellaVariabiliNEW(11, 2) = "F_StampaEtichetteNEW_DimensioneRiga4"
        VTabellaVariabiliNEW(11, 3) = 9

        VTabellaVariabiliNEW(12, 1) = NomeCampo
        VTabellaVariabiliNEW(12, 2) = "F_StampaEtichetteNEW_DimensioneRiga5"
        VTabellaVariabiliNEW(12, 3) = 9

        VTabellaVariabiliNEW(13, 1) = NomeCampo
        VTabellaVariabiliNEW(13, 2) = "F_StampaEtichetteNEW_FontRiga1"
        VTabellaVariabiliNEW(13, 3) = "Arial"

        VTabellaVariabiliNEW(14, 1) = NomeCampo
        VTabellaVariabiliNEW(14, 2) = "F_StampaEtichetteNEW_FontRiga2"
        VTabellaVariabiliNEW(14, 3) = "Arial"

        VTabellaVariabiliNEW(15, 1) = NomeCampo
        VTabellaVariabiliNEW(15, 2) = "F_StampaEtichetteNEW_FontRiga3"
        VTabellaVariabiliNEW(15, 3) = "Arial"

        VTabellaVariabiliNEW(16, 1) = NomeCampo
        VTabellaVariabiliNEW(16, 2) = "F_StampaEtichetteNEW_FontRiga4"
        VTabellaVariabiliNEW(16, 3) = "Arial"

        VTabellaVariabiliNEW(17, 1) = NomeCampo
        VTabellaVariabiliNEW(17, 2) = "F_StampaEtichetteNEW_FontRiga5"
        VTabellaVariabiliNEW(17, 3) = "Arial"

        VTabellaVariabiliNEW(18, 1) = NomeCampo
        VTabellaVariabiliNEW(18, 2) = "F_StampaEtichetteNEW_XRiga1"
        VTabellaVariabiliNEW(18, 3) = 0

        VTabellaVariabiliNEW(19, 1) = NomeCampo
        VTabellaVariabiliNEW(19, 2) = "F_StampaEtichetteNEW_XRiga2"
        VTabellaVariabiliNEW(19, 3) = 0

        VTabellaVariabiliNEW(20, 1) = NomeCampo
        VTabellaVariabiliNEW(20, 2) = "F_StampaEtichetteNEW_XRiga3"
        VTabellaVariabiliNEW(20, 3) = 58

        VTabellaVariabiliNEW(21, 1) = NomeCampo
        VTabellaVariabiliNEW(21, 2) = "F_StampaEtichetteNEW_XRiga4"
        VTabellaVariabiliNEW(21, 3) = 0

        VTabellaVariabiliNEW(22, 1) = NomeCampo
        VTabellaVariabiliNEW(22, 2) = "F_StampaEtichetteNEW_XRiga5"
        VTabellaVariabiliNEW(22, 3) = 0

        VTabellaVariabiliNEW(23, 1) = NomeCampo
        VTabellaVariabiliNEW(23, 2) = "F_StampaEtichetteNEW_YRiga1"
        VTabellaVariabiliNEW(23, 3) = 15

        VTabellaVariabiliNEW(24, 1) = NomeCampo
        VTabellaVariabiliNEW(24, 2) = "F_StampaEtichetteNEW_YRiga2"
        VTabellaVariabiliNEW(24, 3) = 20

        VTabellaVariabiliNEW(25, 1) = NomeCampo
        VTabellaVariabiliNEW(25, 2) = "F_StampaEtichetteNEW_YRiga3"
        VTabellaVariabiliNEW(25, 3) = 4

        VTabellaVariabiliNEW(26, 1) = NomeCampo
        VTabellaVariabiliNEW(26, 2) = "F_StampaEtichetteNEW_YRiga4"
        VTabellaVariabiliNEW(26, 3) = 0

        VTabellaVariabiliNEW(27, 1) = NomeCampo
        VTabellaVariabiliNEW(27, 2) = "F_StampaEtichetteNEW_YRiga5"
        VTabellaVariabiliNEW(27, 3) = 0

        ' Barcode content is a sample numeric string; unlike the first layout, rows 29 to 32 get
        ' numbers here.
        VTabellaVariabiliNEW(28, 1) = NomeCampo
        VTabellaVariabiliNEW(28, 2) = "F_StampaEtichetteNEW_CodiceABarre"
        VTabellaVariabiliNEW(28, 3) = "01234567890123"

        ' Width 0, height 15, x 12 and y 0; the zero width is stored as a number, not as the empty
        ' string the first layout uses for the same row.
        VTabellaVariabiliNEW(29, 1) = NomeCampo
        VTabellaVariabiliNEW(29, 2) = "F_StampaEtichetteNEW_LarghezzaBarcode"
        VTabellaVariabiliNEW(29, 3) = 0

        VTabellaVariabiliNEW(30, 1) = NomeCampo
        VTabellaVariabiliNEW(30, 2) = "F_StampaEtichetteNEW_AltezzaBarcode"
        VTabellaVariabiliNEW(30, 3) = 15

        VTabellaVariabiliNEW(31, 1) = NomeCampo
        VTabellaVariabiliNEW(31, 2) = "F_StampaEtichetteNEW_XBarcode"
        VTabellaVariabiliNEW(31, 3) = 12

        VTabellaVariabiliNEW(32, 1) = NomeCampo
        VTabellaVariabiliNEW(32, 2) = "F_StampaEtichetteNEW_YBarcode"
        VTabellaVariabiliNEW(32, 3) = 0

        VTabellaVariabiliNEW(33, 1) = NomeCampo
        VTabellaVariabiliNEW(33, 2) = "F_StampaEtichetteNEW_GrassettoRiga1"
        VTabellaVariabiliNEW(33, 4) = 0

        VTabellaVariabiliNEW(34, 1) = NomeCampo
        VTabellaVariabiliNEW(34, 2) = "F_StampaEtichetteNEW_GrassettoRiga2"
        VTabellaVariabiliNEW(34, 4) = 1

        VTabellaVariabiliNEW(35, 1) = NomeCampo
        VTabellaVariabiliNEW(35, 2) = "F_StampaEtichetteNEW_GrassettoRiga3"
        VTabellaVariabiliNEW(35, 4) = 0

        VTabellaVariabiliNEW(36, 1) = NomeCampo
        VTabellaVariabiliNEW(36, 2) = "F_StampaEtichetteNEW_GrassettoRiga4"
        VTabellaVariabiliNEW(36, 4) = 0

        VTabellaVariabiliNEW(37, 1) = NomeCampo
        VTabellaVariabiliNEW(37, 2) = "F_StampaEtichetteNEW_GrassettoRiga5"
        VTabellaVariabiliNEW(37, 4) = 0

        ' Orientation pair set to vertical, the opposite of the first layout; Verticale and
        ' Orizzontale still differ, so exactly one of them is on.
        VTabellaVariabiliNEW(38, 1) = NomeCampo
        VTabellaVariabiliNEW(38, 2) = "F_StampaEtichetteNEW_Verticale"
        VTabellaVariabiliNEW(38, 4) = 1

        VTabellaVariabiliNEW(39, 1) = NomeCampo
        VTabellaVariabiliNEW(39, 2) = "F_StampaEtichetteNEW_Orizzontale"
        VTabellaVariabiliNEW(39, 4) = 0

        VTabellaVariabiliNEW(40, 1) = NomeCampo
        VTabellaVariabiliNEW(40, 2) = "F_StampaEtichetteNEW_Riga1Verticale"
        VTabellaVariabiliNEW(40, 4) = 0

        VTabellaVariabiliNEW(41, 1) = NomeCampo
        VTabellaVariabiliNEW(41, 2) = "F_StampaEtichetteNEW_Riga2Verticale"
        VTabellaVariabiliNEW(41, 4) = 0

        VTabellaVariabiliNEW(42, 1) = NomeCampo
        VTabellaVariabiliNEW(42, 2) = "F_StampaEtichetteNEW_Riga3Verticale"
        VTabellaVariabiliNEW(42, 4) = 1

        VTabellaVariabiliNEW(43, 1) = NomeCampo
        VTabellaVariabiliNEW(43, 2) = "F_StampaEtichetteNEW_Riga4Verticale"
        VTabellaVariabiliNEW(43, 4) = 0

        VTabellaVariabiliNEW(44, 1) = NomeCampo
        VTabellaVariabiliNEW(44, 2) = "F_StampaEtichetteNEW_Riga5Verticale"
        VTabellaVariabiliNEW(44, 4) = 0

        VTabellaVariabiliNEW(45, 1) = NomeCampo
        VTabellaVariabiliNEW(45, 2) = "F_StampaEtichetteNEW_VisualizzaRiga1"
        VTabellaVariabiliNEW(45, 4) = 1

        VTabellaVariabiliNEW(46, 1) = NomeCampo
        VTabellaVariabiliNEW(46, 2) = "F_StampaEtichetteNEW_VisualizzaRiga2"
        VTabellaVariabiliNEW(46, 4) = 1

        VTabellaVariabiliNEW(47, 1) = NomeCampo
        VTabellaVariabiliNEW(47, 2) = "F_StampaEtichetteNEW_VisualizzaRiga3"
        VTabellaVariabiliNEW(47, 4) = 1

        VTabellaVariabiliNEW(48, 1) = NomeCampo
        VTabellaVariabiliNEW(48, 2) = "F_StampaEtichetteNEW_VisualizzaRiga4"
        VTabellaVariabiliNEW(48, 4) = 0

        VTabellaVariabiliNEW(49, 1) = NomeCampo
        VTabellaVariabiliNEW(49, 2) = "F_StampaEtichetteNEW_VisualizzaRiga5"
        VTabellaVariabiliNEW(49, 4) = 0

        ' Barcode display is on here, so the barcode rows above take effect, unlike in the first
        ' layout.
        VTabellaVariabiliNEW(50, 1) = NomeCampo
        VTabellaVariabiliNEW(50, 2) = "F_StampaEtichetteNEW_VisualizzaCodiceABarre"
        VTabellaVariabiliNEW(50, 4) = 1

        VTabellaVariabiliNEW(51, 1) = NomeCampo
        VTabellaVariabiliNEW(51, 2) = "F_StampaEtichetteNEW_TipoBarcode"
        VTabellaVariabiliNEW(51, 4) = 1

        VTabellaVariabiliNEW(52, 1) = NomeCampo
        VTabellaVariabiliNEW(52, 2) = "F_StampaEtichetteNEW_TipoQRCode"
        VTabellaVariabiliNEW(52, 4) = 0

        VTabellaVariabiliNEW(53, 1) = NomeCampo
        VTabellaVariabiliNEW(53, 2) = "F_StampaEtichetteNEW_SoloBarcode"
        VTabellaVariabiliNEW(53, 4) = 0

        VTabellaVariabiliNEW(54, 1) = NomeCampo
        VTabellaVariabiliNEW(54, 2) = "F_StampaEtichetteNEW_CodiceFormatoCarta"
        VTabellaVariabiliNEW(54, 3) = ""

        VTabellaVariabiliNEW(55, 1) = NomeCampo
        VTabellaVariabiliNEW(55, 2) = "F_StampaEtichetteNEW_FormatoCarta"
        VTabellaVariabiliNEW(55, 3) = ""

        VTabellaVariabiliNEW(56, 1) = NomeCampo
        VTabellaVariabiliNEW(56, 2) = "F_StampaEtichetteNEW_CorsivoRiga1"
        VTabellaVariabiliNEW(56, 4) = 0

        VTabellaVariabiliNEW(57, 1) = NomeCampo
        VTabellaVariabiliNEW(57, 2) = "F_StampaEtichetteNEW_CorsivoRiga2"
        VTabellaVariabiliNEW(57, 4) = 0

        VTabellaVariabiliNEW(58, 1) = NomeCampo
        VTabellaVariabiliNEW(58, 2) = "F_StampaEtichetteNEW_CorsivoRiga3"
        VTabellaVariabiliNEW(58, 4) = 0

        VTabellaVariabiliNEW(59, 1) = NomeCampo
        VTabellaVariabiliNEW(59, 2) = "F_StampaEtichetteNEW_CorsivoRiga4"
        VTabellaVariabiliNEW(59, 4) = 0

        VTabellaVariabiliNEW(60, 1) = NomeCampo
        VTabellaVariabiliNEW(60, 2) = "F_StampaEtichetteNEW_CorsivoRiga5"
        VTabellaVariabiliNEW(60, 4) = 0

        ' Colours repeat the first layout: every line black, stored as the same ARGB integer.
        VTabellaVariabiliNEW(61, 1) = NomeCampo
        VTabellaVariabiliNEW(61, 2) = "F_StampaEtichetteNEW_ColoreRiga1"
        VTabellaVariabiliNEW(61, 3) = System.Drawing.Color.Black.ToArgb()

        VTabellaVariabiliNEW(62, 1) = NomeCampo
        VTabellaVariabiliNEW(62, 2) = "F_StampaEtichetteNEW_ColoreRiga2"
        VTabellaVariabiliNEW(62, 3) = System.Drawing.Color.Black.ToArgb()

        VTabellaVariabiliNEW(63, 1) = NomeCampo
        VTabellaVariabiliNEW(63, 2) = "F_StampaEtichetteNEW_ColoreRiga3"
        VTabellaVariabiliNEW(63, 3) = System.Drawing.Color.Black.ToArgb()

        VTabellaVariabiliNEW(64, 1) = NomeCampo
        VTabellaVariabiliNEW(64, 2) = "F_StampaEtichetteNEW_ColoreRiga4"
        VTabellaVariabiliNEW(64, 3) = System.Drawing.Color.Black.ToArgb()

        VTabellaVariabiliNEW(65, 1) = NomeCampo
        VTabellaVariabiliNEW(65, 2) = "F_StampaEtichetteNEW_ColoreRiga5"
        VTabellaVariabiliNEW(65, 3) = System.Drawing.Color.Black.ToArgb()

        ' Same pause for pending messages as before the first write.
        Application.DoEvents()

        ' Persists the second layout; the array is not cleared afterwards, so it still holds the
        ' "02" rows when this routine returns.
        ScriviInTabellaVariabiliNEW()

    End Sub

End Module
