Imports DataDynamics.ActiveReports

''' <summary>
''' Sub-report of StampaDocumento and StampaDocumentoInEntrata: the transport data (dati
''' accompagnatori) of the document open in F_Documenti, read from its fields like SRTotali does.
''' It has no data source, so its Detail prints once.
''' </summary>
Partial Public Class SRDatiAccompagnatori

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    Causale.Text = F_Documenti.Causale.Text
    Porto.Text = F_Documenti.Porto.Text
    Aspetto.Text = F_Documenti.Aspetto.Text
    Colli.Text = F_Documenti.Colli.Text
    Peso.Text = Trim(F_Documenti.Peso.Text & " " & F_Documenti.UMPeso.Text)
    TrasportoAMezzoDi.Text = F_Documenti.TrasportoAMezzoDi.Text
    InizioTrasporto.Text = Trim(F_Documenti.DataInizioTrasporto.Text & " " & F_Documenti.OraInizioTrasporto.Text)

    ' The carrier line: name, address, VAT number and haulage register number, when a carrier is set.
    If Trim(F_Documenti.RagioneSocialeVettore.Text) <> "" Then
      Vettore.Text = F_Documenti.RagioneSocialeVettore.Text & " - " & F_Documenti.IndirizzoVettore.Text & " - " & F_Documenti.CapVettore.Text & " " & F_Documenti.ComuneVettore.Text
      If F_Documenti.ProvinciaVettore.Text <> "" Then Vettore.Text = Vettore.Text & " (" & F_Documenti.ProvinciaVettore.Text & ")"
      If F_Documenti.PartitaIvaVettore.Text <> "" Then Vettore.Text = Vettore.Text & " - P.Iva " & F_Documenti.PartitaIvaVettore.Text
      If F_Documenti.NumeroIscrizioneAlboVettore.Text <> "" Then Vettore.Text = Vettore.Text & " - N° Iscrizione " & F_Documenti.NumeroIscrizioneAlboVettore.Text
      LabelVettore.Visible = True
      Vettore.Visible = True
    Else
      LabelVettore.Visible = False
      Vettore.Visible = False
    End If

    ' The vehicle line, when a vehicle is set.
    If Trim(F_Documenti.CodiceAutomezzo.Text & F_Documenti.Targa.Text) <> "" Then
      Automezzo.Text = F_Documenti.CodiceAutomezzo.Text & " - " & F_Documenti.DescrizioneAutomezzo.Text
      If F_Documenti.Modello.Text <> "" Then Automezzo.Text = Automezzo.Text & " - " & F_Documenti.Modello.Text
      If F_Documenti.Targa.Text <> "" Then Automezzo.Text = Automezzo.Text & " - Targa " & F_Documenti.Targa.Text
      If F_Documenti.Proprietario.Text <> "" Then Automezzo.Text = Automezzo.Text & " - Prop. " & F_Documenti.Proprietario.Text
      LabelAutomezzo.Visible = True
      Automezzo.Visible = True
    Else
      LabelAutomezzo.Visible = False
      Automezzo.Visible = False
    End If
  End Sub
End Class
