' Holds helper logic for the document form: it checks the Enasarco column across the row grid,
' clears saved column widths before re-sizing the grid, and saves a document's rows by deleting
' them and then rewriting them along one of two paths chosen by ModelloX.
Imports MySql.Data

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    Public Function NessunEnasarcoSelezionato() As Boolean
        Dim NessunoSelezionato As Boolean
        NessunoSelezionato = True

        For i As Integer = 0 To Righe.RowCount - 1
            ' The flag turns False as soon as any row's Enasarco cell is True, and the loop still
            ' scans every row; an empty grid returns True.
            If Righe.Rows(i).Cells(NumColEnasarco).Value = True Then NessunoSelezionato = False
        Next i
        Return NessunoSelezionato
    End Function

    Private Sub NoteDocumento_GotFocus(sender As Object, e As System.EventArgs) Handles NoteDocumento.GotFocus
        ' With KeyPreview off, keys typed in the notes box go to that box before the form can
        ' handle them.
        KeyPreview = False
    End Sub

    Private Sub ReimpostaLarghezzaColonne_Click(sender As System.Object, e As System.EventArgs) Handles ReimpostaLarghezzaColonne.Click
        Dim Conn_Base As New MySqlClient.MySqlCommand
        ' Comparing the first 22 characters removes every stored variable whose name starts with
        ' this prefix.
        g_Comando = "DELETE from TabellaVariabili where left(nomevariabile,22) = 'F_Documenti_DimColonna' "

        Conn_Base.CommandText = g_Comando
        Conn_Base.Connection = ConnessioneDB
        Conn_Base.ExecuteNonQuery()
        Conn_Base.Dispose()

        DimensionaGrigliaRighe()

    End Sub

    Public Sub SalvaRigheDocumento()
        Dim Conn_Base As New MySqlClient.MySqlCommand
        ' The old rows are deleted first, so the save below writes a fresh set instead of adding
        ' to the rows already there.
        g_Comando = "DELETE from TabellaRighe where IndiceDocumento = @IndiceDocumento "

        Conn_Base.CommandText = g_Comando
        Conn_Base.Parameters.AddWithValue("@IndiceDocumento", Val(Indice.Text))
        Conn_Base.Connection = ConnessioneDB
        Conn_Base.ExecuteNonQuery()
        Conn_Base.Dispose()
        Application.DoEvents()

        If ModelloX.Checked Then
            CompilaGrigliaIvaOFT()
            SalvaRigheSuDBOFT()
        Else
            SalvaRighe()
        End If

    End Sub
End Class
