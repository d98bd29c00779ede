' Applies the stored print-style settings to the header fields of this report. CaricaIntestazione
' reads the configuration table through the shared connection ConnessioneDB and takes font family,
' size, bold/italic flags and RGB colour from the first returned row. The report has two header
' copies: fields Intestazione1_x and Intestazione2_x. In each copy, field _1 holds the company
' name and fields _2 to _7 are the lines below it. Both copies get identical formatting. When the
' query returns no rows, every field keeps the font and colour it already had.
Imports MySql.Data.MySqlClient
Partial Public Class StampaDocumentoA5Doppio
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Must run after the report's controls exist and while ConnessioneDB is open. It changes only
    ''' Font and ForeColor, never text or position, so it can run before or after the fields are
    ''' filled. Each call builds new Font objects from the current table contents, so a second call
    ''' picks up any changed settings.
    ''' </summary>
    Sub CaricaIntestazione()

        ' A new command is created on every call and is not reused. Only its reader is closed at
        ' the end.
        Dim Comando As New MySqlCommand
        Dim rd As MySqlDataReader

        ' g_Comando is shared state declared outside this class. Assigning it here overwrites any
        ' query text another routine left in it. The filter indice > 0 leaves out rows with index
        ' zero or less. There is no ORDER BY, so if several rows qualify, the server decides which
        ' one comes first.
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        Comando.CommandText = g_Comando
        ' ExecuteReader throws if ConnessioneDB is closed. It also throws if another reader is
        ' still open on the same MySqlConnection.
        Comando.Connection = ConnessioneDB

        rd = Comando.ExecuteReader
        ' With an empty result, the whole styling block is skipped and the reader is still closed
        ' below.
        If rd.HasRows Then

            ' Only the first row is read. Any further qualifying rows are ignored.
            rd.Read()

            ' Bold is set first as the fallback style for the company name. The four checks below
            ' replace it only when both flags are exactly 0 or 1. A flag value such as 2 matches
            ' no check, so the field stays bold. The size comes through CSng. The Font constructor
            ' rejects a size of zero or less with an ArgumentException. Example: corsivo 1 and
            ' grassetto 0 matches only the italic check, so the field ends up italic, not bold.
            Intestazione1_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Bold)
            ' VB's And evaluates both comparisons; they are never short-circuited. The flag values
            ' are compared as boxed database values through late binding.
            If rd.Item("RagioneSocialeInCorsivo") = 0 And rd.Item("RagioneSocialeGrassetto") = 0 Then Intestazione1_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Regular)
            If rd.Item("RagioneSocialeInCorsivo") = 1 And rd.Item("RagioneSocialeGrassetto") = 0 Then Intestazione1_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Italic)
            ' This branch gives the same result as the bold fallback above. It is listed so that
            ' all four 0/1 combinations are covered.
            If rd.Item("RagioneSocialeInCorsivo") = 0 And rd.Item("RagioneSocialeGrassetto") = 1 Then Intestazione1_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Bold)
            ' FontStyle is a flags enumeration, so Or combines italic and bold into one style
            ' value.
            If rd.Item("RagioneSocialeInCorsivo") = 1 And rd.Item("RagioneSocialeGrassetto") = 1 Then Intestazione1_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Bold)
            ' FromArgb with three arguments gives a fully opaque colour. Each component must be
            ' between 0 and 255, or an ArgumentException is thrown. Example: R 0, G 0, B 128 gives
            ' opaque dark blue.
            Intestazione1_1.ForeColor = Color.FromArgb(rd.Item("ColoreRagioneSocialeR"), rd.Item("ColoreRagioneSocialeG"), rd.Item("ColoreRagioneSocialeB"))

            ' The second copy of the company name repeats the same fallback-then-override
            ' sequence. A change to the first copy's rules must be repeated here, or the two
            ' copies will differ.
            Intestazione2_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Bold)
            If rd.Item("RagioneSocialeInCorsivo") = 0 And rd.Item("RagioneSocialeGrassetto") = 0 Then Intestazione2_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Regular)
            If rd.Item("RagioneSocialeInCorsivo") = 1 And rd.Item("RagioneSocialeGrassetto") = 0 Then Intestazione2_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Italic)
            If rd.Item("RagioneSocialeInCorsivo") = 0 And rd.Item("RagioneSocialeGrassetto") = 1 Then Intestazione2_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Bold)
            If rd.Item("RagioneSocialeInCorsivo") = 1 And rd.Item("RagioneSocialeGrassetto") = 1 Then Intestazione2_1.Font = New Font(rd.Item("FontRagioneSociale").ToString, CSng(rd.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Bold)
            ' The company name colour uses its own RGB columns, separate from the columns used for
            ' the lines below.
            Intestazione2_1.ForeColor = Color.FromArgb(rd.Item("ColoreRagioneSocialeR"), rd.Item("ColoreRagioneSocialeG"), rd.Item("ColoreRagioneSocialeB"))

            ' Unlike the company name, the six lines of each copy fall back to Regular. That is
            ' the style they keep when the RigheInCorsivo and RigheGrassetto flags match none of
            ' the four combinations below.
            Intestazione1_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione1_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione1_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione1_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione1_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione1_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)

            ' The second copy gets the same Regular fallback, so both copies start from the same
            ' state before the flag checks.
            Intestazione2_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione2_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione2_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione2_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione2_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione2_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)

            ' The four blocks below are mutually exclusive. At most one runs, replacing the
            ' fallback on all twelve line fields at once. This block builds the same Regular fonts
            ' the fallback already set, so both flags at 0 leaves the result unchanged.
            If rd.Item("RigheInCorsivo") = 0 And rd.Item("RigheGrassetto") = 0 Then
                Intestazione1_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione1_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione1_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione1_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione1_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione1_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)

                Intestazione2_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione2_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione2_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione2_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione2_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
                Intestazione2_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            End If

            ' Italic only: corsivo 1, grassetto 0. Every line field in both copies is rebuilt with
            ' the same family and size but italic style.
            If rd.Item("RigheInCorsivo") = 1 And rd.Item("RigheGrassetto") = 0 Then
                Intestazione1_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione1_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione1_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione1_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione1_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione1_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)

                Intestazione2_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione2_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione2_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione2_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione2_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
                Intestazione2_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
            End If

            ' Bold only: corsivo 0, grassetto 1. Fields _2 to _7 of both copies switch to bold,
            ' and the company name fields are not touched.
            If rd.Item("RigheInCorsivo") = 0 And rd.Item("RigheGrassetto") = 1 Then
                Intestazione1_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione1_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione1_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione1_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione1_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione1_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)

                Intestazione2_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione2_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione2_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione2_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione2_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
                Intestazione2_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
            End If

            ' Both flags at 1 give bold combined with italic. The order of the operands in the Or
            ' makes no difference to the resulting style.
            If rd.Item("RigheInCorsivo") = 1 And rd.Item("RigheGrassetto") = 1 Then
                Intestazione1_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione1_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione1_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione1_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione1_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione1_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)

                Intestazione2_2.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione2_3.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione2_4.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione2_5.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione2_6.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                Intestazione2_7.Font = New Font(rd.Item("FontRighe").ToString, CSng(rd.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
            End If

            ' The line colour is applied unconditionally, whatever the style flags matched. All
            ' twelve line fields share one RGB triple. Any component outside 0 to 255 stops the
            ' method here with an exception, before the remaining colours are set.
            Intestazione1_2.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione1_3.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione1_4.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione1_5.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione1_6.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione1_7.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))

            ' Second copy's lines, same colour as the first copy's, so the two headers print in
            ' matching colours.
            Intestazione2_2.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione2_3.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione2_4.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione2_5.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione2_6.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))
            Intestazione2_7.ForeColor = Color.FromArgb(rd.Item("ColoreRigheR"), rd.Item("ColoreRigheG"), rd.Item("ColoreRigheB"))

        End If
        ' Closing the reader frees the connection for the next command, since a MySqlConnection
        ' allows only one open reader at a time. This runs whether or not a row was found.
        rd.Close()

    End Sub

End Class
