' Looks up caption and article data in the shared DataSetGenericoDiAppoggio, which must already
' hold TabellaDicitureDocumenti and TabellaArticoli. Each function uses the first matching row and
' keeps a default result when nothing matches.
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.FunzioniGenericheVBxNet
Imports BelneNix.FunzioniGeneraliCPl
Imports BelneNix.ProceduraParticolare
Imports System.Security.Cryptography
Imports System.Xml.XPath
Imports BelneNix.FunzioniXml

Partial Module FunzioniGenerali

    Function EsistenzaCodiceDicitura(ByVal CodiceTMP As String) As Boolean
        ' Scans every row in order and applies UCase to both sides, so "ab1" matches "AB1". The
        ' result stays False for an empty table.
        EsistenzaCodiceDicitura = False

        For i As Integer = 0 To (DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows.Count - 1)
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows(i).Item("Codice")) = UCase(ConvertiInStringa(CodiceTMP)) Then
                EsistenzaCodiceDicitura = True
                Exit For
            End If
        Next

    End Function
	'''<summary>
    '''Ricerca e Restituisce Indice Articolo Dal Codice
    '''</summary>
	Function TrovaIndiceArticoloDaCodice(ByVal CodiceTMP As String) As Int64
		Dim r() As DataRow
        Dim RigaTemp As DataRow

        TrovaIndiceArticoloDaCodice = 0


        ' Single quotes are doubled so that a code such as O'NEIL stays one string literal in the
        ' Select filter.
        r = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & Replace(ConvertiInStringa(CodiceTMP), "'", "''") & "'")
        If r.Count > 0 Then
            For Each RigaTemp In r
                ' Only the first matching row is read, and Exit For stops the loop there. The
                ' result stays 0 when no row matches.
                TrovaIndiceArticoloDaCodice = RigaTemp.Item("Indice")
                Exit For
            Next
        End If

	End Function

    '''<summary>
    '''Ricerca e Restituisce Descrizione Articolo Dal Codice
    '''</summary>
    Function TrovaDescrizioneArticoloDaCodice(ByVal CodiceTMP As String) As String
        Dim r() As DataRow
        Dim RigaTemp As DataRow

        ' This 0 is converted to the string "0", which is what callers get for an unknown code.
        TrovaDescrizioneArticoloDaCodice = 0


        r = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & Replace(ConvertiInStringa(CodiceTMP), "'", "''") & "'")
        If r.Count > 0 Then
            For Each RigaTemp In r
                TrovaDescrizioneArticoloDaCodice = RigaTemp.Item("Descrizione")
                Exit For
            Next
        End If

    End Function
	'''<summary>
    '''Ricerca e Restituisce Codice Articolo Dall'Indice
    '''</summary>
	Function TrovaCodiceArticoloDaIndice(ByVal IndiceTMP As Int64) As String
		Dim r() As DataRow
		Dim RigaTemp As DataRow

		TrovaCodiceArticoloDaIndice = 0

		' Indice is numeric, so the filter puts the value in without quotes, as in "Indice = 42".
		r = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Indice = " & IndiceTMP)
		If r.Count > 0 Then
			For Each RigaTemp In r
				TrovaCodiceArticoloDaIndice = RigaTemp.Item("Codice")
				Exit For
			Next
		End If

	End Function
End Module
